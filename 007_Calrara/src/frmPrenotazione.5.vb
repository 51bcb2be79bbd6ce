Imports fgen

''' <summary>
''' The members of the booking wizard that its callers and its other parts call: opening, loading
''' and saving a booking, the price list, the discount, the days and the places on the map.
''' </summary>
Partial Friend Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places of the current article that other bookings hold in the period, as "-posto;" entries.
    ''' </summary>
    Private postiOccupatiCorrenti As String = ""

#Region "APERTURA"
    ''' <summary>
    ''' Opens the wizard on booking idpren, or on a new booking when idpren is empty or bNuova is
    ''' set; idcliente preselects the customer of a new booking.
    ''' </summary>
    Public Sub visualizza(Optional ByVal idpren As Object = "", Optional ByVal idcliente As Object = Nothing, Optional ByVal bNuova As Boolean = False)
        ' While bCaricamento is True, cmbListino_SelectedIndexChanged only updates idlistinoattivo
        ' and does not reload the price list. It is cleared just before the form is shown.
        bCaricamento = True
        ' Val of the text form: an empty idpren gives 0, a new booking, and "15" gives 15. bNuova
        ' forces 0 whatever was passed.
        idprenotazione = CInt(Val(idpren & ""))
        If bNuova Then idprenotazione = 0
        ' Empty values mean no article has been picked in the tree and no places row has been
        ' chosen. CaricaMappaPosti exits on an empty row.
        idArticoloCorrente = ""
        rigaCorrente = ""

        Me.Text = strTitoloForm
        inizializzaCheck()
        lblLegendaLibero.BackColor = COLORE_LIBERO
        lblLegendaOccupato.BackColor = COLORE_OCCUPATO
        lblLegendaSelezionato.BackColor = Color.Yellow
        CaricaComboPeriodo(cmbPeriodo)
        CaricaComboAzzeramentoIngressi(cmbPeriodoAzzeramentoIngressi)
        CaricaComboDaQuery(cmbListino, "SELECT id, descrizione FROM tblListaListini WHERE nTab=@p0 ORDER BY descrizione", nTabSelezionato)
        caricaComboFiltri()
        treeCat.CaricaTreeCategorieArticoli(False, False, "")

        DisegnaGrigliaListino(msListino, True)
        DisegnaGrigliaDettagliPrenotazione(msRiepilogo, 0, False)
        DisegnaGrigliaSelezionePosti(msSelezionePosti, 0)
        DisegnaGrigliaOccupanti(gridOccupanti, "Clienti")
        DisegnaGrigliaOccupanti(gridOccupantiArticolo)

        ' The wizard restarts at phase 0, whatever a previous opening left: only panFase3 is
        ' visible, the first navigation button is disabled and the second reads Avanti.
        fase = 0
        panFase3.Visible = True
        panFase4.Visible = False
        panSelezioneMappa.Visible = False
        panSelezioneGiorni.Visible = False
        panElencoOccupantiArticolo.Visible = False
        btnAggiungi.Visible = False
        btnTogli.Visible = False
        _cmdRicercaSpostamento_0.Enabled = False
        _cmdRicercaSpostamento_1.Text = "Avanti"
        txtQuantita.Text = "1"

        ' Entry limits start off. caricaDatiPrenotazione overwrites them for a stored booking.
        chkLimitaIngressi.Checked = False
        chkAzzeraConteggioIngressi.Checked = False
        txtNIngressiConsentiti.Text = "0"
        txtNIngressiRimanenti.Text = "0"

        If idprenotazione = 0 Then
            strIDCliente = ""
            If Not IsNothing(idcliente) Then strIDCliente = CStr(idcliente)
            ' When the id reads "0" through VuotoNumero the name stays empty; otherwise the
            ' customer's name is looked up. The Tag keeps the same text that verification reads
            ' later.
            ObjCercaCliente1.lblNome.Text = If(VuotoNumero(strIDCliente) = "0", "", getNominativoCliente(CInt(VuotoNumero(strIDCliente)), Nothing))
            ObjCercaCliente1.lblNome.Tag = VuotoNumero(strIDCliente)
            txtNote.Text = ""
            setDataOggi(dtPren_0, dtPren_1)
            cmbTipoPrenotazioneRiepilogo.SelectedIndex = tipoPrenotazione.PRENOTAZIONE
            bSaldataCorrente = False
            lblCodPren.Text = "-"
            panButtonDettagli.Enabled = False
            ' The tab's active price list is selected before the discount and the zero total are
            ' set. bCaricamento stops that selection from reloading the list.
            idlistinoattivo = impostaListinoAttivo(strIDCliente)
            AzzeraSconto()
            setContoListino(FormattaInEuro(0))
            ' Season counts are worked out for today's dates, then the calendar is reset to every
            ' day of the period, with arrGiorni set to Nothing.
            calcolaPeriodoPrenotazione(CDate(dtPren_0.Text), CDate(dtPren_1.Text), lblBassa, lblMedia, lblAlta, lblTotGiorni)
            InizializzaCalendarioGiorni(True)
        Else
            caricaDatiPrenotazione()
            panButtonDettagli.Enabled = True
        End If
        AggiornaConteggioDescrizione()
        bCaricamento = False

        Me.Show()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Picks the active price list of the tab in cmbListino and returns its id, or 0 when no list
    ''' is active.
    ''' </summary>
    Private Function impostaListinoAttivo(ByVal idcliente As String) As Short
        ' When several lists are active the lowest id wins, through the ORDER BY. When none is
        ' active the id stays 0.
        Dim t As DataTable = EseguiQueryParametri("SELECT id FROM tblListaListini WHERE nTab=@p0 AND bAttivo=true ORDER BY id", nTabSelezionato)
        Dim id As Short = 0
        If t.Rows.Count > 0 Then id = CShort(t.Rows(0)(0))
        cmbListino.SelectedIndex = cmbListino.getIndexFromItemData(id.ToString)
        Return id
    End Function

    Private Sub caricaComboFiltri()
        cmbOre.Items.Clear()
        ' Only hour values above 0 are offered as hour filters, each value once and in ascending
        ' order.
        For Each r As DataRow In EseguiQueryParametri("SELECT DISTINCT ore FROM tblListino WHERE nTab=@p0 AND ore>0 ORDER BY ore", nTabSelezionato).Rows
            cmbOre.Items.Add(r(0).ToString)
        Next
        cmbGiorno.Items.Clear()
        ' Monday comes first, so index 0 is Monday; getStringaFiltri turns index i into
        ' giorno=i+1, so Wednesday gives 3.
        For i As Integer = 1 To 7
            cmbGiorno.Items.Add(UCase(WeekdayName(i, False, FirstDayOfWeek.Monday)))
        Next
        CaricaComboDaQuery(cmbFasciaOraria, "SELECT id, " & getStrFormatoFascia() & " FROM tblFasceOrarie ORDER BY dalle")
        CaricaComboDaQuery(cmbFormule, "SELECT id, descrizione FROM tblFormule ORDER BY descrizione")
        CaricaComboDaQuery(cmbSettore, "SELECT idsettore, descrizione FROM tblSettori WHERE nTab=@p0 ORDER BY descrizione", nTabSelezionato)
    End Sub

    ''' <summary>
    ''' The price-list conditions of the rules checked in the search panel, each starting with
    ''' " AND", for CaricaListinoArticolo.
    ''' </summary>
    Private Function getStringaFiltri() As String
        Dim s As String = ""
        ' Values enter the SQL text only after CInt, so only integers get there. Example: rule 0
        ' with 2 hours and rule 3 with sector 4 give " AND tblListino.ore=2 AND
        ' tblListino.idsettore=4". A checked rule with nothing selected adds nothing.
        If _chkRegole_0.Checked And cmbOre.SelectedIndex >= 0 Then s &= " AND tblListino.ore=" & CInt(Val(cmbOre.Text))
        If _chkRegole_1.Checked And cmbFasciaOraria.SelectedIndex >= 0 Then s &= " AND tblListino.idfascia=" & CInt(Val(cmbFasciaOraria.ItemData(cmbFasciaOraria.SelectedIndex)))
        If _chkRegole_2.Checked Then
            ' Day and formula are alternatives under rule 2; the _optG options decide which one is
            ' used.
            If _optG_0.Checked And cmbGiorno.SelectedIndex >= 0 Then s &= " AND tblListino.giorno=" & (cmbGiorno.SelectedIndex + 1)
            If _optG_1.Checked And cmbFormule.SelectedIndex >= 0 Then s &= " AND tblListino.idformula=" & CInt(Val(cmbFormule.ItemData(cmbFormule.SelectedIndex)))
        End If
        If _chkRegole_3.Checked And cmbSettore.SelectedIndex >= 0 Then s &= " AND tblListino.idsettore=" & CInt(Val(cmbSettore.ItemData(cmbSettore.SelectedIndex)))
        Return s
    End Function

    ''' <summary>
    ''' Loads booking idprenotazione into the form: customer, period, price list, items, places,
    ''' days, entry limits and discount.
    ''' </summary>
    Private Sub caricaDatiPrenotazione()
        Dim t As DataTable = EseguiQueryParametri("SELECT cod_cli, note, giornaliero, stagionale, dal, al, totale, saldato, idrif, bConfermata, nIngressi, nIngressiRimanenti, nAzzeramento, bGiorniSelezionati FROM tblPrenotazioni WHERE idpren=@p0 AND nTab=@p1", idprenotazione, nTabSelezionato)
        ' With no row for this id and tab, the form keeps what visualizza set.
        If t.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = t.Rows(0)
        ' Saved and restored because this runs both inside visualizza, where loading is already
        ' flagged, and after salva, where bCaricamento is False.
        Dim bCaricamentoPrec As Boolean = bCaricamento
        bCaricamento = True

        strIDCliente = r("cod_cli").ToString
        ObjCercaCliente1.lblNome.Text = getNominativoCliente(CInt(VuotoNumero(strIDCliente)), Nothing)
        ObjCercaCliente1.lblNome.Tag = strIDCliente
        txtNote.Text = r("note").ToString
        dtPren_0.Text = CDate(r("dal")).ToShortDateString
        dtPren_1.Text = CDate(r("al")).ToShortDateString
        ' giornaliero wins over stagionale; with neither set the period is ALTRO_PERIODO. Vero
        ' reads a null flag as False.
        If Vero(r("giornaliero")) Then
            cmbPeriodo.SelectedIndex = periodoPrenotazione.GIORNALIERO
        ElseIf Vero(r("stagionale")) Then
            cmbPeriodo.SelectedIndex = periodoPrenotazione.INTERA_STAGIONE
        Else
            cmbPeriodo.SelectedIndex = periodoPrenotazione.ALTRO_PERIODO
        End If
        bSaldataCorrente = Vero(r("saldato"))
        ' idrif holds the booking's price list. It becomes the active list and is selected in
        ' cmbListino.
        idlistinoattivo = CShort(VuotoNumero(r("idrif").ToString))
        cmbListino.SelectedIndex = cmbListino.getIndexFromItemData(idlistinoattivo.ToString)
        ' A bConfermata that is False or null reopens the booking as an offer. The combo's change
        ' handler then updates tipoPren and the window title.
        cmbTipoPrenotazioneRiepilogo.SelectedIndex = IIf(Vero(r("bConfermata")), tipoPrenotazione.PRENOTAZIONE, tipoPrenotazione.OFFERTA)
        lblCodPren.Text = idprenotazione

        Dim nIngressi As Integer = CInt(VuotoNumero(r("nIngressi").ToString))
        ' A stored 0 means no limit, matching salvaIngressi, which writes 0 when the limit box is
        ' unchecked.
        chkLimitaIngressi.Checked = nIngressi > 0
        txtNIngressiConsentiti.Text = nIngressi
        txtNIngressiRimanenti.Text = VuotoNumero(r("nIngressiRimanenti").ToString)
        Dim nAzzeramento As Integer = CInt(VuotoNumero(r("nAzzeramento").ToString))
        chkAzzeraConteggioIngressi.Checked = nAzzeramento > 0
        ' A stored index outside the combo's range leaves its selection as it was.
        If nAzzeramento < cmbPeriodoAzzeramentoIngressi.Items.Count Then cmbPeriodoAzzeramentoIngressi.SelectedIndex = nAzzeramento

        ' arrGiorni Nothing means every day of the period. Only bookings saved with picked days
        ' get an explicit list from getGiorniPrenotati.
        arrGiorni = Nothing
        If Vero(r("bGiorniSelezionati")) Then
            getGiorniPrenotati(idprenotazione, arrGiorni)
            radioGiorniSelezionati.Checked = True
        Else
            radioTuttiGiorni.Checked = True
        End If
        ' The season counts get the booking id on this path; the new-booking path in visualizza
        ' passes none.
        calcolaPeriodoPrenotazione(CDate(dtPren_0.Text), CDate(dtPren_1.Text), lblBassa, lblMedia, lblAlta, lblTotGiorni, idprenotazione)
        InizializzaCalendarioGiorni(False)

        DisegnaGrigliaDettagliPrenotazione(msRiepilogo, 0, False)
        CaricaGrigliaDettagliPrenotazione(msRiepilogo, idprenotazione, 0)
        ' Fills the receipt lines too, for the print button.
        DisegnaECaricaGrigliaSelezionePosti(msSelezionePosti, idprenotazione, 0)

        ' sconto takes precedence over ricarico, and the stored text is shown as it is. When
        ' neither has a value the label shows 0 in euro.
        Dim ts As DataTable = EseguiQueryParametri("SELECT sconto, ricarico FROM tblSconti WHERE idpren=@p0", idprenotazione)
        lblSconto.Text = FormattaInEuro(0)
        If ts.Rows.Count > 0 Then
            If ts.Rows(0)(0).ToString <> "" Then
                lblSconto.Text = ts.Rows(0)(0).ToString
            ElseIf ts.Rows(0)(1).ToString <> "" Then
                lblSconto.Text = ts.Rows(0)(1).ToString
            End If
        End If
        setContoListino(FormattaInEuro(r("totale").ToString))

        bCaricamento = bCaricamentoPrec
    End Sub
#End Region

#Region "SALVATAGGIO"
    ''' <summary>
    ''' Saves the booking with its items, places, occupants, days, entry limits, discount and total,
    ''' then reloads it and redraws the map if it is open.
    ''' </summary>
    Private Sub salva()
        ' Taken before salvaPrenotazione, because idprenotazione is replaced by the new id right
        ' after it.
        Dim bNuova As Boolean = (idprenotazione = 0)
        VisualizzaFormAttesa(tipoAttesa.Salvataggio, "")
        Try
            ' The order matters: every later step keys its rows on idprenotazione, so a new
            ' booking must have its id first. The references are removed before the details are
            ' written again, and salvaIngressi updates the booking row that this first step wrote.
            Dim id As Integer = salvaPrenotazione(bNuova)
            If bNuova Then idprenotazione = id
            eliminaRiferimentiPrimaDiSalvataggio(True, True, True)
            salvaDatiPrenotazione(True, True, True)
            salvaIngressi()
            AggiungiASconti(idprenotazione)
            Dim nTipo As Int16 = tipoMovimenti.PRENOTAZIONE
            ' The movement records the discounted price from lblPrzScontato, not the list total.
            AggiungiATotali(idprenotazione, lblPrzScontato.Text, nTipo, CInt(VuotoNumero(strIDCliente)), vtStrMovimenti(0, nTipo))
        Finally
            ChiudiFormAttesa()
        End Try

        caricaDatiPrenotazione()
        ' Set before the open maps are told to refresh.
        bForzaRidisegnoMappaMain = True
        For Each f As Form In New ArrayList(Application.OpenForms) ' a copy: the map's refresh opens and closes frmAttesa
            If TypeOf f Is frmMappaMain Then CType(f, frmMappaMain).aggiornaSituazione(True)
        Next
    End Sub

    ''' <summary>
    ''' One tblPrenotazioniDate row per booked day.
    ''' </summary>
    Private Sub salvaPrenotazioneDate()
        ' Example: a period from the 1st to the 3rd with no picked days writes three rows. With
        ' picked days only those are written, in date order.
        For Each d As Date In GiorniPrenotazione()
            EseguiQueryParametri("INSERT INTO tblPrenotazioniDate (idpren, data) VALUES (@p0, @p1)", idprenotazione, d)
        Next
    End Sub

    Private Sub salvaIngressi()
        Dim nIngressi As Integer = 0
        Dim nRimanenti As Integer = 0
        ' With the limit off, both counts are saved as 0.
        If chkLimitaIngressi.Checked Then
            nIngressi = CInt(Val(txtNIngressiConsentiti.Text))
            nRimanenti = CInt(Val(txtNIngressiRimanenti.Text))
        End If
        Dim nAzzeramento As Integer = 0
        ' Index 0 of the reset combo counts as no reset, like the unchecked box.
        ' caricaDatiPrenotazione ticks the box only for values above 0.
        If chkAzzeraConteggioIngressi.Checked And cmbPeriodoAzzeramentoIngressi.SelectedIndex > 0 Then nAzzeramento = cmbPeriodoAzzeramentoIngressi.SelectedIndex
        ' bGiorniSelezionati is True only with an explicit day list. nGiorni stores how many days
        ' GiorniPrenotazione returns.
        EseguiQueryParametri("UPDATE tblPrenotazioni SET nIngressi=@p0, nIngressiRimanenti=@p1, nAzzeramento=@p2, bGiorniSelezionati=@p3, nGiorni=@p4 WHERE idpren=@p5",
                      nIngressi, nRimanenti, nAzzeramento, Not arrGiorni Is Nothing, GiorniPrenotazione().Count, idprenotazione)
    End Sub
#End Region

#Region "ARTICOLI E PREZZI"
    Private Sub treeCat_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeCat.NodeMouseClick
        ' Categories are at level 0; only their children carry an article id in Name.
        If e.Node.Level = 0 Then Exit Sub
        idArticoloCorrente = e.Node.Name
        tipoArticoloCorrente = e.Node.Text
        ' The period may have been set from outside (PrenotaInPeriodoSel) since the last count.
        AggiornaConteggioDescrizione()
        CaricaListinoArticoloSelezionato()
    End Sub

    Private Sub msListino_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msListino.CellClick
        ' A grid with fewer than 8 columns lacks column 7, which holds the price-list id.
        If e.RowIndex < 0 Or msListino.ColumnCount < 8 Then Exit Sub
        paccoCorrente = msListino(7, e.RowIndex).Value & ""
        If paccoCorrente = "" Then Exit Sub
        ' The add button is laid over this row at column 5. Scrolling hides it, because it would
        ' then sit over a different row.
        posizionaBtnSuGriglia(msListino, btnAggiungi, e.RowIndex, 5)
        If chkMostraDettArticolo.Checked Then visualizzaPacchetto(Me, msListino, paccoCorrente, idlistinoattivo, 5)
    End Sub

    Private Sub msListino_Scroll(sender As Object, e As ScrollEventArgs) Handles msListino.Scroll
        btnAggiungi.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the chosen price-list entry to the order, after the availability check of each article
    ''' and, for entries by hours or time band, the choice of the times.
    ''' </summary>
    Private Sub btnAggiungi_Click(sender As Object, e As EventArgs) Handles btnAggiungi.Click
        If msListino.CurrentRow Is Nothing Then Exit Sub
        Dim nR As Integer = msListino.CurrentRow.Index
        Dim idlistino As String = msListino(7, nR).Value & ""
        If idlistino = "" Then Exit Sub
        articoloCorrente = msListino(0, nR).Value & ""
        settoreCorrente = msListino(4, nR).Value & ""
        ' A non-numeric or zero quantity gives 0 through Val and is raised to 1.
        quantitaCorrente = CInt(Val(txtQuantita.Text))
        If quantitaCorrente < 1 Then quantitaCorrente = 1

        Dim strQuantita As String = "", strArticoli As String = ""
        If Not getQuantitaDaListino(idlistino, strQuantita, strArticoli) Then Exit Sub
        ' The dashes are dropped and the list is split on ";", and empty items are skipped. Each
        ' article is checked against the chosen period, with the current booking's id passed
        ' along.
        For Each idArt As String In strArticoli.Replace("-", "").Split(";"c)
            If idArt <> "" Then
                Dim max As Integer = 0, disponibili As Integer = 0
                If Not isAccessorioDisponibile(quantitaCorrente, CInt(idArt), CDate(dtPren_0.Text), CDate(dtPren_1.Text), max, disponibili, idprenotazione) Then
                    MessageBox.Show("Quantità non disponibile per il periodo scelto: " & disponibili & " su " & max & " già ordinati.", "ARTICOLO NON DISPONIBILE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        Next

        Dim ore As String = msListino(1, nR).Value & ""
        Dim fascia As String = msListino(2, nR).Value & ""
        dalleCorrente = ""
        alleCorrente = ""
        ' Entries by hours or by time band need actual times. frmSceltaOrario gets the hours and
        ' the band without spaces, and an empty start on return abandons the add.
        If ore <> "" Or fascia <> "" Then
            Dim da As String = ore, a As String = fascia.Replace(" ", "")
            frmSceltaOrario.visualizza(da, a)
            If da = "" Then Exit Sub
            dalleCorrente = FormattaInOreMinuti(da)
            alleCorrente = FormattaInOreMinuti(a)
        End If

        Dim prezzo As String
        If chkOmaggio.Checked Then
            prezzo = "OMAGGIO"
        Else
            ' Example: unit price 10,00 for 2-hour blocks, quantity 2, from 09:00 to 14:00. 300
            ' minutes over 120 gives 2.5, rounded up to 3, so 10 × 2 × 3 = 60,00. An entry without
            ' hours counts as one block.
            prezzo = FormattaInEuro(CDbl(msListino(5, nR).Value) * quantitaCorrente * FattoreOre(CInt(Val(ore)), dalleCorrente, alleCorrente))
        End If
        ' Column 8 holds "OMAGGIO" for a free item; AggiornaTotale and AggiornaPrezzi skip prices
        ' that are not numbers. Column 9 is True when the entry's column 6 reads "SI". Column 10
        ' keeps the price-list id for repricing and removal.
        msRiepilogo.Rows.Add(quantitaCorrente, articoloCorrente, ore, fascia, dalleCorrente, alleCorrente, msListino(3, nR).Value & "", settoreCorrente, prezzo, msListino(6, nR).Value & "" = "SI", idlistino)
        btnAggiungi.Visible = False
        chkOmaggio.Checked = False
        AggiornaTotale()
    End Sub

    Private Sub msRiepilogo_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msRiepilogo.CellClick
        If e.RowIndex < 0 Then Exit Sub
        posizionaBtnSuGriglia(msRiepilogo, btnTogli, e.RowIndex, 8)
    End Sub

    Private Sub msRiepilogo_Scroll(sender As Object, e As ScrollEventArgs) Handles msRiepilogo.Scroll
        btnTogli.Visible = False
    End Sub

    Private Sub btnTogli_Click(sender As Object, e As EventArgs) Handles btnTogli.Click
        If msRiepilogo.CurrentRow Is Nothing Then Exit Sub
        ' The row's places in msSelezionePosti go with it, found by the same price-list id in
        ' column 10.
        Dim idlistino As String = msRiepilogo.CurrentRow.Cells(10).Value & ""
        msRiepilogo.Rows.Remove(msRiepilogo.CurrentRow)
        TogliDaGrigliaSelezione(idlistino, msSelezionePosti)
        btnTogli.Visible = False
        AggiornaTotale()
    End Sub

    Private Sub cmdSceltaAzzeraConto_Click(sender As Object, e As EventArgs) Handles cmdSceltaAzzeraConto.Click
        ' Items and places are both cleared. The discount label is left as it is.
        msRiepilogo.Rows.Clear()
        msSelezionePosti.Rows.Clear()
        btnTogli.Visible = False
        setContoListino(FormattaInEuro(0))
    End Sub

    ''' <summary>
    ''' The list total is the sum of the item prices; complimentary items count 0.
    ''' </summary>
    Private Sub AggiornaTotale()
        Dim tot As Double = 0
        For Each r As DataGridViewRow In msRiepilogo.Rows
            If IsNumeric(r.Cells(8).Value) Then tot += CDbl(r.Cells(8).Value)
        Next
        setContoListino(FormattaInEuro(tot))
    End Sub

    ''' <summary>
    ''' Prices each order item again from its price-list entry for the days of the current period.
    ''' </summary>
    Private Sub AggiornaPrezzi()
        ' Every row is priced at the start date of the period, using the season counts in
        ' lblBassa, lblMedia and lblAlta. btnRicercaConferma recomputes those counts just before
        ' calling this.
        Dim dataDa As Date = CDate(dtPren_0.Text)
        For Each r As DataGridViewRow In msRiepilogo.Rows
            If IsNumeric(r.Cells(8).Value) And Not IsNothing(r.Cells(10).Value) Then
                Dim t As DataTable = EseguiQueryParametri("SELECT tblListino.descrizione AS articoli, tblListino.ore, tblListino.idfascia, tblFormule.descrizione, tblListino.giorno, tblListino.prezzo1, tblListino.prezzo2, tblListino.prezzo3, tblListino.bprezzofisso FROM tblFormule RIGHT JOIN tblListino ON tblFormule.id = tblListino.idformula WHERE tblListino.idlistino=@p0", CInt(r.Cells(10).Value))
                If t.Rows.Count > 0 Then
                    Dim unitario As Double = CDbl(getPrezzoArticolo(dataDa, lblBassa, lblMedia, lblAlta, t.Rows(0)))
                    ' Same formula as btnAggiungi_Click: unit price × quantity from column 0 ×
                    ' blocks for the times in columns 4 and 5. A row whose entry is gone from
                    ' tblListino keeps its old price.
                    r.Cells(8).Value = FormattaInEuro(unitario * CInt(r.Cells(0).Value) * FattoreOre(CInt(VuotoNumero(t.Rows(0)("ore").ToString)), r.Cells(4).Value & "", r.Cells(5).Value & ""))
                End If
            End If
        Next
        AggiornaTotale()
    End Sub

    ''' <summary>
    ''' How many blocks of ore hours the time from dalle to alle takes, rounded up and at least 1;
    ''' an end not after the start falls on the next day. Without hours or times it is 1.
    ''' </summary>
    Private Shared Function FattoreOre(ByVal ore As Integer, ByVal dalle As String, ByVal alle As String) As Integer
        If ore <= 0 Or dalle = "" Or alle = "" Then Return 1
        Dim t1 As Date = ConvertiDataOra(dalle)
        Dim t2 As Date = ConvertiDataOra(alle)
        ' Example: 22:00 to 01:00 with ore 1 moves the end to the next day, giving 180 minutes and
        ' 3 blocks. Equal times count as a whole day, 24 blocks.
        If t2 <= t1 Then t2 = t2.AddDays(1)
        ' Rounded up, so 90 minutes in 1-hour blocks make 2.
        Dim blocchi As Integer = CInt(Math.Ceiling(DateDiff(DateInterval.Minute, t1, t2) / (60 * ore)))
        Return Math.Max(blocchi, 1)
    End Function

    Private Sub txtQuantita_Click(sender As Object, e As EventArgs) Handles txtQuantita.Click
        Dim q As String = CambiaQuantita(txtQuantita.Text)
        ' Only a positive value replaces the text, so a zero or empty choice keeps the old
        ' quantity.
        If Val(q) > 0 Then txtQuantita.Text = q
    End Sub

    Private Sub chkOmaggio_CheckedChanged(sender As Object, e As EventArgs) Handles chkOmaggio.CheckedChanged
        chekka(chkOmaggio)
    End Sub

    Private Sub chkMostraDettArticolo_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostraDettArticolo.CheckedChanged
        chekka(chkMostraDettArticolo, imgMostraDettArticolo)
    End Sub

    Private Sub chkRicerca_CheckedChanged(sender As Object, e As EventArgs) Handles chkRicerca.CheckedChanged
        chekka(chkRicerca, imgRicerca)
        MostraNascondiRicerca()
    End Sub

    Private Sub optG_Click(sender As Object, e As EventArgs) Handles _optG_0.Click, _optG_1.Click
        chekka(_optG_0, _imgG_0)
        chekka(_optG_1, _imgG_1)
        AbilitaComboFiltro()
        CaricaListinoArticoloSelezionato()
    End Sub

    Private Sub cmbListino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbListino.SelectedIndexChanged
        ' While loading only idlistinoattivo changes; the list is reloaded only after a change
        ' made by the user.
        If cmbListino.SelectedIndex < 0 Then Exit Sub
        idlistinoattivo = CShort(Val(cmbListino.ItemData(cmbListino.SelectedIndex)))
        If Not bCaricamento Then CaricaListinoArticoloSelezionato()
    End Sub

    Private Sub cmbTipoPrenotazioneRiepilogo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoPrenotazioneRiepilogo.SelectedIndexChanged
        tipoPren = cmbTipoPrenotazioneRiepilogo.SelectedIndex
        Me.Text = strTitoloForm & " - " & UCase(getStringaOperazione(IIf(tipoPren = tipoPrenotazione.PRENOTAZIONE, Operazione.ORDINE_PRENOTAZIONE, Operazione.ORDINE_OFFERTA), True))
    End Sub
#End Region

#Region "SCONTO"
    ''' <summary>
    ''' With bAutomatico the variation shown in lblSconto is applied to the list total again;
    ''' otherwise it is asked for first. lblSconto holds "-10%", "+10%", "-5,00" or "5,00": a "-" is
    ''' a discount, anything else a markup.
    ''' </summary>
    Private Sub ApplicaSconto(ByVal bAutomatico As Boolean)
        Dim sconto As String = lblSconto.Text
        Dim bPerc As Boolean = sconto.Contains("%")
        Dim bSconto As Boolean = sconto.Contains("-")
        If Not bAutomatico Then
            Dim scontato As String = lblPrzScontato.Text
            ' The values read below are those that sconto, bPerc and bSconto hold once the dialog
            ' returns.
            frmSceltaOrario.visualizzaXSconto(getContoListino(), sconto, scontato, bPerc, bSconto)
        End If
        ' Signs, %, € and dots used as thousand separators are removed, and the comma becomes a
        ' point before Val. "-1.234,50" gives 1234.5 and "+10%" gives 10.
        Dim valore As Double = Val(Replace(Replace(Replace(Replace(Replace(sconto, "%", ""), "€", ""), "-", ""), "+", ""), ".", "").Replace(",", "."))
        ' A zero variation clears the discount and shows the euro sign.
        If valore = 0 Then
            AzzeraSconto()
            lblTipoVariazione.Text = "€"
            Exit Sub
        End If
        ' The label is rewritten in one form, a sign followed by either a percentage or an euro
        ' amount, so a later automatic call parses it the same way.
        lblSconto.Text = IIf(bSconto, "-", "+") & IIf(bPerc, valore & "%", FormattaInEuro(valore))
        ' A percentage carries its own sign in lblSconto.
        lblTipoVariazione.Text = IIf(bPerc, "", "€")
        lblPrzScontato.Text = FormattaInEuro(CalcolaPrezzoScontato(CDbl(VuotoNumero(getContoListino())), valore, bPerc, bSconto))
    End Sub

    ''' <summary>
    ''' The list total less (or plus, for a markup) valore, read as a percentage of it when bPerc.
    ''' </summary>
    Private Shared Function CalcolaPrezzoScontato(ByVal totale As Double, ByVal valore As Double, ByVal bPerc As Boolean, ByVal bSconto As Boolean) As Double
        ' Example: a total of 200 with 10 as a percentage discount gives 200 − 20 = 180; 5 as an
        ' amount markup gives 205.
        If bPerc Then valore = totale * valore / 100
        Return IIf(bSconto, totale - valore, totale + valore)
    End Function
#End Region

#Region "GIORNI"
    ''' <summary>
    ''' The booked days: every day of the period, or only those picked in the calendar.
    ''' </summary>
    Private Function GiorniPrenotazione() As ArrayList
        If arrGiorni Is Nothing Then Return GiorniPeriodo(CDate(dtPren_0.Text), CDate(dtPren_1.Text))
        ' Sorted in place, because calendar clicks can add days in any order. The list itself is
        ' returned, not a copy.
        arrGiorni.Sort()
        Return arrGiorni
    End Function

    Private Shared Function GiorniPeriodo(ByVal dal As Date, ByVal al As Date) As ArrayList
        Dim giorni As New ArrayList
        Dim d As Date = dal.Date
        ' Both ends are included, so the 1st to the 3rd gives three dates; an end before the start
        ' gives an empty list. Times of day are dropped.
        Do While d <= al.Date
            giorni.Add(d)
            d = d.AddDays(1)
        Loop
        Return giorni
    End Function

    ''' <summary>
    ''' Draws the calendar of the period and colours the booked days; bAzzera goes back to every
    ''' day of the period.
    ''' </summary>
    Private Sub InizializzaCalendarioGiorni(ByVal bAzzera As Boolean)
        Dim dal As Date = CDate(dtPren_0.Text)
        Dim al As Date = CDate(dtPren_1.Text)
        If bAzzera Then
            arrGiorni = Nothing
            radioTuttiGiorni.Checked = True
        End If
        DisegnaGrigliaCalendario(dgvCalendario, dal, al, 80, 25, 25)
        ' Without an explicit list the whole period is coloured; otherwise only the picked days
        ' are.
        If arrGiorni Is Nothing Then
            Dim tutti As ArrayList = Nothing
            ColoraPeriodoCalendario(dgvCalendario, dal, al, tutti)
        Else
            setGiorniSelezionatiInGriglia(dal, arrGiorni, dgvCalendario)
        End If
        AggiornaConteggioDescrizione()
    End Sub

    Private Sub AggiornaConteggioDescrizione()
        ' nGiorni is kept equal to the count on screen.
        nGiorni = GiorniPrenotazione().Count
        lblGiorniSelezionati.Text = nGiorni
        lblDescrGiorniSelezionati.Text = "Giorni selezionati: " & nGiorni
    End Sub

    Private Sub btnRicercaAvanzataGiorni_Click(sender As Object, e As EventArgs) Handles btnRicercaAvanzataGiorni.Click
        ' Copied so that Annulla can restore the list as it was before this session. Nothing stays
        ' Nothing.
        arrGiorniBkup = If(arrGiorni Is Nothing, Nothing, CType(arrGiorni.Clone(), ArrayList))
        InizializzaCalendarioGiorni(False)
        panSelezioneGiorni.Visible = True
        panSelezioneGiorni.BringToFront()
    End Sub

    Private Sub dgvCalendario_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCalendario.CellClick
        ' The header row and column 0 are not days.
        If e.RowIndex < 0 Or e.ColumnIndex < 1 Then Exit Sub
        ' The first click in every-day mode turns the period into an explicit list. Single days
        ' can then be taken away or added.
        If arrGiorni Is Nothing Then arrGiorni = GiorniPeriodo(CDate(dtPren_0.Text), CDate(dtPren_1.Text))
        ColoraCellaSelezionata(dgvCalendario, CDate(dtPren_0.Text), e.ColumnIndex, e.RowIndex)
        radioGiorniSelezionati.Checked = True
        AggiornaConteggioDescrizione()
    End Sub

    Private Sub radioGiorni_CheckedChanged(sender As Object, e As EventArgs) Handles radioTuttiGiorni.CheckedChanged, radioGiorniSelezionati.CheckedChanged
        chekka(radioTuttiGiorni, imgTuttiGiorni)
        chekka(radioGiorniSelezionati, imgGiorniSelezionati)
    End Sub

    Private Sub radioTuttiGiorni_Click(sender As Object, e As EventArgs) Handles radioTuttiGiorni.Click
        InizializzaCalendarioGiorni(True)
    End Sub

    Private Sub btnRicercaConferma_Click(sender As Object, e As EventArgs) Handles btnRicercaConferma.Click
        ' Nothing, meaning every day, passes; an explicit list left empty does not.
        If Not arrGiorni Is Nothing AndAlso arrGiorni.Count = 0 Then
            MessageBox.Show("Selezionare almeno un giorno!", "NESSUN GIORNO SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        panSelezioneGiorni.Visible = False
        ' Seasons, prices, the day count and the price list follow in this order, because
        ' AggiornaPrezzi reads the season labels.
        calcolaPeriodoPrenotazione(CDate(dtPren_0.Text), CDate(dtPren_1.Text), lblBassa, lblMedia, lblAlta, lblTotGiorni, arrGiorni)
        AggiornaPrezzi()
        AggiornaConteggioDescrizione()
        CaricaListinoArticoloSelezionato()
    End Sub

    Private Sub btnRicercaAnnulla_Click(sender As Object, e As EventArgs) Handles btnRicercaAnnulla.Click
        ' The copy made when the panel opened comes back, and the radio buttons follow it.
        arrGiorni = arrGiorniBkup
        If arrGiorni Is Nothing Then radioTuttiGiorni.Checked = True Else radioGiorniSelezionati.Checked = True
        panSelezioneGiorni.Visible = False
        AggiornaConteggioDescrizione()
    End Sub

    Private Sub chkLimitaIngressi_CheckedChanged(sender As Object, e As EventArgs) Handles chkLimitaIngressi.CheckedChanged
        chekka(chkLimitaIngressi, imgLimitaIngressi)
        grpLimitaIngressi.Enabled = chkLimitaIngressi.Checked
    End Sub

    Private Sub chkAzzeraConteggioIngressi_CheckedChanged(sender As Object, e As EventArgs) Handles chkAzzeraConteggioIngressi.CheckedChanged
        chekka(chkAzzeraConteggioIngressi, imgAzzeraConteggioIngressi)
        cmbPeriodoAzzeramentoIngressi.Enabled = chkAzzeraConteggioIngressi.Checked
    End Sub

    Private Sub txtNIngressiConsentiti_Click(sender As Object, e As EventArgs) Handles txtNIngressiConsentiti.Click
        txtNIngressiConsentiti.Text = CambiaQuantita(txtNIngressiConsentiti.Text)
        ' A new booking starts with every entry still to use.
        If idprenotazione = 0 Then txtNIngressiRimanenti.Text = txtNIngressiConsentiti.Text
    End Sub

    Private Sub txtNIngressiRimanenti_Click(sender As Object, e As EventArgs) Handles txtNIngressiRimanenti.Click
        txtNIngressiRimanenti.Text = CambiaQuantita(txtNIngressiRimanenti.Text)
    End Sub
#End Region

#Region "POSTI E OCCUPANTI"
    ''' <summary>
    ''' Rebuilds the places grid from the order items, with the places already saved for a stored
    ''' booking.
    ''' </summary>
    Private Sub AggiornaSelezioni()
        For Each r As DataGridViewRow In msRiepilogo.Rows
            ' Each row gets a new occupants list before it is added, so rows never share one.
            singolaRiga.idOccupanti = New List(Of Int32)
            ' The last argument is True for a complimentary row, whose price is not a number.
            AggiungiAGrigliaSelezione(CShort(r.Cells(0).Value), r.Cells(1).Value & "", r.Cells(10).Value & "", r.Cells(4).Value & "", r.Cells(5).Value & "",
                                      r.Cells(7).Value & "", msSelezionePosti, idprenotazione, "", "", Not IsNumeric(r.Cells(8).Value))
        Next
        ' The trailing blank row left by the last call is dropped.
        With msSelezionePosti
            If .RowCount > 0 AndAlso .Item(0, .RowCount - 1).Value & "" = "" Then .Rows.RemoveAt(.RowCount - 1)
        End With
    End Sub

    ''' <summary>
    ''' Returns the article of the first row of a numbered article still without a place ("" when
    ''' every place is chosen), with its row, article id and price-list id.
    ''' </summary>
    Private Function TrovaArticoloQuantitaZero(ByRef nRiga As Integer, ByRef idArticolo As String, ByRef idListino As String) As String
        With msSelezionePosti
            For i As Integer = 0 To .RowCount - 1
                ' A place of "0" marks a row still without a place; the map sets it when a place
                ' is taken back.
                If .Item(nColPosto, i).Value & "" = "0" Then
                    nRiga = i
                    idArticolo = .Item(6, i).Value & ""
                    idListino = .Item(0, i).Value & ""
                    Return .Item(2, i).Value & ""
                End If
            Next
        End With
        Return ""
    End Function

    Private Sub msSelezionePosti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msSelezionePosti.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ClickSelezionePosti(e.RowIndex, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' A click on the occupants column opens the occupants of the row; elsewhere a numbered
    ''' article opens the map to choose its place.
    ''' </summary>
    Private Sub ClickSelezionePosti(ByVal nR As Integer, ByVal nC As Integer)
        If nR < 0 Or nR >= msSelezionePosti.RowCount Then Exit Sub
        ' rigaCorrente keeps the row index as text. CaricaMappaPosti and the map handlers read it
        ' back.
        rigaCorrente = nR
        msSelezionePosti.ClearSelection()
        msSelezionePosti.Rows(nR).Selected = True
        If nC = nColOccupanti Then
            msSelezionePosti.CurrentCell = msSelezionePosti(nColOccupanti, nR)
            ' The booking's customer is offered as an occupant only when one is chosen, and only
            ' if not already listed.
            If VuotoNumero(strIDCliente) <> "0" AndAlso Not isPresenteClienteOccupante(gridOccupanti, strIDCliente) Then
                AggiungiRigaClienteOccupante(gridOccupanti, strIDCliente, ObjCercaCliente1.lblNome.Text)
            End If
            CaricaOccupantiArticolo(gridOccupantiArticolo, nR, True)
            panElencoOccupantiArticolo.Visible = True
            panElencoOccupantiArticolo.BringToFront()
        Else
            msSelezionePosti.CurrentCell = msSelezionePosti(2, nR)
            CaricaMappaPosti()
        End If
    End Sub

    Private Sub btnRicercaConfermaOccupanti_Click(sender As Object, e As EventArgs) Handles btnRicercaConfermaOccupanti.Click
        ConfermaOccupantiArticolo()
        panElencoOccupantiArticolo.Visible = False
    End Sub

    Private Sub btnRicercaAnnullaOccupanti_Click(sender As Object, e As EventArgs) Handles btnRicercaAnnullaOccupanti.Click
        panElencoOccupantiArticolo.Visible = False
    End Sub

    ''' <summary>
    ''' Draws the map with the places of the article of the current row: free, taken by another
    ''' booking or row, or chosen for this row.
    ''' </summary>
    Private Sub CaricaMappaPosti()
        If rigaCorrente = "" Then Exit Sub
        Dim nR As Integer = CInt(rigaCorrente)
        Dim idArt As String = msSelezionePosti(6, nR).Value & ""
        ' Only articles placed by number use the map; for the others it is hidden.
        If idArt = "" OrElse Not bSelezionePerNumero(CInt(idArt), "") Then
            panSelezioneMappa.Visible = False
            Exit Sub
        End If
        Dim t As DataTable = EseguiQueryParametri("SELECT riga, colonna, tipo, visualizzato FROM tblSituazioneAccessori WHERE nTab=@p0", nTabSelezionato)
        If t.Rows.Count = 0 Then
            MessageBox.Show("La mappa non è stata disegnata.", "MAPPA NON DISPONIBILE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The size comes from the highest row and column plus one: cells up to row 4 and column 9
        ' give a 5 by 10 grid.
        nRigheMappa = 0
        nColonneMappa = 0
        For Each r As DataRow In t.Rows
            nRigheMappa = Math.Max(nRigheMappa, CInt(r("riga")) + 1)
            nColonneMappa = Math.Max(nColonneMappa, CInt(r("colonna")) + 1)
        Next
        DisegnaGrigliaMappaAccessori(msMappaArticoli, nColonneMappa, True)

        ' The places other bookings hold for this article over the period, using the values in
        ' columns 3 and 4 of the row.
        postiOccupatiCorrenti = getPostiOccupatiArticolo(idArt, idprenotazione, CInt(idArt), CDate(dtPren_0.Text), CDate(dtPren_1.Text), msSelezionePosti(3, nR).Value & "", msSelezionePosti(4, nR).Value & "")
        Dim colori As New Dictionary(Of Integer, Color)
        For Each r As DataRow In t.Rows
            Dim tipo As Integer = CInt(r("tipo"))
            With msMappaArticoli(CInt(r("colonna")), CInt(r("riga")))
                .Value = getLetteraInizialeArticolo(tipo, r("visualizzato").ToString)
                ' Only this article's cells get a Tag, their displayed place. Cells without a Tag
                ' cannot be clicked and are skipped by RicoloraMappaPosti; they take their type's
                ' colour, looked up once per type.
                If tipo.ToString = idArt Then
                    .Tag = r("visualizzato").ToString
                Else
                    .Tag = Nothing
                    If Not colori.ContainsKey(tipo) Then colori(tipo) = getColore(tipo, True)
                    .Style.BackColor = colori(tipo)
                End If
            End With
        Next
        RicoloraMappaPosti()
        rtbArticoloSel.Text = msSelezionePosti(2, nR).Value & vbLf & msSelezionePosti(1, nR).Value & vbLf & "Posto: " & msSelezionePosti(nColPosto, nR).Value
        panSelezioneMappa.Visible = True
        panSelezioneMappa.BringToFront()
    End Sub

    Private Sub RicoloraMappaPosti()
        Dim nR As Integer = CInt(rigaCorrente)
        ' Recomputed on each call, so places just chosen in other rows show as taken.
        Dim occupati As String = PostiOccupati(nR)
        For Each riga As DataGridViewRow In msMappaArticoli.Rows
            For Each c As DataGridViewCell In riga.Cells
                If Not c.Tag Is Nothing Then
                    Select Case StatoPosto(c.Tag.ToString, msSelezionePosti(nColPosto, nR).Value & "", occupati)
                        Case 0 : c.Style.BackColor = lblLegendaLibero.BackColor
                        Case 1 : c.Style.BackColor = lblLegendaOccupato.BackColor
                        Case Else : c.Style.BackColor = lblLegendaSelezionato.BackColor
                    End Select
                End If
            Next
        Next
        msMappaArticoli.ClearSelection()
    End Sub

    ''' <summary>
    ''' The places other bookings hold, with those chosen in the other rows of the same article.
    ''' </summary>
    Private Function PostiOccupati(ByVal nR As Integer) As String
        Dim occupati As String = postiOccupatiCorrenti
        Dim idArt As String = msSelezionePosti(6, nR).Value & ""
        For i As Integer = 0 To msSelezionePosti.RowCount - 1
            ' Example: two other rows of the same article with places 12 and 0 add "-12;-0;".
            If i <> nR AndAlso msSelezionePosti(6, i).Value & "" = idArt Then occupati &= "-" & msSelezionePosti(nColPosto, i).Value & ";"
        Next
        Return occupati
    End Function

    ''' <summary>
    ''' 0 when place posto is free, 1 when others hold it (occupati is a "-posto;" list), 2 when it
    ''' is postoScelto, the place of the row.
    ''' </summary>
    Private Shared Function StatoPosto(ByVal posto As String, ByVal postoScelto As String, ByVal occupati As String) As Short
        ' The row's own place is tested first, so it shows as chosen even when it is also listed
        ' as taken. The delimiters keep place 1 from matching inside "-12;".
        If posto = postoScelto Then Return 2
        If occupati.Contains("-" & posto & ";") Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Gives the clicked place to the current row, or takes it back when the row already holds it.
    ''' </summary>
    Private Sub msMappaArticoli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msMappaArticoli.CellClick
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Or rigaCorrente = "" Then Exit Sub
        Dim cella As DataGridViewCell = msMappaArticoli(e.ColumnIndex, e.RowIndex)
        If cella.Tag Is Nothing Then Exit Sub
        Dim nR As Integer = CInt(rigaCorrente)
        With msSelezionePosti(nColPosto, nR)
            ' A place held by others is refused. The row's own place is taken back, and any other
            ' place is given to the row.
            Select Case StatoPosto(cella.Tag.ToString, .Value & "", PostiOccupati(nR))
                Case 1
                    MessageBox.Show("Il posto " & cella.Tag.ToString & " è già occupato.", "POSTO OCCUPATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Case 2
                    ' Seat 0 in the occupied colour marks a row still without a place.
                    .Value = 0
                    .Style.BackColor = COLORE_OCCUPATO
                Case Else
                    .Value = cella.Tag.ToString
                    .Style.BackColor = COLORE_LIBERO
            End Select
            rtbArticoloSel.Text = msSelezionePosti(2, nR).Value & vbLf & msSelezionePosti(1, nR).Value & vbLf & "Posto: " & .Value
        End With
        RicoloraMappaPosti()
    End Sub

    Private Sub btnTornaSelezionePosti_Click(sender As Object, e As EventArgs) Handles btnTornaSelezionePosti.Click
        panSelezioneMappa.Visible = False
    End Sub

    Private Sub btnRicaricaMappa_Click(sender As Object, e As EventArgs) Handles btnRicaricaMappa.Click
        CaricaMappaPosti()
    End Sub

    Private Sub btnAdattaMappa_Click(sender As Object, e As EventArgs) Handles btnAdattaMappa.Click
        DisegnaGrigliaMappaAccessori(msMappaArticoli, nColonneMappa, False)
    End Sub

    Private Sub cmdSceltaZoom_Click(sender As Object, e As EventArgs) Handles _cmdSceltaZoom_0.Click, _cmdSceltaZoom_1.Click
        RidimensionaPictureMappa(sender Is _cmdSceltaZoom_0, msMappaArticoli)
    End Sub
#End Region

    Private Sub frmPrenotazione_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing from the window border asks, as the close button does before it sets the flag.
        If bPuoUscire <> 1 AndAlso e.CloseReason = CloseReason.UserClosing Then
            If MessageBox.Show("Tutte le eventuali modifiche non salvate andranno perdute." & vbNewLine & "Confermare l'uscita?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        bPuoUscire = -1
    End Sub

#Region "DATABASE"
    Private Shared Function Vero(ByVal v As Object) As Boolean
        ' A null field reads False, so a missing flag counts as not set.
        Return Not IsDBNull(v) AndAlso CBool(v)
    End Function
#End Region

End Class
