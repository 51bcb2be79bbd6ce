''' <summary>
''' Maintains the rooms stored in tblSale for the current tab value nTabSelezionato. The grid lists
''' them, and clicking a row loads its code and description into the edit fields. Toolbar buttons
''' are dispatched by their Tag to new, edit, save, cancel, delete and close routines. The shared
''' bNew flag tells salva whether to insert or update. Editing disables the grid until annulla
''' re-enables and reloads it, and closing the form refreshes the room combo on the main activity
''' form.
''' </summary>
Friend Class frmSale
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True only between nuovo and the next save, cancel, row click or getSale; salva reads it to
    ''' choose between AddNew and updating the found row.
    ''' </summary>
    Dim bNew As Boolean

    Private Sub frmSale_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call impostaSfondo(Me)
        ImpostaPermessiUtenteGriglia(dgvSale, False, False, False, False, False, False, True)
        Call caricaSale()
        Show()
    End Sub

    Private Sub caricaSale()
        Call VisualizzaFormAttesa(tipoAttesa.Caricamento)
        dgvSale.Rows.Clear()
        dgvSale.RowTemplate.Height = 40
        ' bRsEOF returns False when the query has rows and leaves rs on them, so the connection is
        ' closed only in that branch.
        If bRsEOF("Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione") = False Then
            While rs.EOF = False
                Call dgvSale.Rows.Add(rs.Fields("id").Value, rs.Fields("descrizione").Value)
                rs.MoveNext()
            End While
            Call chiudiConnessione()
        End If
        Call ChiudiFormAttesa()
    End Sub

    Private Sub frmSale_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Reloads the main form's combo with the same tab-filtered, ordered query, so rooms added
        ' or deleted here appear there.
        Call VisualizzaInCombo(frmMainAttività.cmbSale, "Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione", "descrizione")
    End Sub

    Private Sub getSale(ByVal id As Short)
        If Not bRsEOF("Select * from tblSale where id=" & id & " and nTab=" & nTabSelezionato & " order by descrizione") Then
            lblCodice.Text = rs.Fields(0).Value
            txtSala.Text = rs.Fields(1).Value
            chiudiConnessione()
            bNew = False
        End If
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button6.Click, _Toolbar1_Button5.Click, _Toolbar1_Button4.Click, _Toolbar1_Button3.Click, _Toolbar1_Button2.Click, _Toolbar1_Button1.Click
        ' Any Tag not listed falls through and does nothing.
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "nuovo"
                Call nuovo()
            Case "modifica"
                Call modifica()
            Case "salva"
                Call salva()
            Case "annulla"
                Call annulla()
            Case "elimina"
                Call elimina()
            Case "chiudi"
                Close()
        End Select
    End Sub

    Private Sub nuovo()
        dgvSale.Enabled = False
        bNew = True
        ' The proposed code is the tab's highest id plus one, so a highest id of 7 shows 8. When
        ' the query returns no row, 1 is shown.
        If Not bRsEOF("Select max(id) from tblSale where nTab=" & nTabSelezionato) Then
            lblCodice.Text = VuotoNumero(Nullo(rs.Fields(0))) + 1
            Call chiudiConnessione()
        Else
            lblCodice.Text = 1
        End If
        txtSala.Text = ""
    End Sub

    Private Sub modifica()
        dgvSale.Enabled = False
        bNew = False
    End Sub

    Private Sub salva()
        If txtSala.Text = "" Then
            MessageBox.Show("Inserire una descrizione per la sala.", "DESCRIZIONE MANCANTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' For a new room, the unfiltered recordset is opened only to append to it. For an existing
        ' one, bRsEOF positions rs on the matching row, so the field writes below update it.
        Dim sSQL As String = "Select * from tblSale"
        ' A room with no code is also saved as new. The id is never written here, so the code
        ' shown by nuovo is only a preview; after the save the stored id is shown.
        If bNew = True Or lblCodice.Text = "" Then
            lblCodice.Text = String.Empty
            apriConnessione(sSQL)
            rs.AddNew()
        Else
            ' If the row was removed meanwhile, the edit is dropped and the grid reloaded.
            If bRsEOF(sSQL & " where id=" & lblCodice.Text & " and nTab=" & nTabSelezionato) = True Then
                MsgBox("Sala non esistente! ", MsgBoxStyle.Critical, "Salvataggio annullato")
                Call annulla()
                Return
            End If
        End If
        rs.Fields("descrizione").Value = txtSala.Text
        rs.Fields("ntab").Value = nTabSelezionato
        rs.Update()
        lblCodice.Text = rs.Fields("id").Value
        Call chiudiConnessione()
        ' Ends the edit: re-enables the grid, clears bNew and reloads the list.
        Call annulla()
    End Sub

    Private Sub annulla()
        dgvSale.Enabled = True
        bNew = False
        Call caricaSale()
    End Sub

    Private Sub elimina()
        ' With no room selected or loaded there is no id to delete.
        If lblCodice.Text = "" Then Return
        Call eseguiQuery("Delete from tblSale where id=" & lblCodice.Text & " and nTab=" & nTabSelezionato)
        Call caricaSale()
    End Sub

    Private Sub dgvSale_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSale.CellClick
        ' Header clicks report row -1 and carry no room.
        If e.RowIndex = -1 Then Return
        lblCodice.Text = dgvSale(0, e.RowIndex).Value.ToString
        txtSala.Text = dgvSale(1, e.RowIndex).Value.ToString
        ' A room picked from the grid is saved as an update.
        bNew = False
    End Sub
End Class
