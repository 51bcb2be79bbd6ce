''' <summary>
''' Records hourly rentals of an article to a customer on one day for the current tab, priced from
''' the article's hourly rate. visualizza sets up the grid and the article combo, then nuovo clears
''' the entry fields and caricaNoleggi lists the rentals of the date in dtData. Changing the article
''' or the times runs aggiornaTotale, which fills lblTempo and lblTotale. salva checks the input
''' with verificaDati, writes those label texts to tblNoleggi and adds a NOLEGGIO movement keyed by
''' the new rental id; eliminaNoleggio removes both by that id. Each toolbar button's Tag picks its
''' icon at load and its action on click.
''' </summary>
Friend Class frmNoleggi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rentals of an article for a customer, priced by the hour (tblNoleggi, tblArticoliNoleggio).
    ''' The total goes into tblTotali as movement NOLEGGIO, where GEST_MOV reads it.
    ''' </summary>
    Public Sub visualizza()
        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        ImpostaPermessiUtenteGriglia(msNoleggi, False, False, False, True, False, False, True)
        ' Headers are set by position, so the grid must already have at least ten columns in this
        ' order. caricaNoleggi adds its values in the same order, with id and cod_cli first; those
        ' two are hidden just below.
        Dim titoli() As String = {"id", "cod_cli", "Cliente", "Data", "Articolo", "Dalle", "Alle", "Tempo", "Totale", "Stato"}
        For i As Integer = 0 To titoli.Length - 1
            msNoleggi.Columns(i).HeaderText = titoli(i)
        Next
        msNoleggi.Columns(0).Visible = False
        msNoleggi.Columns(1).Visible = False
        msNoleggi.Columns(2).Width = 200
        msNoleggi.Columns(9).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Setting dtData here fires dtData_ValueChanged, but the form is not visible yet, so that
        ' handler does not reload. nuovo below loads the rentals once, after the articles are in
        ' the combo.
        dtData.Value = Date.Today
        caricaArticoli()
        nuovo()
        ChiudiFormAttesa()
        Me.Show()
    End Sub

    Private Sub frmNoleggi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        ' Added in code, so the search button inside the customer control runs RicercaCliente on
        ' that control.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cercaCliente
    End Sub

    Private Sub cercaCliente(sender As Object, e As EventArgs)
        ObjCercaCliente1.RicercaCliente()
    End Sub

    Friend Sub caricaArticoli()
        ' Only the articles of the current tab are offered. The price label is cleared because the
        ' combo has just lost its selection.
        CaricaComboDaQuery(cmbArticolo, "Select id,descrizione from tblArticoliNoleggio where nTab=@p0 order by descrizione", nTabSelezionato)
        lblPrezzo.Text = ""
    End Sub

    Private Sub nuovo()
        ObjCercaCliente1.lblNome.Text = ""
        ' Tag "0" means no customer: verificaDati refuses it, and salva reads the customer id from
        ' this Tag.
        ObjCercaCliente1.lblNome.Tag = "0"
        cmbArticolo.SelectedIndex = -1
        dtDalle.Value = Now
        dtAlle.Value = Now
        caricaNoleggi()
    End Sub

    Friend Sub caricaNoleggi()
        msNoleggi.Rows.Clear()
        Dim sql As String = "SELECT tblNoleggi.idnoleggio, tblNoleggi.cod_cli, tblClienti.nome + ' ' + tblClienti.cognome AS nominativo, tblNoleggi.data, " &
            "tblArticoliNoleggio.descrizione, tblNoleggi.daora, tblNoleggi.aora, tblNoleggi.tempo, tblNoleggi.totale, tblNoleggi.saldato " &
            "FROM (tblNoleggi INNER JOIN tblClienti ON tblNoleggi.cod_cli = tblClienti.cod_cli) " &
            "LEFT JOIN tblArticoliNoleggio ON tblNoleggi.idarticolonoleggio = tblArticoliNoleggio.id " &
            "WHERE tblNoleggi.nTab=@p0 AND tblNoleggi.data=@p1 ORDER BY tblNoleggi.idnoleggio"
        ' Lists only the rentals of the current tab on the date of dtData, ignoring the time of
        ' day. The INNER JOIN leaves out rentals whose customer row is gone. The LEFT JOIN keeps
        ' rentals whose article was deleted, with an empty description.
        For Each r As DataRow In EseguiQueryParametri(sql, nTabSelezionato, dtData.Value.Date).Rows
            Dim n As Integer = msNoleggi.Rows.Add(r(0), r(1), r(2).ToString, getFormatoData(r(3)), r(4).ToString, r(5).ToString, r(6).ToString, r(7).ToString, FormattaInEuro(r(8).ToString), IIf(CBool(NotNull(r(9), False)), "SALDATO", "DEBITO"))
            ' A null saldato counts as unpaid, so the row reads DEBITO and its Stato cell takes
            ' colSelezionato.
            If Not CBool(NotNull(r(9), False)) Then msNoleggi.Item(9, n).Style.BackColor = colSelezionato
        Next
        ' No row stays selected, so idSelezionato returns 0 until the user clicks a row.
        msNoleggi.ClearSelection()
    End Sub

    Private Function prezzoArticolo() As String
        If cmbArticolo.SelectedIndex < 0 Then Return ""
        ' The selected id is expected to have a row in tblArticoliNoleggio. The price comes back
        ' as text, for FormattaInEuro and VuotoNumero in aggiornaTotale.
        Return EseguiQueryParametri("Select prezzo from tblArticoliNoleggio where id=@p0", CLng(cmbArticolo.ItemData(cmbArticolo.SelectedIndex))).Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' The time is hours and minutes joined by SEPARATORE_ORARIO, as CalcolaPrezzoTariffaAllOra
    ''' reads it: 09:00 to 10:30 gives "1.30" with ".".
    ''' </summary>
    Friend Function getTempo() As String
        ' Only hours and minutes count, so the date parts of the pickers play no part. An end
        ' before the start gives 0: with ".", 18:00 to 17:30 gives "0.00".
        Dim minuti As Integer = (dtAlle.Value.Hour * 60 + dtAlle.Value.Minute) - (dtDalle.Value.Hour * 60 + dtDalle.Value.Minute)
        If minuti < 0 Then minuti = 0
        Return (minuti \ 60) & SEPARATORE_ORARIO & Format(minuti Mod 60, "00")
    End Function

    Private Sub aggiornaTotale() Handles cmbArticolo.SelectedIndexChanged, dtDalle.ValueChanged, dtAlle.ValueChanged
        Dim prezzo As String = prezzoArticolo()
        ' With no article chosen the price and total labels stay blank, while the time is still
        ' shown.
        lblPrezzo.Text = IIf(prezzo = "", "", FormattaInEuro(prezzo) & " €/ora")
        lblTempo.Text = getTempo()
        ' salva converts this label text with CDbl, so it must hold a number whenever an article
        ' is selected.
        lblTotale.Text = IIf(prezzo = "", "", CalcolaPrezzoTariffaAllOra(lblTempo.Text, VuotoNumero(prezzo)))
    End Sub

    ''' <summary>
    ''' Returns the reason for refusing, or "".
    ''' </summary>
    Friend Function verificaDati() As String
        ' The customer must be marked as chosen in the control and must also carry a nonzero id in
        ' the label Tag.
        If Not ObjCercaCliente1.isClienteSelezionato OrElse VuotoNumero(CStr(ObjCercaCliente1.lblNome.Tag)) = "0" Then Return "Selezionare il cliente."
        If cmbArticolo.SelectedIndex < 0 Then Return "Selezionare l'articolo noleggiato."
        ' Zero-padded 24-hour strings compare in time order as text: "09:30" sorts before "10:00".
        ' Equal times are refused too.
        If dtAlle.Value.ToString("HH:mm") <= dtDalle.Value.ToString("HH:mm") Then Return "L'ora di fine noleggio deve seguire quella di inizio."
        Return ""
    End Function

    Friend Function salva() As Boolean
        Dim msg As String = verificaDati()
        If msg <> "" Then
            MessageBox.Show(msg, "DATI MANCANTI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Recomputed here so that the time and total written below match the pickers at the moment
        ' of saving.
        aggiornaTotale()
        Dim idcliente As Int32 = CInt(ObjCercaCliente1.lblNome.Tag)
        ' Start and end are stored as short-time text. Tempo and totale come from the labels that
        ' aggiornaTotale has just filled.
        EseguiQueryParametri("INSERT INTO tblNoleggi (cod_cli, saldato, terminata, data, daora, aora, tempo, totale, idarticolonoleggio, nTab) VALUES (@p0, false, false, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                             idcliente, dtData.Value.Date, FormatDateTime(dtDalle.Value, DateFormat.ShortTime), FormatDateTime(dtAlle.Value, DateFormat.ShortTime), lblTempo.Text, CDbl(lblTotale.Text),
                             CInt(cmbArticolo.ItemData(cmbArticolo.SelectedIndex)), nTabSelezionato)
        ' Read right after the INSERT so the tblTotali movement is tied to this rental.
        ' eliminaNoleggio deletes by the same id and NOLEGGIO type.
        Dim id As Int32 = UltimoIDInserito()
        AggiungiATotali(id, lblTotale.Text, CShort(tipoMovimenti.NOLEGGIO), idcliente, vtStrMovimenti(0, tipoMovimenti.NOLEGGIO))
        nuovo()
        Return True
    End Function

    Friend Sub eliminaNoleggio(ByVal id As Integer)
        ' Both deletes are limited to the current tab. The second one removes the movement that
        ' salva added for this rental.
        EseguiQueryParametri("DELETE FROM tblNoleggi WHERE idnoleggio=@p0 and nTab=@p1", id, nTabSelezionato)
        EseguiQueryParametri("DELETE FROM tblTotali WHERE idpren=@p0 and ntipo=@p1 and nTab=@p2", id, tipoMovimenti.NOLEGGIO, nTabSelezionato)
    End Sub

    Friend Function salvaArticolo() As Boolean
        ' The price must pass IsNumeric, because CDbl below converts it with the current culture.
        If Trim(txtArticolo.Text) = "" Or Not IsNumeric(txtPrezzoArticolo.Text) Then
            MessageBox.Show("Inserire descrizione e prezzo orario dell'articolo.", "DATI MANCANTI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        EseguiQueryParametri("INSERT INTO tblArticoliNoleggio (descrizione, prezzo, nTab) VALUES (@p0, @p1, @p2)", Trim(txtArticolo.Text), CDbl(txtPrezzoArticolo.Text), nTabSelezionato)
        txtArticolo.Text = ""
        txtPrezzoArticolo.Text = ""
        caricaArticoli()
        Return True
    End Function

    Private Function idSelezionato(ByVal col As Integer) As Integer
        ' Returns 0 when no row is chosen; the delete and paid actions use that to do nothing.
        If msNoleggi.CurrentRow Is Nothing OrElse Not msNoleggi.CurrentRow.Selected Then Return 0
        Return CInt(msNoleggi.CurrentRow.Cells(col).Value)
    End Function

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "nuovo"
                nuovo()
            Case "salva"
                salva()
            Case "elimina"
                If idSelezionato(0) = 0 Then Return
                If MessageBox.Show("Eliminare il noleggio selezionato?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    eliminaNoleggio(idSelezionato(0))
                    caricaNoleggi()
                End If
            Case "saldato"
                If idSelezionato(0) = 0 Then Return
                ' Passes the rental id and the customer code from the hidden column 1.
                querySettaSaldato(False, tipoMovimenti.NOLEGGIO, idSelezionato(0), nTabSelezionato, idSelezionato(1))
                caricaNoleggi()
            Case "aggiorna"
                caricaNoleggi()
            Case "chiudi"
                Close()
        End Select
    End Sub

    Private Sub dtData_ValueChanged(sender As Object, e As EventArgs) Handles dtData.ValueChanged
        If Visible Then caricaNoleggi()
    End Sub

    Private Sub btnAggiungiArticolo_Click(sender As Object, e As EventArgs) Handles btnAggiungiArticolo.Click
        salvaArticolo()
    End Sub

    Private Sub btnEliminaArticolo_Click(sender As Object, e As EventArgs) Handles btnEliminaArticolo.Click
        If cmbArticolo.SelectedIndex < 0 Then Return
        If MessageBox.Show("Eliminare l'articolo '" & cmbArticolo.Text & "'?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            EseguiQueryParametri("DELETE FROM tblArticoliNoleggio WHERE id=@p0 and nTab=@p1", CLng(cmbArticolo.ItemData(cmbArticolo.SelectedIndex)), nTabSelezionato)
            caricaArticoli()
        End If
    End Sub

    Private Sub txtPrezzoArticolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoArticolo.KeyPress
        ' ControllaInserimentoEuro may replace the key code or set it to 0. A 0 discards the
        ' keystroke; otherwise the possibly changed character is typed.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ControllaInserimentoEuro(KeyAscii, txtPrezzoArticolo)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
End Class
