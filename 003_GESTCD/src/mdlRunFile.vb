Imports fgen

Module mdlRunFile

    ' Verifica se un'istanza del prg risulta già aperta
    Private Function PrevInstance(ByVal ExeName As String) As Boolean
        ' Matches by process name only, without extension. Any running process with that name
        ' counts, whatever folder it was started from.
        Dim colProcesses() As Process = Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(ExeName))
        Return colProcesses.Length > 0
    End Function

    ' Esegue/apre un programma
    Public Function RunFile(ByVal File As String, ByVal FilePath As String, ByVal RunStyle As ProcessWindowStyle, ByVal Parameters As Object) As Boolean
        Dim Pr As Process
        Dim ErrorMsg As String = ""
        ' File is a name relative to FilePath, joined with a backslash.
        If mdlGenericFunction.FileExists(FilePath & "\" & File) = False Then
            ErrorMsg = "Impossibile trovare il programma '" & File & "'"
            MsgBox(ErrorMsg, MsgBoxStyle.Critical)
            ' Returns False after the message.
            RunFile = False
        Else
            ' Verifica se il prg è già aperto
            If PrevInstance(File) = True Then
                ErrorMsg = "Il programma '" & mdlGenericFunction.GetNomeFile(File, True) & "' risulta già aperto. Aprire una nuova istanza del programma?"
                If MsgBox(ErrorMsg, vbQuestion + vbYesNo) = vbNo Then
                    Return False
                End If
            End If
            ' Imposta le opzioni di avvio del programma (proprietà)
            Dim Psi As New ProcessStartInfo
            Psi.WorkingDirectory = FilePath
            Psi.FileName = File
            Psi.Arguments = Parameters
            Psi.WindowStyle = ProcessWindowStyle.Maximized ' a prescindere da quanto inserito in WindowStyle

            ' Apre il programma all'interno del processo creato
            Pr = Process.Start(Psi)
            ' Se il prg non è stato aperto (= false) prendi il codice di chiusura
            If Pr.HasExited = True Then
                ErrorMsg = "Errore nell'apertura del programma '" & File & "'. Codice: " & Pr.ExitCode
                MsgBox(ErrorMsg, MsgBoxStyle.Critical)
                Return False
            Else
                Return True
            End If
        End If
    End Function

End Module
