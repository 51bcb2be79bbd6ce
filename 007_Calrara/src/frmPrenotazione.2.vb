' Manages the booking form's workflow: the search-panel buttons (new, print, deposit, delete,
' exit), the filter checkboxes and combos that reload the price list of the selected article, a
' two-phase navigation that ends in saving, and the persistence of the booking header, discount,
' articles and seats. Most database writes go through the shared recordset `rs`, opened by
' `apriConnessione` and released by `chiudiConnessione`. Shared form state (`idprenotazione`,
' `strIDCliente`, `idlistinoattivo`, `contoListino`, `fase`, `nTabSelezionato`) links the
' handlers. The article and seat save routines read `idprenotazione`, so it must already hold the
' booking id when they run.
Imports fgen

Partial Friend Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label

    Private Sub cmdRicercaNuovaPrenotazione_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSceltaNuovaPrenotazione.Click
        If MessageBox.Show("Tutte le modifiche effettuate andranno perdute." & vbNewLine & "Confermare l'azzeramento per una nuova operazione?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Only a Yes answer resets the form, by calling `visualizza` with an empty key, no
            ' record and True; No keeps every pending edit.
            visualizza("", Nothing, True)
        End If
    End Sub
    Private Sub cmdRicercaStampa_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRicercaStampa.Click
        stampaRicevuta()
    End Sub
    Private Sub stampaRicevuta()
        ' The receipt title combines the first cell of `vtStrMovimenti` with the current date as
        ' formatted by `getFormatoData`.
        Dim strObj As String = "RICEVUTA '" & vtStrMovimenti(0, 0) & "' DEL " & getFormatoData(CStr(Now), Nothing)

        ' The grid goes through a local variable and is written back afterwards, so a reference
        ' replaced by `creaTabellaTemporaneaPerStampa` ends up in `msRiepilogo`.
        Dim dg As DataGridView = msRiepilogo
        creaTabellaTemporaneaPerStampa(dg)
        msRiepilogo = dg

        ' The temporary print table is created just before this report call and removed right
        ' after it.
        stampaReportRicevuta(strObj, idprenotazione, 0)

        cancellaTabellaTemporaneaPerStampa()
    End Sub
    Private Sub cmdRicercaAcconto_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRicercaAcconto.Click
        ' Deposits apply only to a booking that already has an id; the booking data is then
        ' reloaded so the new amounts show on the form.
        If Not idprenotazione = 0 Then
            getAccontiCliente(idprenotazione, strIDCliente, tipoMovimenti.PRENOTAZIONE, nTabSelezionato)
            caricaDatiPrenotazione()
        End If
    End Sub
    Private Sub cmdRicercaElimina_Click(sender As Object, e As EventArgs) Handles cmdRicercaElimina.Click
        ' The current id is passed as is, with no confirmation and no zero check in this handler.
        EliminaPrenotazioniRiferimenti(idprenotazione)
    End Sub
    Private Sub cmdRicercaEsci_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRicercaEsci.Click
        If MessageBox.Show("Tutte le eventuali modifiche non salvate andranno perdute." & vbNewLine & "Confermare l'uscita?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The flag is set before `Close`, so it already holds 1 while the form closes.
            bPuoUscire = 1
            Me.Close()
        End If
    End Sub

    Private Sub CaricaListinoArticoloSelezionato()
        ' If no article is selected, neither the period nor the price list is recalculated.
        If String.IsNullOrEmpty(idArticoloCorrente) Then Exit Sub

        ' A new booking (id 0) computes its period from the `arrGiorni` day array, while a saved
        ' booking passes its id instead; both use `CDate`, which throws when a date box does not
        ' hold a valid date.
        If idprenotazione = 0 Then
            calcolaPeriodoPrenotazione(CDate(dtPren_0.Text), CDate(dtPren_1.Text), lblBassa, lblMedia, lblAlta, lblTotGiorni, arrGiorni)
        Else
            calcolaPeriodoPrenotazione(CDate(dtPren_0.Text), CDate(dtPren_1.Text), lblBassa, lblMedia, lblAlta, lblTotGiorni, idprenotazione)
        End If

        Dim dg As DataGridView = msListino
        ' The price list is rebuilt from the date range, the active filters, the active list and
        ' the season-band labels filled just above; the local-variable write-back works as in
        ' `stampaRicevuta`.
        CaricaListinoArticolo(dg, CDate(dtPren_0.Text), CDate(dtPren_1.Text), getStringaFiltri, idlistinoattivo, idArticoloCorrente, lblBassa, lblMedia, lblAlta, True, 40)
        msListino = dg

        btnAggiungi.Visible = False
    End Sub
    Private Sub chkRegole_CheckedChanged(sender As Object, e As EventArgs) Handles _chkRegole_0.CheckedChanged, _chkRegole_1.CheckedChanged, _chkRegole_2.CheckedChanged, _chkRegole_3.CheckedChanged
        ' All four rule checkboxes have their images refreshed, whichever one raised the event.
        chekka(_chkRegole_0, _imgRegole_0)
        chekka(_chkRegole_1, _imgRegole_1)
        chekka(_chkRegole_2, _imgRegole_2)
        chekka(_chkRegole_3, _imgRegole_3)
        ' Only rule 2 drives the option pair. Checking it while both options are off selects
        ' `_optG_0`; unchecking it clears both. For example, ticking `_chkRegole_2` from a blank
        ' state turns on `_optG_0`, so `cmbGiorno` becomes enabled below.
        If sender.Equals(_chkRegole_2) Then
            If _chkRegole_2.Checked = True Then
                If _optG_0.Checked = False And _optG_1.Checked = False Then
                    _optG_0.Checked = True
                End If
            Else
                _optG_0.Checked = False
                _optG_1.Checked = False
            End If

            chekka(_optG_0, _imgG_0)
            chekka(_optG_1, _imgG_1)
        End If
        ' Combos are enabled before the reload, so the filter string reflects the new state.
        AbilitaComboFiltro()

        CaricaListinoArticoloSelezionato()
    End Sub
    Private Sub AbilitaComboFiltro()
        cmbOre.Enabled = _chkRegole_0.Checked
        cmbFasciaOraria.Enabled = _chkRegole_1.Checked
        ' The day and formula combos follow the two options rather than `_chkRegole_2` itself.
        cmbGiorno.Enabled = _optG_0.Checked
        cmbFormule.Enabled = _optG_1.Checked
        cmbSettore.Enabled = _chkRegole_3.Checked
    End Sub
    ''' <summary>
    ''' No `Handles` clause is present, so this runs only if it is wired elsewhere.
    ''' </summary>
    Private Sub cmbNome_Click(eventSender As Object, eventArgs As EventArgs)
        cercaCliente()
    End Sub
    Private Sub cercaCliente()
        ObjCercaCliente1.RicercaCliente()

        ' The client id is read from the name label's `Tag` after the search; the active price
        ' list is then derived from that id.
        strIDCliente = ObjCercaCliente1.lblNome.Tag

        idlistinoattivo = impostaListinoAttivo(strIDCliente)
    End Sub
    Private Sub ComboFiltri_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGiorno.SelectedIndexChanged, cmbFormule.SelectedIndexChanged, cmbSettore.SelectedIndexChanged, cmbFasciaOraria.SelectedIndexChanged, cmbOre.SelectedIndexChanged
        ' A change in any filter combo reloads the price list at once.
        CaricaListinoArticoloSelezionato()
    End Sub

    Private Sub inizializzaCheck()
        ' Each checkbox or option button is paired with its image and the common selection icon.
        InizializzaOptChkImg(_chkRegole_0, _imgRegole_0, getIconaSelezione)
        InizializzaOptChkImg(_chkRegole_1, _imgRegole_1, getIconaSelezione)
        InizializzaOptChkImg(_chkRegole_2, _imgRegole_2, getIconaSelezione)
        InizializzaOptChkImg(_chkRegole_3, _imgRegole_3, getIconaSelezione)

        InizializzaOptChkImg(_optG_0, _imgG_0, getIconaSelezione)
        InizializzaOptChkImg(_optG_1, _imgG_1, getIconaSelezione)

        InizializzaOptChkImg(chkLimitaIngressi, imgLimitaIngressi, getIconaSelezione)
        InizializzaOptChkImg(chkAzzeraConteggioIngressi, imgAzzeraConteggioIngressi, getIconaSelezione)

        InizializzaOptChkImg(radioTuttiGiorni, imgTuttiGiorni, getIconaSelezione)
        InizializzaOptChkImg(radioGiorniSelezionati, imgGiorniSelezionati, getIconaSelezione)

        InizializzaOptChkImg(chkMostraDettArticolo, imgMostraDettArticolo, getIconaSelezione)

        InizializzaOptChkImg(chkRicerca, imgRicerca, getIconaSelezione)
    End Sub
    Private Sub MostraNascondiRicerca()
        panRicerca.Visible = chkRicerca.Checked
    End Sub

    Private Sub cmdRicercaApplicaSconto_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRicercaApplicaSconto.Click
        ' The button applies the discount with False, while `setContoListino` calls it with True.
        ApplicaSconto(False)
    End Sub
#Region "CONTO"
    Private Function getContoListino() As String
        Return contoListino
    End Function
    ''' <summary>
    ''' Setting the total also updates its label and reapplies the discount, so the discounted price
    ''' stays consistent with the new total.
    ''' </summary>
    Private Sub setContoListino(conto As String)
        contoListino = conto
        lblConto.Text = contoListino
        ApplicaSconto(True)
    End Sub
    Private Sub AzzeraSconto()
        ' After a reset, the discounted price equals the undiscounted list total.
        lblSconto.Text = FormattaInEuro(0)
        lblPrzScontato.Text = getContoListino()
    End Sub
#End Region

    ''' <summary>
    ''' Phase 0 leads to seat selection (phase 1); moving forward from phase 1 validates and saves.
    ''' The function returns True only after a confirmed save; every other path returns the default
    ''' False.
    ''' </summary>
    Private Function SpostamentoFasi(bAvanti As Boolean, Optional bRunTime As Boolean = False) As Boolean
        If bAvanti = False Then
            ' Going back restores the forward button's caption, which phase 1 had set to "Salva".
            _cmdRicercaSpostamento_1.Text = "Avanti"
        End If
        Select Case fase
            Case 0
                DisegnaGrigliaSelezionePosti(msSelezionePosti, 0)
                AggiornaSelezioni()

                ' Phase moves from 0 to 1. When `bRunTime` is True it is incremented again, ending
                ' at 2, a value no `Case` handles.
                fase += 1
                rigaCorrente = ""

                If bRunTime = False Then
                    If msSelezionePosti.RowCount > 0 Then
                        Dim nCol As Integer = 0
                        ' The helper returns a note for the first article that still has no seat
                        ' and reports its column through `nCol`. If one is found, that column is
                        ' clicked on row 0; otherwise the selection is cleared.
                        Dim sNote As String = TrovaArticoloQuantitaZero(nCol, "", "")

                        If Not sNote = "" Then
                            ClickSelezionePosti(nCol, 0)
                        Else
                            msSelezionePosti.ClearSelection()
                        End If
                    End If
                Else
                    fase += 1
                End If
                _cmdRicercaSpostamento_0.Enabled = True
                _cmdRicercaSpostamento_1.Text = "Salva"

                panFase3.Visible = False
                panFase4.Visible = True
            Case 1
                If bAvanti = True Then
                    ' `isTuttoOk` shows its own messages. On failure the phase stays at 1 and the
                    ' function returns False.
                    If isTuttoOk() Then
                        If MessageBox.Show("Confermare il salvataggio dell'ordine?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            salva()

                            panButtonDettagli.Enabled = True
                            panFase3.BringToFront()
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' Going back disables the back button, shows panel 3 again and returns the
                    ' phase to 0.
                    _cmdRicercaSpostamento_0.Enabled = False
                    panFase3.Visible = True
                    panFase4.Visible = False
                    fase -= 1
                End If
        End Select
    End Function
    Private Sub cmdSceltaSpostamento_Click(eventSender As Object, eventArgs As EventArgs) Handles _cmdRicercaSpostamento_0.Click, _cmdRicercaSpostamento_1.Click
        If eventSender.Equals(_cmdRicercaSpostamento_0) Then
            SpostamentoFasi(False)
        Else
            SpostamentoFasi(True)
        End If
    End Sub

    Private Function isTuttoOk() As Boolean
        ' The checks run in order and stop at the first failure: at least one summary row whose
        ' first cell is not empty (only row 0 is checked), every article has a seat, and a client
        ' is chosen.
        If msRiepilogo.RowCount > 0 Then
            If String.IsNullOrEmpty(msRiepilogo(0, 0).Value) Then
                MessageBox.Show("Aggiungere almeno un articolo all'ordine!", "NESSUN ARTICOLO SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            MessageBox.Show("Aggiungere almeno un articolo all'ordine!", "NESSUN ARTICOLO SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim art As String = TrovaArticoloQuantitaZero(0, "", "")
        If Not String.IsNullOrEmpty(art) Then
            MessageBox.Show("Per l'articolo '" & art & "' non è stato selezionato il posto." & vbNewLine & "Selezionarlo dalla lista, scegliere il posto e riprovare.", "POSTO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            ' An id of "0" counts as no client, the same as an empty one.
            If strIDCliente = "" Or strIDCliente = "0" Then
                MessageBox.Show("Selezionare un cliente!", "NESSUN CLIENTE SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        Return True
    End Function

#Region "DATI SCONTO"
    Private Sub AggiungiASconti(ByRef idpren As Integer)
        ' Works as an upsert: an existing discount row for the booking is updated, otherwise a new
        ' one is added.
        apriConnessione("Select * from tblSconti where idpren=" & idpren, False)

        If rs.EOF = True Then
            rs.AddNew()
        End If
        rs.Fields("idpren").Value = idpren

        ' The percentage flag is based only on whether the label text contains "%".
        If lblSconto.Text.Contains("%") = True Then
            rs.Fields("bPerc").Value = True
        Else
            rs.Fields("bPerc").Value = False
        End If

        ' A "-" sign stores the text as a discount and clears the surcharge; any other text is
        ' stored as a surcharge. For example, "-10%" gives `bPerc` True, `sconto` "-10%" and
        ' `ricarico` "".
        If lblSconto.Text.Contains("-") Then
            rs.Fields("sconto").Value = lblSconto.Text
            rs.Fields("ricarico").Value = ""
        Else
            rs.Fields("sconto").Value = ""
            rs.Fields("ricarico").Value = lblSconto.Text
        End If

        rs.Fields("pagato").Value = FormattaInEuro(lblPrzScontato.Text)
        rs.Update()

        chiudiConnessione(False)
    End Sub
#End Region

#Region "SALVA PRENOTAZIONE"
    Private Sub eliminaRiferimentiPrimaDiSalvataggio(bArticoli As Boolean, bPosti As Boolean, bDate As Boolean)
        ' Deleting the child rows first prevents duplicates when the matching save routine
        ' re-inserts them.
        If bArticoli = True Then eseguiQuery("Delete from tblPrenotazioniArticoli where idpren=" & idprenotazione)
        If bPosti = True Then eseguiQuery("Delete from tblPrenotazioniPosti where idpren=" & idprenotazione)
        If bDate = True Then eseguiQuery("Delete from tblPrenotazioniDate where idpren=" & idprenotazione)
    End Sub
    Private Sub salvaDatiPrenotazione(bArticoli As Boolean, bPosti As Boolean, bDate As Boolean)
        If bArticoli = True Then salvaPrenotazioneArticoli()
        If bPosti = True Then
            ' Saving seats also triggers the occupant save.
            salvaPrenotazionePosti()
            salvaPrenotazioneOccupanti()
        End If
        If bDate = True Then salvaPrenotazioneDate()
    End Sub
    Private Function salvaPrenotazione(bNuova As Boolean) As Integer
        ' A new booking appends a row to the whole table; an existing one is selected by id and
        ' `nTab` together.
        If bNuova = True Then
            apriConnessione("Select * from tblPrenotazioni", False)
            rs.AddNew()
        Else
            apriConnessione("Select * from tblPrenotazioni where idpren = " & idprenotazione & " and nTab=" & nTabSelezionato, False)
        End If


        rs.Fields("cod_cli").Value = VuotoNumero(strIDCliente)
        rs.Fields("note").Value = Vuoto(txtNote.Text)

        ' The period combo sets exactly one of the three flags: index 0 is daily, 1, 2 and 5 are
        ' period, and 3 and 4 are seasonal. Any other index, such as -1, leaves the flags
        ' unchanged.
        Select Case cmbPeriodo.SelectedIndex
            Case 0
                rs.Fields("giornaliero").Value = True
                rs.Fields("periodo").Value = False
                rs.Fields("stagionale").Value = False
            Case 1, 2, 5
                rs.Fields("giornaliero").Value = False
                rs.Fields("periodo").Value = True
                rs.Fields("stagionale").Value = False
            Case 3, 4
                rs.Fields("giornaliero").Value = False
                rs.Fields("periodo").Value = False
                rs.Fields("stagionale").Value = True
        End Select

        rs.Fields("dal").Value = getFormatoData(dtPren_0.Text, Nothing)
        rs.Fields("al").Value = getFormatoData(dtPren_1.Text, Nothing)

        ' The booking date is stamped only at creation, so later edits keep the original value.
        If bNuova = True Then
            rs.Fields("dataprenotazione").Value = getFormatoData(Date.Now, Nothing)
        End If

        rs.Fields("totale").Value = getContoListino()
        rs.Fields("saldato").Value = bSaldataCorrente
        rs.Fields("terminata").Value = False
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Fields("idrif").Value = idlistinoattivo
        ' `bConfermata` stores the combo index directly.
        rs.Fields("bConfermata").Value = cmbTipoPrenotazioneRiepilogo.SelectedIndex

        rs.Update()

        Dim idpren As Integer = 0
        If bNuova = True Then
            ' The new row's id is read by moving to the last record after `Update`. For an update,
            ' 0 is returned.
            rs.MoveLast()
            idpren = rs.Fields("idpren").Value
        End If

        chiudiConnessione(False)

        Return idpren
    End Function
    Private Sub salvaPrenotazioneArticoli()
        ' Placeholders 2, 4, 5 and 6 are quoted in the SQL, so the description has its apostrophes
        ' doubled. Time values set to `DBNull.Value` are formatted by `String.Format` as empty
        ' strings and end up as ''.
        Dim str As String = "INSERT INTO tblPrenotazioniArticoli (idpren,idlistino,descrizione,nquant,prezzo,dalle,alle,bomaggio) " & _
                " VALUES ({0},{1},'{2}',{3},'{4}','{5}','{6}',{7})"

        With msRiepilogo
            For x As Int16 = 0 To .RowCount - 1
                Dim importo As String
                Dim bOmaggio As Boolean
                ' A non-numeric price cell marks the row as a gift, with a price of 0. For
                ' example, a text value in column 8 gives `importo` = `FormattaInEuro(0)` and
                ' `bomaggio` True, which is formatted as "True".
                If IsNumeric(.Rows(x).Cells(8).Value) = True Then
                    importo = FormattaInEuro(.Rows(x).Cells(8).Value)
                    bOmaggio = False
                Else
                    importo = FormattaInEuro(0)
                    bOmaggio = True
                End If
                Dim dalle, alle As Object
                ' Times are written only when column 4 is not blank; otherwise both are left
                ' empty.
                If Not Trim(.Rows(x).Cells(4).Value.ToString) = "" Then
                    dalle = FormattaInOreMinuti(.Rows(x).Cells(4).Value, Nothing)
                    alle = FormattaInOreMinuti(.Rows(x).Cells(5).Value, Nothing)
                Else
                    dalle = DBNull.Value
                    alle = DBNull.Value
                End If

                ' The columns used are 10 (price-list id), 1 (description) and 0 (quantity).
                EseguiQueryDataset(String.Format(str, idprenotazione, .Rows(x).Cells(10).Value, Convert.ToString(.Rows(x).Cells(1).Value).Replace("'", "''"), _
                                          .Rows(x).Cells(0).Value, importo, _
                                          dalle, alle, bOmaggio), False, strConn)
            Next
        End With
    End Sub
    Private Sub salvaPrenotazionePosti()
        apriConnessione("Select * from tblPrenotazioniPosti", False)

        With msSelezionePosti
            For x As Integer = 0 To .RowCount - 1
                ' One seat row is inserted for every row of the seat-selection grid.
                rs.AddNew()
                rs.Fields("idpren").Value = idprenotazione
                rs.Fields("idlistino").Value = .Item(0, x).Value
                rs.Fields("idarticolo").Value = .Item(6, x).Value
                rs.Fields("posto").Value = Vuoto(.Item(7, x).Value)

                ' An empty occupant tag falls back to the client id wrapped as "-id;". Client 42,
                ' for example, gives "-42;". The referent field uses the same rule.
                If Vuoto(.Item(8, x).Tag) = "" Then
                    rs.Fields("idoccupanti").Value = "-" & VuotoNumero(strIDCliente) & ";"
                Else
                    rs.Fields("idoccupanti").Value = Vuoto(.Item(8, x).Tag)
                End If
                If Vuoto(.Item(9, x).Tag) = "" Then
                    rs.Fields("idreferente").Value = "-" & VuotoNumero(strIDCliente) & ";"
                Else
                    rs.Fields("idreferente").Value = Vuoto(.Item(9, x).Tag)
                End If
                ' The gift flag comes from the grid row's `Tag`, not from the price cell used for
                ' articles.
                rs.Fields("bOmaggio").Value = .Rows(x).Tag
                rs.Update()
            Next
        End With

        chiudiConnessione(False)
    End Sub
    Private Sub salvaPrenotazioneOccupanti()
    End Sub

#End Region

End Class
