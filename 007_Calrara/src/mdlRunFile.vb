' Starts an external program from a given folder and reports whether it launched. RunFile checks
' that the file exists, then asks the user before opening another copy if a process with the same
' name is running, and only then starts it. True comes back only when the process started and had
' not already exited at the check right after launch. Every failure path shows an Italian message
' box and returns False.
Imports System.IO
Imports System.Diagnostics

Friend Module mdlRunFile

    ''' <summary>
    ''' Matches by name without extension, so Calrara.exe looks for processes named Calrara on this
    ''' machine, whatever folder they were started from.
    ''' </summary>
    Private Function PrevInstance(ByVal ExeName As String) As Boolean
        Dim ElemProc As Process()
        ElemProc = Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(ExeName))
        Return ElemProc.Length > 0
    End Function

    Public Function RunFile(ByVal File As String, ByVal FilePath As String, ByVal RunStyle As ProcessWindowStyle, ByVal Parameters As Object) As Boolean

        Dim Prc As Process
        Dim Info As ProcessStartInfo
        Dim Msg As String = ""

        If Not FileExists(FilePath + "\" + File) Then
            Msg = "Impossibile trovare il programma '" & File & "'"
            System.Windows.Forms.MessageBox.Show(Msg, "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return False
        End If

        If PrevInstance(File) Then
            Msg = "Il programma '" & GetNomeFile(File, True) & "' risulta già aperto. Aprire una nuova istanza del programma?"
            If System.Windows.Forms.MessageBox.Show(Msg, "", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        ' The program is named by its full path: not every runtime looks for a bare file name in
        ' WorkingDirectory.
        Info = New System.Diagnostics.ProcessStartInfo
        Info.WorkingDirectory = FilePath
        Info.FileName = System.IO.Path.Combine(FilePath, File)
        Info.Arguments = Parameters
        Info.WindowStyle = RunStyle
        Prc = System.Diagnostics.Process.Start(Info)
        ' A program that ends at once, such as on a startup error, is reported with its exit code.
        ' One that exits a moment later still counts as success.
        If Prc.HasExited Then
            Msg = "Errore nell'apertura del programma '" & File & "'. Codice: " & Prc.ExitCode
            Prc.Dispose()
            System.Windows.Forms.MessageBox.Show(Msg, "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return False
        End If

        Prc.Dispose()
        Return True

    End Function


End Module
