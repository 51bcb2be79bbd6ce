''' <summary>
''' Starts an external on-screen keyboard program, setting its path on first use and passing this
''' process's id and the requested keyboard type as arguments.
''' </summary>
Module mdlEditorFunzioniVarie

    Private pathTastiera As String

    Private Sub InizializzaPathTastieraVirtuale()
        pathTastiera = "C:\Documents and Settings\Administrator\Desktop\Sorgenti Gestione CALRARA\Tastiera Touch\bin\Progetto1.exe"
    End Sub

    Public Sub TastieraVirtuale(strTipo As String)
        If pathTastiera = "" Then InizializzaPathTastieraVirtuale()
        Process.Start(pathTastiera, " id=" & Process.GetCurrentProcess().Id.ToString & " " & strTipo)
    End Sub


End Module
