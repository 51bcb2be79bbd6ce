''' <summary>
''' Lets the user pick a folder starting from a fixed root, and shares a folder over the network
''' through a generated batch file. CondividiCartella writes CreaCartella.bat into the installation
''' folder and runs it, and CancellaFileBat removes it. Both locate the file through
''' getPercorsoCondivisione, so the settings must already be loaded.
''' </summary>
Module mdlCondividiCartella
    Public Function GetNetworkFolders(ByVal oFolderBrowserDialog As FolderBrowserDialog) As String

        'Ottiene il tipo dell'oggetto folderBrowserDialog 
        'e lo converte nel Tipo object che rappresenta il
        'tipo dell'oggetto corrente. 
        Dim t As Type = oFolderBrowserDialog.GetType()

        'usa il tipo per ottenere un'istanza del campo privato 'rootFolder'. 
        Dim fRootFolder As System.Reflection.FieldInfo = _
            t.GetField("rootFolder", _
            Reflection.BindingFlags.Instance Or _
            Reflection.BindingFlags.NonPublic)

        Dim folderId As Environment.SpecialFolder = _
            CType(18, Environment.SpecialFolder)
        ' The private rootFolder field is set to the value 18; if GetField finds no such field it
        ' returns Nothing and SetValue throws.
        fRootFolder.SetValue(oFolderBrowserDialog, folderId)

        'Chiamate al metodo Showdialog o al metodo Run 
        If oFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            Return oFolderBrowserDialog.SelectedPath
        Else
            Return ""
        End If

    End Function


    Public Function CondividiCartella(ByVal nomeCartella As String, ByVal percorso As String) As Boolean

        Try
            ' The batch shares %2 under the name %1 with no user limit, then runs CACLS
            ' recursively (/T), editing (/E) the existing ACL to grant Everyone full control.
            Dim batchReturn As String = "@echo off" & vbNewLine & "NET SHARE %1=%2 /UNLIMITED" & vbNewLine & "CACLS %2 /T /E /G everyone:F"
            'Scrittura del file CreaCartella.BAT
            Dim strWriter As IO.StreamWriter = IO.File.CreateText(getPercorsoCondivisione() & "\CreaCartella.bat")
            strWriter.Write(batchReturn)
            strWriter.Close()
            'Shell del file CreaCartella.bat
            Shell("""" & getPercorsoCondivisione() & "\CreaCartella.bat"" """ & Replace(nomeCartella, """", "") & """" & Space(1) & """" & Replace(percorso, """", "") & """", AppWinStyle.Hide, True, 10000)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ERRORE CONDIVISIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function

    Public Sub CancellaFileBat()
        If FileExists(getPercorsoCondivisione() & "\CreaCartella.bat") Then
            Try
                IO.File.Delete(getPercorsoCondivisione() & "\CreaCartella.bat")
            Catch ex As Exception

            End Try

        End If
    End Sub

    Public Function getPercorsoCondivisione() As String
        ' Trailing backslashes are removed so callers can append "\CreaCartella.bat", e.g.
        ' "C:\App\" gives "C:\App\CreaCartella.bat".
        Return ImpostazioniINI.strPathInstallazione.TrimEnd("\"c)
    End Function

End Module
