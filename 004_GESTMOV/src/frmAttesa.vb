' Shows a wait form whose button caption names the running operation, then closes and disposes it;
' visualizza must come before chiudi.
Imports GEST_MOV.mdlStruttureEnumerazioni

Friend Class frmAttesa

    Sub visualizza(ByVal tipo As tipoAttesa, Optional ByVal strMessPersonale As String = "")
        Select Case tipo
            Case tipoAttesa.Caricamento
                cmdAttesa.Text = "Caricamento in corso..."
            Case tipoAttesa.Salvataggio
                cmdAttesa.Text = "Salvataggio in corso..."
            Case tipoAttesa.Aggiornamento
                cmdAttesa.Text = "Aggiornamento in corso..."
            Case tipoAttesa.VerificaConnessione
                cmdAttesa.Text = "Verifica connessione in corso..."
            Case tipoAttesa.Ricerca
                cmdAttesa.Text = "Ricerca in corso..."
            ' Only Altro uses strMessPersonale; other kinds ignore it.
            Case tipoAttesa.Altro
                cmdAttesa.Text = strMessPersonale
        End Select
        Cursor.Current = Cursors.WaitCursor
        Me.Show()
        Me.BringToFront()
        Try
            ' Lets the form paint before the caller's blocking work starts; any exception raised
            ' meanwhile is swallowed.
            Application.DoEvents()
        Catch ex As Exception
        End Try
    End Sub

    Sub chiudi()
        ' Restores the cursor set by visualizza.
        Cursor.Current = Cursors.Default
        Try
            Me.Close()
            ' After Dispose this instance cannot be shown again.
            Me.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
