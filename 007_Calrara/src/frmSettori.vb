''' <summary>
''' Edits the sectors of the current tab (nTabSelezionato): a grid of code, description and colour,
''' with fields below it for one sector. A grid click copies a row into the fields. Nuovo, and
''' Modifica when a sector is loaded, lock the grid until Salva or Annulla reload it through
''' caricaSettori, which also clears the fields and bNew. Salva checks the description and that no
''' other sector has the same colour, inserts a new row when needed and then writes description and
''' colour. Elimina removes the sector together with its tblSettoriAccessori rows.
''' </summary>
Friend Class frmSettori
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True while a new sector is being entered; salva then inserts instead of updating.
    ''' </summary>
    Dim bNew As Boolean
    Friend idScelto As Integer ' the sector the price list's Modifica opens the form on

    Private Sub frmSettori_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        Call caricaSettori()
        For Each r As DataGridViewRow In msSettori.Rows
            ' The sector chosen by the caller is selected as if its row had been clicked. idScelto
            ' is then reset, so a later load of this instance selects nothing unless it is set
            ' again.
            If CInt(r.Cells(0).Value) = idScelto Then msSettori_CellClick(msSettori, New DataGridViewCellEventArgs(0, r.Index))
        Next
        idScelto = 0
    End Sub

    Friend Sub caricaSettori()
        CaricaGrigliaSettori(msSettori)
        lblCodice.Text = ""
        txtSettore.Text = ""
        lblColore.BackColor = Color.White
        ' Re-enabling the grid ends any Nuovo or Modifica in progress.
        msSettori.Enabled = True
        bNew = False
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "nuovo"
                msSettori.Enabled = False
                bNew = True
                lblCodice.Text = ""
                txtSettore.Text = ""
                lblColore.BackColor = Color.White
            Case "modifica"
                ' In a one-line If the statement after the colon is conditional too, so with no
                ' sector loaded Modifica does nothing at all.
                If lblCodice.Text <> "" Then msSettori.Enabled = False : bNew = False
            Case "salva"
                salva()
            Case "annulla"
                caricaSettori()
            Case "elimina"
                If lblCodice.Text = "" Then Return
                If MessageBox.Show("Eliminare il settore '" & txtSettore.Text & "'? Le caselle della mappa assegnate al settore lo perderanno.", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    eliminaSettore(CInt(lblCodice.Text))
                    caricaSettori()
                End If
            Case "chiudi"
                Close()
        End Select
    End Sub

    ''' <summary>
    ''' The map finds a cell's sector by its colour (frmDisegnaArticoli), so two sectors of the same
    ''' tab may not share one. Returns the reason for refusing, or "".
    ''' </summary>
    Friend Function verificaDati() As String
        If Trim(txtSettore.Text) = "" Then Return "Inserire una descrizione per il settore."
        ' Colours are compared as OLE integers, so by RGB alone. Color.White and
        ' Color.FromArgb(255, 255, 255) are unequal as Color values, but both give 16777215.
        Dim colore As Integer = ColorTranslator.ToOle(lblColore.BackColor)
        For Each r As DataGridViewRow In msSettori.Rows
            ' The sector's own row is skipped, so saving it with its unchanged colour isn't
            ' refused. A new sector has an empty code, so every row is checked.
            If CStr(r.Cells(0).Value) <> lblCodice.Text AndAlso ColorTranslator.ToOle(r.Cells(2).Style.BackColor) = colore Then
                Return "Il colore scelto è già assegnato al settore '" & CStr(r.Cells(1).Value) & "'."
            End If
        Next
        Return ""
    End Function

    Friend Function salva() As Boolean
        Dim msg As String = verificaDati()
        If msg <> "" Then
            MessageBox.Show(msg, "DATI MANCANTI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' A new sector is first inserted with only its tab; the id taken from UltimoIDInserito
        ' then lets the shared UPDATE below fill description and colour.
        If bNew Or lblCodice.Text = "" Then
            EseguiQueryParametri("INSERT INTO tblSettori (nTab) VALUES (@p0)", nTabSelezionato)
            lblCodice.Text = UltimoIDInserito()
        ElseIf EseguiQueryParametri("Select idsettore from tblSettori where idsettore=@p0 and nTab=@p1", CInt(lblCodice.Text), nTabSelezionato).Rows.Count = 0 Then
            MsgBox("Settore non esistente! ", MsgBoxStyle.Critical, "Salvataggio annullato")
            caricaSettori()
            Return False
        End If
        ' The colour is stored as the text of its OLE value, so red (255, 0, 0) is stored as
        ' "255".
        EseguiQueryParametri("UPDATE tblSettori SET descrizione=@p0, colore=@p1 WHERE idsettore=@p2", Trim(txtSettore.Text), CStr(ColorTranslator.ToOle(lblColore.BackColor)), CInt(lblCodice.Text))
        caricaSettori()
        Return True
    End Function

    ''' <summary>
    ''' The sector's cells on the map are released with it.
    ''' </summary>
    Friend Sub eliminaSettore(ByVal id As Integer)
        ' The map-cell assignments are deleted before the sector itself, and both deletes are
        ' limited to the current tab.
        EseguiQueryParametri("DELETE FROM tblSettoriAccessori WHERE settore=@p0 and nTab=@p1", id, nTabSelezionato)
        EseguiQueryParametri("DELETE FROM tblSettori WHERE idsettore=@p0 and nTab=@p1", id, nTabSelezionato)
    End Sub

    Private Sub lblColore_Click(sender As Object, e As EventArgs) Handles lblColore.Click
        ColorDialog1.Color = lblColore.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then lblColore.BackColor = ColorDialog1.Color
    End Sub

    Private Sub msSettori_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msSettori.CellClick
        ' A click on the column header reports row -1.
        If e.RowIndex = -1 Then Return
        lblCodice.Text = CStr(msSettori(0, e.RowIndex).Value)
        txtSettore.Text = CStr(msSettori(1, e.RowIndex).Value)
        lblColore.BackColor = msSettori(2, e.RowIndex).Style.BackColor
        ' A sector selected from the grid is saved as an update of its own code.
        bNew = False
    End Sub
End Class
