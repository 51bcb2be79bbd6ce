''' <summary>
''' Lists the bookings that match the filters in a grid and runs the toolbar actions on the chosen
''' row. Load sets the icons and the column titles and widths, then inizializzaImpostazioni resets
''' the filters. visualizza may preset a customer, and it always searches before showing the form.
''' cerca rebuilds the grid from getQueryPrenotazioniFiltrata. Every action that reads a row goes
''' through idSelezionato, which returns an empty string unless the current row is also selected.
''' Conferma and elimina reload the grid after they act.
''' </summary>
Friend Class frmArchivioPrenotazioni
    Inherits System.Windows.Forms.Form

    Private Sub frmArchivioPrenotazioni_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cercaCliente
        ImpostaPermessiUtenteGriglia(msMovimenti, False, False, False, True, False, False, True)
        ' These titles follow the order of the 11 values that cerca adds to each row. Column 1
        ' holds the customer code: it is hidden, but "movimenti" reads it.
        Dim titoli() As String = {"N°", "cod_cli", "Cliente", "Data", "Dal", "Al", "Totale", "Sconto", "Pagato", "Stato", "Note"}
        For i As Integer = 0 To titoli.Length - 1
            msMovimenti.Columns(i).HeaderText = titoli(i)
        Next
        msMovimenti.Columns(0).Width = 50
        msMovimenti.Columns(1).Visible = False
        msMovimenti.Columns(2).Width = 200
        msMovimenti.Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        inizializzaImpostazioni()
    End Sub

    Private Sub cercaCliente(sender As Object, e As EventArgs)
        ObjCercaCliente1.RicercaCliente()
    End Sub

    ''' <summary>
    ''' Resets the filters when the application (tab) changes: the names follow the operation
    ''' words of the code (ordini, offerte, prenotazioni) and the period is the current year.
    ''' </summary>
    Public Sub inizializzaImpostazioni()
        riempiCombo(cmbStato, "Tutti", "In corso", "Terminati")
        riempiCombo(cmbPagamento, "Tutti", "Saldati", "Da saldare")
        riempiCombo(cmbTempo, "Tutti", "Giornalieri", "Periodo", "Stagionali")
        ' Index 0 is "Tutti". cerca passes SelectedIndex - 1, so Tutti becomes -1, the first
        ' operation word becomes 0 and the second becomes 1.
        riempiCombo(cmbTipo, "Tutti", getStringaOperazione(Operazione.ORDINE_OFFERTA, False), getStringaOperazione(Operazione.ORDINE_PRENOTAZIONE, False))
        _Toolbar1_Button3.ToolTipText = "Conferma l'" & LCase(getStringaOperazione(Operazione.ORDINE_OFFERTA, True)) & " come " & LCase(getStringaOperazione(Operazione.ORDINE_PRENOTAZIONE, True))
        ObjCercaCliente1.lblNome.Text = ""
        ' A tag of "0" stands for no customer chosen.
        ObjCercaCliente1.lblNome.Tag = "0"
        txtArticolo.Text = ""
        chkOmaggio.Checked = False
        dtDal.Value = New Date(Today.Year, 1, 1)
        dtAl.Value = New Date(Today.Year, 12, 31)
    End Sub

    Private Sub riempiCombo(ByVal cmb As ComboBox, ByVal ParamArray voci() As String)
        cmb.Items.Clear()
        cmb.Items.AddRange(voci)
        cmb.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' From the customer card: the archive of that customer's bookings.
    ''' </summary>
    Public Sub visualizza(Optional ByVal idcliente As Integer = 0)
        If idcliente <> 0 Then
            ObjCercaCliente1.lblNome.Tag = CStr(idcliente)
            ObjCercaCliente1.lblNome.Text = getNominativoCliente(idcliente)
        End If
        cerca()
        Me.Show()
    End Sub

    Friend Sub cerca()
        Dim filtri As New FiltriPrenotazione
        ' The customer goes in as the tag text. The combo indexes go in as they stand, except
        ' cmbTipo.
        ControllaFiltriPrenotazione(filtri, CStr(ObjCercaCliente1.lblNome.Tag), dtDal.Value, dtAl.Value, Trim(txtArticolo.Text), chkOmaggio.Checked, cmbStato.SelectedIndex, cmbPagamento.SelectedIndex, cmbTempo.SelectedIndex, cmbTipo.SelectedIndex - 1)
        msMovimenti.Rows.Clear()
        Dim ds As New DataSet
        ' Fields by position: idpren, cod_cli, note, dal, al, dataprenotazione, totale, saldato,
        ' sconto, ricarico, pagato, Nominativo.
        If bNotDatasetEof(ds, getQueryPrenotazioniFiltrata(filtri, True), strConn, Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                ' A null saldato counts as not paid.
                Dim bSaldato As Boolean = CBool(NotNull(r(7), False))
                Dim sconto As String = r(8).ToString
                ' When sconto is empty, the ricarico value is shown in the Sconto column instead.
                If sconto = "" Then sconto = r(9).ToString
                Dim n As Integer = msMovimenti.Rows.Add(r(0), r(1), r(11).ToString, testoData(r(5)), testoData(r(3)), testoData(r(4)), FormattaInEuro(r(6).ToString), sconto, FormattaInEuro(r(10).ToString), IIf(bSaldato, "SALDATO", "DEBITO"), r(2).ToString)
                ' Only the Stato cell of an unpaid row is coloured.
                If Not bSaldato Then msMovimenti.Item(9, n).Style.BackColor = colSelezionato
            Next
            ds.Clear()
        End If
        ' After a search no row counts as selected, so the toolbar actions do nothing until the
        ' user picks a row.
        msMovimenti.ClearSelection()
    End Sub

    Private Function testoData(ByVal d As Object) As String
        If d Is Nothing OrElse IsDBNull(d) Then Return ""
        Return Format(CDate(d), "dd/MM/yyyy")
    End Function

    Private Function idSelezionato(ByVal col As Integer) As String
        ' The current row alone is not enough: it must also be selected. Otherwise a row that the
        ' grid leaves current after ClearSelection would be acted on.
        If msMovimenti.CurrentRow Is Nothing OrElse Not msMovimenti.CurrentRow.Selected Then Return ""
        Return CStr(msMovimenti.CurrentRow.Cells(col).Value)
    End Function

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "ricerca"
                cerca()
            Case "modifica"
                apri()
            Case "conferma"
                If idSelezionato(0) = "" Then Return
                SettaStatoPrenotazione(idSelezionato(0), True)
                cerca()
            Case "elimina"
                ' The grid is reloaded only when the deletion reports success.
                If EliminaPrenotazioniRiferimenti(idSelezionato(0)) Then cerca()
            Case "movimenti"
                Dim idcliente As String = idSelezionato(1)
                ' With no row chosen, the movements shown are those of the customer set in the
                ' filter.
                If idcliente = "" Then idcliente = VuotoNumero(CStr(ObjCercaCliente1.lblNome.Tag))
                getMovimentiCliente(CLng(idcliente), nTabSelezionato)
            Case "stampa"
                ' The print subtitle is the period, plus the customer's name when a customer is
                ' set.
                StampaGriglia(msMovimenti, Me.Text, "Dal " & dtDal.Text & " al " & dtAl.Text & IIf(ObjCercaCliente1.isClienteSelezionato, " - " & ObjCercaCliente1.lblNome.Text, ""))
        End Select
    End Sub

    Private Sub apri()
        If idSelezionato(0) = "" Then Return
        frmPrenotazione.visualizza(idSelezionato(0), Nothing, False)
    End Sub

    Private Sub msMovimenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles msMovimenti.CellDoubleClick
        ' A double click on the column header (row -1) opens nothing.
        If e.RowIndex = -1 Then Return
        apri()
    End Sub

    ''' <summary>
    ''' The picker that changed is passed as 0 for Dal or 1 for Al.
    ''' </summary>
    Private Sub dtPeriodo_ValueChanged(sender As Object, e As EventArgs) Handles dtDal.ValueChanged, dtAl.ValueChanged
        ' Keeps Dal <= Al.
        controllaDT(IIf(sender Is dtDal, 0, 1), dtDal, dtAl)
    End Sub
End Class
