' Shows a modeless wait form whose caption is picked by the kind of wait, then pumps pending
' messages so it paints before the caller continues; chiudi restores the default cursor and closes
' and disposes the form, so that instance cannot be shown again.
Imports Calrara.mdlStruttureEnumerazioni

Friend Class frmAttesa

    Public Sub visualizza(ByVal tipo As tipoAttesa, Optional ByVal strMessPersonale As String = "")


        Select Case tipo
            Case tipoAttesa.Caricamento
                Me.cmdAttesa.Text = "Caricamento in corso..."
            Case tipoAttesa.Salvataggio
                Me.cmdAttesa.Text = "Salvataggio in corso..."
            Case tipoAttesa.Aggiornamento
                Me.cmdAttesa.Text = "Aggiornamento in corso..."
            Case tipoAttesa.VerificaConnessione
                Me.cmdAttesa.Text = "Verifica connessione in corso..."
            Case tipoAttesa.Ricerca
                Me.cmdAttesa.Text = "Ricerca in corso..."
            Case tipoAttesa.Altro
                ' strMessPersonale is read only here; other kinds ignore it.
                Me.cmdAttesa.Text = strMessPersonale
        End Select

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Me.Show()
        Me.BringToFront()

        Try
            ' Lets the form and cursor repaint immediately.
            Application.DoEvents()

        Catch ex As Exception

        End Try


    End Sub


    Public Sub chiudi()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Try
            Me.Close()
            Me.Dispose()
        Catch ex As Exception

        End Try

    End Sub

End Class
