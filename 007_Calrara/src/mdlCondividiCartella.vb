' Offers a folder dialog opened at a special-folder root, and deletes a batch file from the
' installation folder.
Imports System.IO
Imports System.Reflection

Module mdlCondividiCartella

    ''' <summary>
    ''' Sets the dialog's private rootFolder field to special folder 18 by reflection, then returns
    ''' the chosen path or an empty string.
    ''' </summary>
    Public Function GetNetworkFolders(ByVal oFolderBrowserDialog As FolderBrowserDialog) As String

        Dim oFolderBrowserDialogType As Type = oFolderBrowserDialog.[GetType]
        Dim rootFolderfieldinfo As FieldInfo = oFolderBrowserDialogType.GetField("rootFolder", BindingFlags.Instance Or BindingFlags.NonPublic)
        rootFolderfieldinfo.SetValue(oFolderBrowserDialog, CType(18, Environment.SpecialFolder))
        If oFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            Return oFolderBrowserDialog.SelectedPath
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Errors while deleting are swallowed, so callers cannot tell whether the file was removed.
    ''' </summary>
    Public Sub CancellaFileBat()

        If FileExists(getPercorsoCondivisione() & "\CreaCartella.bat") Then

            Try

                File.Delete(getPercorsoCondivisione() & "\CreaCartella.bat")


            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Trailing backslashes are trimmed so that appending a name that starts with one leaves a
    ''' single separator.
    ''' </summary>
    Public Function getPercorsoCondivisione() As String

        Return ImpostazioniINI.strPathInstallazione.TrimEnd("\"c)

    End Function

End Module
