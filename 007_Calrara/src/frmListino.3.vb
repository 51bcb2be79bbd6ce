Partial Friend Class frmListino

    ''' <summary>
    ''' idlistino of the price row being edited; 0 while a new row is being written.
    ''' </summary>
    Private idVoceListino As Integer = 0
    ''' <summary>
    ''' This flag is true only while vaiAFase changes the tab. tabListino_Selecting cancels every
    ''' tab change made while it is false.
    ''' </summary>
    Private bCambioFase As Boolean = False

    ''' <summary>
    ''' Opens the price lists of the current tab (Listino → Listino prezzi).
    ''' </summary>
    Public Sub visualizza()
        ' If the form is already open it is only raised above the others.
        Me.Show()
        Me.BringToFront()
    End Sub

    Private Sub frmListino_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' While bCaricamento is true, the CheckedChanged and SelectedIndexChanged handlers fired
        ' by the setup below do not call caricaVociArticoli before the grids and combos are
        ' filled. It is reset at the end of Load.
        bCaricamento = True
        ' Each toolbar button takes its image from the icon named by its Tag.
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        For Each btn As ToolStripItem In ToolStrip1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        ' The rule check boxes and their images are found by name, "_chkRegole_i" with
        ' "_imgRegole_i", for i from 0 to nRegole.
        For i As Short = 0 To nRegole
            InizializzaOptChkImg(fraRegole.Controls("_chkRegole_" & i), fraRegole.Controls("_imgRegole_" & i), getIconaSelezione())
        Next
        InizializzaOptChkImg(_optG_0, _imgG_0, getIconaSelezione())
        InizializzaOptChkImg(_optG_1, _imgG_1, getIconaSelezione())
        InizializzaOptChkImg(chkLstAttivo, imgLstAttivo, getIconaSelezione())
        InizializzaOptChkImg(chkSelMultipla, imgSelMultipla, getIconaSelezione())
        InizializzaOptChkImg(chkRicerca, imgRicerca, getIconaSelezione())
        InizializzaOptChkImg(chkMostraDettArticolo, imgMostraDettArticolo, getIconaSelezione())
        ' This is set during load, so caricaVociArticoli does not run yet, but from then on each
        ' article click shows its price rows.
        chkMostraDettArticolo.Checked = True

        cmbOre.Items.Clear() : _cmbFiltro_0.Items.Clear()
        ' Hours 1 to 24 go into both the rule combo and the filter combo as plain number text,
        ' which Val and IndexOf later read back.
        For i As Integer = 1 To 24
            cmbOre.Items.Add(i.ToString) : _cmbFiltro_0.Items.Add(i.ToString)
        Next
        cmbGiorno.Items.Clear() : _cmbFiltro_2.Items.Clear()
        ' The days start on Monday, so index 0 is Monday. The stored giorno is index+1: Wednesday
        ' has index 2 and is saved as 3. getStringaFiltri and caricaVoce use the same offset.
        For i As Integer = 1 To 7
            cmbGiorno.Items.Add(UCase(WeekdayName(i, False, FirstDayOfWeek.Monday)))
            _cmbFiltro_2.Items.Add(UCase(WeekdayName(i, False, FirstDayOfWeek.Monday)))
        Next
        ' The combos for time bands, formulas and sectors are filled before any price row can be
        ' loaded into them.
        caricaFasce() : caricaFormule() : caricaSettori()

        ' The form opens on step 0 with the list of price lists and the name panel hidden.
        mostraPanListino(False)
        CaricaGrigliaListini(gridListaListini)
        treeCat.CaricaTreeCategorieArticoli(chkSelMultipla.Checked)
        DisegnaGrigliaListino(dgvListino, False)
        vaiAFase(0)
        bCaricamento = False
    End Sub

#Region "FASI"
    ''' <summary>
    ''' Shows step n (0 list, 1 articles, 2 rules, 3 summary) and its navigation buttons.
    ''' </summary>
    Friend Sub vaiAFase(ByVal n As Integer)
        ' The tab is changed only between these two assignments, which is the window
        ' tabListino_Selecting allows.
        bCambioFase = True
        tabListino.SelectedIndex = n
        bCambioFase = False
        lblOperazioni.Text = tabListino.TabPages(n).Text
        ' "Back" is hidden on step 0. "Next" is hidden on step 1, where the new/modify toolbar
        ' leads to step 2 instead. On step 3 "Next" reads "Salva".
        _cmdSceltaSpostamento_0.Visible = n > 0
        _cmdSceltaSpostamento_1.Visible = n <> 1
        _cmdSceltaSpostamento_1.Text = IIf(n = 3, "Salva", "Avanti")
        ' For example, list "L1" with articles "A + B" gives "L1 - A + B". With no articles it
        ' gives only "L1".
        lblSelezioni.Text = strListinoSelezionato & IIf(txtArticoliSelezionati.Text = "", "", " - " & txtArticoliSelezionati.Text)
    End Sub

    Private Sub tabListino_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles tabListino.Selecting
        ' The steps are only reached through the buttons, which check each one.
        If Not bCambioFase Then e.Cancel = True
    End Sub

    Private Sub cmdSceltaSpostamento_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSceltaSpostamento_0.Click, _cmdSceltaSpostamento_1.Click
        Dim n As Integer = tabListino.SelectedIndex
        If eventSender Is _cmdSceltaSpostamento_0 Then
            ' "Back" is hidden on step 0, so n-1 is never below 0 here.
            vaiAFase(n - 1)
            Return
        End If
        ' Step 1 has no case because its "Next" button is hidden.
        Select Case n
            Case 0
                ' A list must be chosen in gridListaListini first. Its id is set by
                ' gridListaListini_CellClick.
                If idListinoSelezionato = 0 Then
                    MessageBox.Show("Selezionare un listino!", "LISTINO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
                vaiAFase(1)
                caricaVociArticoli()
            Case 2
                ' In a single-line If, both statements after Then run only when controlliRegole
                ' returns True, so an incomplete rule keeps the user on step 2.
                If controlliRegole() Then caricaRiepilogo() : vaiAFase(3)
            Case 3
                ' After a save the form returns to step 1 with the rows reloaded, so the new row
                ' appears.
                If salvaVoce() Then
                    vaiAFase(1)
                    caricaVociArticoli()
                End If
        End Select
    End Sub

    Private Sub cmdRicercaEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaEsci.Click
        Me.Close()
    End Sub
#End Region

#Region "1. LISTINI"
    Private Sub mostraPanListino(ByVal b As Boolean)
        ' While the name panel is open, the grid shrinks and is disabled, so the selected list
        ' cannot change under the edit.
        Panel1.Visible = b
        gridListaListini.Height = IIf(b, GRID_LISTINI_MIN, GRID_LISTINI_MAX)
        gridListaListini.Enabled = Not b
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button6.Click, ToolStripButton1.Click, ToolStripButton2.Click, ToolStripButton3.Click, ToolStripButton4.Click
        Dim strTag As String = CStr(DirectCast(eventSender, ToolStripItem).Tag)
        ' Only "aggiorna" and "nuovo" work without a selected list. Every other button needs
        ' idListinoSelezionato other than 0.
        If strTag <> "aggiorna" And strTag <> "nuovo" And idListinoSelezionato = 0 Then
            MessageBox.Show("Selezionare un listino!", "LISTINO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Select Case strTag
            Case "aggiorna"
                caricaListini()
            Case "nuovo"
                ' bNew tells salvaListino whether to insert a new list or rename the selected one.
                bNew = True
                txtNomeListino.Text = ""
                chkLstAttivo.Checked = False
                mostraPanListino(True)
                txtNomeListino.Focus()
            Case "modifica"
                bNew = False
                txtNomeListino.Text = strListinoSelezionato
                ' Reads the active flag of the selected list so the panel opens with it.
                chkLstAttivo.Checked = CBool(EseguiQueryParametri("SELECT bAttivo FROM tblListaListini WHERE id=@p0 AND nTab=@p1", idListinoSelezionato, nTabSelezionato).Rows(0)(0))
                mostraPanListino(True)
            Case "copia"
                ' The copy is made in frmListinoNuovo, and the lists are reloaded only when it
                ' returns True.
                If New frmListinoNuovo().visualizza(frmListinoNuovo.tipoApertureForm.COPIA_LISTINO, idListinoSelezionato) Then caricaListini()
            Case "elimina"
                If MessageBox.Show("Eliminare il listino '" & strListinoSelezionato & "' e tutte le sue voci?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    eliminaListino(idListinoSelezionato)
                    ' caricaListini also clears the selection, so the deleted id stays chosen
                    ' nowhere.
                    caricaListini()
                End If
            Case "stampa", "esporta"
                ' An empty article filter loads every row of the list for printing or export.
                ' caricaVociArticoli afterwards restores the view of the selected articles.
                CaricaListinoArticolo(dgvListino, "", idListinoSelezionato, "", True, True)
                If strTag = "stampa" Then
                    StampaGriglia(dgvListino, "LISTINO " & strListinoSelezionato)
                Else
                    EsportaExcel(dgvListino, "LISTINO " & strListinoSelezionato)
                End If
                caricaVociArticoli()
        End Select
    End Sub

    Friend Sub caricaListini()
        ' The selection and its label are cleared after each reload, so the list-dependent buttons
        ' need a new click.
        mostraPanListino(False)
        CaricaGrigliaListini(gridListaListini)
        strListinoSelezionato = "" : idListinoSelezionato = 0
        lblSelezioni.Text = ""
    End Sub

    Private Sub gridListaListini_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridListaListini.CellClick
        If e.RowIndex < 0 Then Return
        ' Column 0 holds the list id and column 1 its name.
        idListinoSelezionato = CInt(gridListaListini.Item(0, e.RowIndex).Value)
        strListinoSelezionato = CStr(gridListaListini.Item(1, e.RowIndex).Value)
        lblSelezioni.Text = strListinoSelezionato
    End Sub

    Private Sub btnRicercaSalvaListino_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaSalvaListino.Click
        ' The panel closes and the grid reloads only when the save succeeds.
        If salvaListino(txtNomeListino.Text, chkLstAttivo.Checked) Then caricaListini()
    End Sub

    Private Sub btnRicercaAnnullaListino_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaAnnullaListino.Click
        mostraPanListino(False)
    End Sub

    Private Sub chkLstAttivo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLstAttivo.CheckedChanged
        chekka(chkLstAttivo, imgLstAttivo)
    End Sub

    ''' <summary>
    ''' Creates (bNew) or renames the selected list. The name is unique within the tab, and only
    ''' one list of the tab is in use.
    ''' </summary>
    Friend Function salvaListino(ByVal nome As String, ByVal bAttivo As Boolean) As Boolean
        ' A name made only of spaces counts as blank.
        If Trim(nome) = "" Then
            MessageBox.Show("Inserire il nome del listino!", "NOME LISTINO NON INSERITO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Dim t As DataTable = EseguiQueryParametri("SELECT id FROM tblListaListini WHERE descrizione=@p0 AND nTab=@p1", nome, nTabSelezionato)
        ' A name already in the tab is refused unless it belongs to the list being renamed. Saving
        ' list 4 under its own name finds id 4 and is allowed.
        If t.Rows.Count > 0 AndAlso (bNew OrElse CInt(t.Rows(0)(0)) <> idListinoSelezionato) Then
            MessageBox.Show("Esiste già un listino con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' When this list is marked active, every list of the tab is first set inactive. The UPDATE
        ' below then sets this one active.
        If bAttivo Then EseguiQueryParametri("UPDATE tblListaListini SET bAttivo=false WHERE nTab=@p0", nTabSelezionato)
        If bNew Then
            ' The new id is the tab's highest id plus one, or 1 when the tab has no lists (DBNull
            ' becomes 0). A maximum of 7 gives 8.
            Dim maxId As Object = EseguiQueryParametri("SELECT max(id) FROM tblListaListini WHERE nTab=@p0", nTabSelezionato).Rows(0)(0)
            idListinoSelezionato = IIf(IsDBNull(maxId), 0, maxId) + 1
            ' The new row gets only its id, date and tab here. The UPDATE below writes the name
            ' and the flag for new and renamed lists alike.
            EseguiQueryParametri("INSERT INTO tblListaListini (id, dataCreazione, nTab) VALUES (@p0, @p1, @p2)", idListinoSelezionato, Now.Date, nTabSelezionato)
        End If
        EseguiQueryParametri("UPDATE tblListaListini SET descrizione=@p0, bAttivo=@p1 WHERE id=@p2 AND nTab=@p3", nome, bAttivo, idListinoSelezionato, nTabSelezionato)
        Return True
    End Function

    ''' <summary>
    ''' Deletes a list with all of its price rows.
    ''' </summary>
    Friend Sub eliminaListino(ByVal id As Integer)
        ' The price rows of the list are deleted before the list itself.
        EseguiQueryParametri("DELETE FROM tblListino WHERE idrif=@p0 AND nTab=@p1", id, nTabSelezionato)
        EseguiQueryParametri("DELETE FROM tblListaListini WHERE id=@p0 AND nTab=@p1", id, nTabSelezionato)
    End Sub
#End Region

#Region "2. ARTICOLI E VOCI"
    Private Sub treeCat_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles treeCat.NodeMouseClick
        ' The tree marks a clicked article with Tag "x" on MouseDown; this collects the marks.
        tmpIdArticolo = "" : txtArticoliSelezionati.Text = ""
        For Each cat As TreeNode In treeCat.Nodes
            For Each art As TreeNode In cat.Nodes
                If CStr(art.Tag) = "x" Then
                    tmpIdArticolo &= "-" & art.Name & ";"
                    txtArticoliSelezionati.Text &= IIf(txtArticoliSelezionati.Text = "", "", " + ") & art.Text
                End If
            Next
        Next
        ' With chkMostraDettArticolo unticked, the selection changes but the grid keeps its old
        ' rows.
        If chkMostraDettArticolo.Checked Then caricaVociArticoli()
    End Sub

    ''' <summary>
    ''' Shows the price rows of the selected list that hold any of the selected articles, with the
    ''' filters of the search panel.
    ''' </summary>
    Friend Sub caricaVociArticoli()
        ' The selected row is cleared because the grid is rebuilt below.
        idVoceListino = 0 : txtVoceListinoSelezionata.Text = ""
        DisegnaGrigliaListino(dgvListino, False)
        ' With no articles selected the grid keeps only its columns, with no rows.
        If tmpIdArticolo <> "" Then CaricaListinoArticolo(dgvListino, getStringaFiltri(), idListinoSelezionato, tmpIdArticolo, False, True)
    End Sub

    Private Function getStringaFiltri() As String
        Dim s As String = ""
        ' With the search panel off, no filter is added, whatever the combos hold.
        If Not chkRicerca.Checked Then Return s
        ' Each filter adds an AND clause built from a number taken with CInt or from an index.
        ' Hour "5" gives " AND tblListino.ore=5".
        If chkFiltro0.Checked And _cmbFiltro_0.SelectedIndex >= 0 Then s &= " AND tblListino.ore=" & CInt(Val(_cmbFiltro_0.Text))
        If chkFiltro1.Checked And _cmbFiltro_1.SelectedIndex >= 0 Then s &= " AND tblListino.idfascia=" & CInt(Val(_cmbFiltro_1.ItemData(_cmbFiltro_1.SelectedIndex)))
        If chkFiltro2.Checked Then
            ' The day filter and the formula filter exclude each other through optG0/optG1. The
            ' day uses index+1, the same as the stored giorno.
            If optG0.Checked And _cmbFiltro_2.SelectedIndex >= 0 Then s &= " AND tblListino.giorno=" & (_cmbFiltro_2.SelectedIndex + 1)
            If optG1.Checked And _cmbFiltro_3.SelectedIndex >= 0 Then s &= " AND tblListino.idformula=" & CInt(Val(_cmbFiltro_3.ItemData(_cmbFiltro_3.SelectedIndex)))
        End If
        If chkFiltro3.Checked And _cmbFiltro_4.SelectedIndex >= 0 Then s &= " AND tblListino.idsettore=" & CInt(Val(_cmbFiltro_4.ItemData(_cmbFiltro_4.SelectedIndex)))
        Return s
    End Function

    Private Sub filtri_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles chkFiltro0.CheckedChanged, chkFiltro1.CheckedChanged, chkFiltro2.CheckedChanged, chkFiltro3.CheckedChanged,
        _cmbFiltro_0.SelectedIndexChanged, _cmbFiltro_1.SelectedIndexChanged, _cmbFiltro_2.SelectedIndexChanged, _cmbFiltro_3.SelectedIndexChanged, _cmbFiltro_4.SelectedIndexChanged, optG0.CheckedChanged, optG1.CheckedChanged
        chekka(chkFiltro0, imgFiltro0) : chekka(chkFiltro1, imgFiltro1) : chekka(chkFiltro2, imgFiltro2) : chekka(chkFiltro3, imgFiltro3)
        chekka(optG0, imgG0) : chekka(optG1, imgG1)
        ' The day combo and the formula combo are both enabled by chkFiltro2, and only the one
        ' chosen by the option button is visible.
        _cmbFiltro_2.Visible = optG0.Checked : _cmbFiltro_3.Visible = optG1.Checked
        _cmbFiltro_0.Enabled = chkFiltro0.Checked : _cmbFiltro_1.Enabled = chkFiltro1.Checked : _cmbFiltro_2.Enabled = chkFiltro2.Checked : _cmbFiltro_3.Enabled = chkFiltro2.Checked : _cmbFiltro_4.Enabled = chkFiltro3.Checked
        ' Each filter change reloads the rows at once, except during Load.
        If Not bCaricamento Then caricaVociArticoli()
    End Sub

    Private Sub chkRicerca_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRicerca.CheckedChanged
        chekka(chkRicerca, imgRicerca)
        panRicerca.Visible = chkRicerca.Checked
        If Not bCaricamento Then caricaVociArticoli()
    End Sub

    Private Sub chkMostraDettArticolo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMostraDettArticolo.CheckedChanged
        chekka(chkMostraDettArticolo, imgMostraDettArticolo)
        ' Unticking does not clear the grid. Only ticking reloads it.
        If chkMostraDettArticolo.Checked And Not bCaricamento Then caricaVociArticoli()
    End Sub

    Private Sub chkSelMultipla_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSelMultipla.CheckedChanged
        chekka(chkSelMultipla, imgSelMultipla)
        If bCaricamento Then Return
        ' The tree is rebuilt for single or multiple selection. The previous picks are cleared
        ' because their marks are gone with the old nodes.
        treeCat.CaricaTreeCategorieArticoli(chkSelMultipla.Checked)
        tmpIdArticolo = "" : txtArticoliSelezionati.Text = ""
        caricaVociArticoli()
    End Sub

    Private Sub btnRicercaArchivioArticoli_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaArchivioArticoli.Click
        ' The archive opens modally. After it closes, the tree is rebuilt to show added or changed
        ' articles, and the selection restarts empty.
        frmArticoliPrenotazione.ShowDialog()
        treeCat.CaricaTreeCategorieArticoli(chkSelMultipla.Checked)
        tmpIdArticolo = "" : txtArticoliSelezionati.Text = ""
        caricaVociArticoli()
    End Sub

    Private Sub dgvListino_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvListino.CellClick
        ' The row id is read from column 8, so a grid with fewer columns is ignored.
        If e.RowIndex < 0 Or dgvListino.ColumnCount < 9 Then Return
        ' An empty cell gives Val("")=0, which means no row is selected.
        idVoceListino = CInt(Val(dgvListino.Item(8, e.RowIndex).Value & ""))
        txtVoceListinoSelezionata.Text = IIf(idVoceListino = 0, "", dgvListino.Item(0, e.RowIndex).Value & "")
    End Sub

    Private Sub ToolStrip1_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles toolNuovo.Click, toolModifica.Click, toolElimina.Click
        Select Case CStr(DirectCast(sender, ToolStripItem).Tag)
            Case "nuovo"
                ' A new row needs at least one selected article, since nuovaVoce copies them into
                ' the row.
                If tmpIdArticolo = "" Then
                    MessageBox.Show("Selezionare almeno un articolo!", "ARTICOLO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
                nuovaVoce()
                vaiAFase(2)
            Case "modifica"
                ' Modify and delete need a row clicked in dgvListino.
                If idVoceListino = 0 Then Return
                caricaVoce(idVoceListino)
                vaiAFase(2)
            Case "elimina"
                If idVoceListino = 0 Then Return
                If MessageBox.Show("Eliminare la voce di listino '" & txtVoceListinoSelezionata.Text & "'?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    ' The row is deleted by its idlistino alone.
                    EseguiQueryParametri("DELETE FROM tblListino WHERE idlistino=@p0", idVoceListino)
                    caricaVociArticoli()
                End If
        End Select
    End Sub

    Private Sub btnRicercaStampaListinoArticolo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaStampaListinoArticolo.Click, btnRicercaEsportaListinoArticolo.Click
        ' Printing and export need the full grid of at least 9 columns.
        If dgvListino.ColumnCount < 9 Then Return
        If sender Is btnRicercaStampaListinoArticolo Then
            StampaGriglia(dgvListino, "LISTINO " & strListinoSelezionato, txtArticoliSelezionati.Text)
        Else
            EsportaExcel(dgvListino, "LISTINO " & strListinoSelezionato)
        End If
    End Sub
#End Region

#Region "3. REGOLE"
    Private Sub caricaFasce()
        ' The same query fills the rule combo and the filter combo, so both list the same time
        ' bands.
        VisualizzaInCombo(cmbFasciaOraria, "SELECT id, " & getStrFormatoFascia() & ", descrizione FROM tblFasceOrarie ORDER BY dalle", "descrizione", "Fascia")
        VisualizzaInCombo(_cmbFiltro_1, "SELECT id, " & getStrFormatoFascia() & ", descrizione FROM tblFasceOrarie ORDER BY dalle", "descrizione", "Fascia")
    End Sub

    Private Sub caricaFormule()
        VisualizzaInCombo(cmbFormule, "SELECT id, descrizione FROM tblFormule ORDER BY descrizione", "descrizione")
        VisualizzaInCombo(_cmbFiltro_3, "SELECT id, descrizione FROM tblFormule ORDER BY descrizione", "descrizione")
    End Sub

    Private Sub caricaSettori()
        CaricaComboDaQuery(cmbSettore, "SELECT idsettore, descrizione FROM tblSettori WHERE nTab=@p0 ORDER BY descrizione", nTabSelezionato)
        CaricaComboDaQuery(_cmbFiltro_4, "SELECT idsettore, descrizione FROM tblSettori WHERE nTab=@p0 ORDER BY descrizione", nTabSelezionato)
    End Sub

    ''' <summary>
    ''' Returns 0 when nothing is chosen, the same 0 that salvaVoce writes for a rule that is off.
    ''' </summary>
    Private Function idCombo(ByVal cmb As fgen.clsMyCombo) As Integer
        If cmb.SelectedIndex < 0 Then Return 0
        Return CInt(Val(cmb.ItemData(cmb.SelectedIndex)))
    End Function

    Private Sub chkRegole_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _chkRegole_0.CheckedChanged, _chkRegole_1.CheckedChanged, _chkRegole_2.CheckedChanged, _chkRegole_3.CheckedChanged, _chkRegole_4.CheckedChanged,
        _optG_0.CheckedChanged, _optG_1.CheckedChanged
        ' Each rule shows its panel only while it is ticked. Within the day rule, Panel4 (day) and
        ' Panel7 (formula) follow the option buttons.
        For i As Short = 0 To nRegole
            chekka(fraRegole.Controls("_chkRegole_" & i), fraRegole.Controls("_imgRegole_" & i))
        Next
        chekka(_optG_0, _imgG_0) : chekka(_optG_1, _imgG_1)
        Panel8.Visible = _chkRegole_0.Checked
        Panel2.Visible = _chkRegole_1.Checked
        fraGiorni.Visible = _chkRegole_2.Checked
        Panel4.Visible = _optG_0.Checked
        Panel7.Visible = _optG_1.Checked
        Panel3.Visible = _chkRegole_3.Checked
    End Sub

    Private Sub cmdRicercaNuovoModifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdRicercaNuovo_1.Click, _cmdRicercaNuovo_2.Click, _cmdRicercaNuovo_3.Click,
        _cmdRicercaModifica_1.Click, _cmdRicercaModifica_2.Click, _cmdRicercaModifica_3.Click
        ' The mode and the target come from the button's name. "_cmdRicercaModifica_2" means
        ' modify with n=2, which selects cmbFormule (array index n-1).
        Dim bModifica As Boolean = CStr(sender.Name).StartsWith("_cmdRicercaModifica")
        Dim n As Integer = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        Dim cmb As fgen.clsMyCombo = {cmbFasciaOraria, cmbFormule, cmbSettore}(n - 1)
        ' Modify with nothing chosen in the combo does nothing. New always passes id 0.
        Dim id As Integer = IIf(bModifica, idCombo(cmb), 0)
        If bModifica And id = 0 Then Return
        ' For n 1 and 2, n is passed to frmListinoNuovo as its opening type, together with the id.
        If n < 3 Then Call New frmListinoNuovo().visualizza(n, id) ' a new form each time: Mono keeps the last page of a reused one in view
        ' Sectors are kept in their own form, which creates, edits and deletes them.
        If n = 3 Then frmSettori.idScelto = id : frmSettori.ShowDialog()
        ' Calls the refresh handler with the button of the same number, found by name, so the
        ' combo is reloaded after the edit.
        cmdSceltaAggiorna_Click(Controls.Find("_cmdSceltaAggiorna_" & n, True)(0), e)
        cmb.SelectedIndex = cmb.getIndexFromItemData(CStr(id)) ' the edited item stays chosen
    End Sub

    Private Sub cmdSceltaAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdSceltaAggiorna_1.Click, _cmdSceltaAggiorna_2.Click, _cmdSceltaAggiorna_3.Click
        ' The last character of the button's name picks the combo to reload.
        Select Case Microsoft.VisualBasic.Right(sender.Name, 1)
            Case "1" : caricaFasce()
            Case "2" : caricaFormule()
            Case "3" : caricaSettori()
        End Select
    End Sub

    Private Sub cmbPrezzo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _cmbPrezzo_0.KeyPress, _cmbPrezzo_1.KeyPress, _cmbPrezzo_2.KeyPress, txtPrezzoUnico.KeyPress
        ' ControllaInserimentoEuro sets a refused key to 0, which is then dropped.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ControllaInserimentoEuro(KeyAscii, sender)
        ' The key, changed to 0 when refused, is written back before the check below.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub cmbPrezzo_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles _cmbPrezzo_0.Leave, _cmbPrezzo_1.Leave, _cmbPrezzo_2.Leave, txtPrezzoUnico.Leave
        ' Checks the price typed in the field when the user leaves it.
        ControllaEuroInserito(sender)
    End Sub

    Private Sub cmdRicercaPrezzoUnico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRicercaPrezzoUnico.Click
        ' The single price is copied into the three seasonal prices only when it is a valid
        ' amount.
        If Not ControllaEuroInserito(txtPrezzoUnico) Then Return
        _cmbPrezzo_0.Text = txtPrezzoUnico.Text
        _cmbPrezzo_1.Text = txtPrezzoUnico.Text
        _cmbPrezzo_2.Text = txtPrezzoUnico.Text
    End Sub

    Private Sub nuovaVoce()
        ' Resets the rules for a new row. The day option is the default, and the prices are
        ' cleared.
        idVoceListino = 0
        For i As Short = 0 To nRegole
            CType(fraRegole.Controls("_chkRegole_" & i), CheckBox).Checked = False
        Next
        _optG_0.Checked = True
        cmbOre.SelectedIndex = -1 : cmbGiorno.SelectedIndex = -1
        cmbFasciaOraria.SelectedIndex = -1 : cmbFormule.SelectedIndex = -1 : cmbSettore.SelectedIndex = -1
        _cmbPrezzo_0.Text = "" : _cmbPrezzo_1.Text = "" : _cmbPrezzo_2.Text = "" : txtPrezzoUnico.Text = ""
        ' The description and the article ids are copied from the current selection, so later
        ' clicks in the tree do not change this row. The quantities are empty, so each article
        ' starts at 1.
        txtArticolo.Text = txtArticoliSelezionati.Text
        tmpStringaId = tmpIdArticolo
        caricaQuantita(tmpIdArticolo, "")
    End Sub

    Private Sub caricaVoce(ByVal id As Integer)
        ' Loads the stored flags and values into the rule controls.
        Dim r As DataRow = EseguiQueryParametri("SELECT * FROM tblListino WHERE idlistino=@p0", id).Rows(0)
        idVoceListino = id
        _chkRegole_0.Checked = r("bore")
        _chkRegole_1.Checked = r("bfascia")
        ' The day rule is ticked when either the day flag or the formula flag is set. The option
        ' button below chooses which of the two.
        _chkRegole_2.Checked = r("bgiorno") Or r("bformula")
        _chkRegole_3.Checked = r("bsettore")
        _chkRegole_4.Checked = r("bprezzofisso")
        _optG_1.Checked = r("bformula") : _optG_0.Checked = Not _optG_1.Checked
        ' Hour 0 (rule off) is not in the 1-24 list, so IndexOf gives -1 and nothing is selected.
        cmbOre.SelectedIndex = cmbOre.Items.IndexOf(CStr(r("ore")))
        ' giorno 3 gives index 2 (Wednesday). giorno 0 gives -1, which leaves nothing selected.
        cmbGiorno.SelectedIndex = CInt(r("giorno")) - 1
        cmbFasciaOraria.SelectedIndex = cmbFasciaOraria.getIndexFromItemData(CStr(r("idfascia")))
        cmbFormule.SelectedIndex = cmbFormule.getIndexFromItemData(CStr(r("idformula")))
        cmbSettore.SelectedIndex = cmbSettore.getIndexFromItemData(CStr(r("idsettore")))
        _cmbPrezzo_0.Text = FormattaInEuro(r("prezzo1"))
        _cmbPrezzo_1.Text = FormattaInEuro(r("prezzo2"))
        _cmbPrezzo_2.Text = FormattaInEuro(r("prezzo3"))
        txtArticolo.Text = r("descrizione") & ""
        tmpStringaId = r("idarticolo") & ""
        ' The stored quantities, such as "-2;-1;", line up by position with the ids in
        ' tmpStringaId.
        Dim q As String = r("quantita") & ""
        caricaQuantita(tmpStringaId, q)
    End Sub

    ''' <summary>
    ''' Checks that each chosen rule has its value and that the low-season price is set.
    ''' </summary>
    Friend Function controlliRegole() As Boolean
        Dim msg As String = ""
        ' Each failing check overwrites msg, so only the last failure is shown. A missing
        ' low-season price takes priority over the rules.
        If _chkRegole_0.Checked And cmbOre.SelectedIndex < 0 Then msg = "Selezionare il numero di ore!"
        If _chkRegole_1.Checked And cmbFasciaOraria.SelectedIndex < 0 Then msg = "Selezionare la fascia oraria!"
        If _chkRegole_2.Checked And _optG_0.Checked And cmbGiorno.SelectedIndex < 0 Then msg = "Selezionare il giorno della settimana!"
        If _chkRegole_2.Checked And _optG_1.Checked And cmbFormule.SelectedIndex < 0 Then msg = "Selezionare i giorni predefiniti!"
        If _chkRegole_3.Checked And cmbSettore.SelectedIndex < 0 Then msg = "Selezionare il settore / zona!"
        If Trim(_cmbPrezzo_0.Text) = "" Or Not IsNumeric(_cmbPrezzo_0.Text) Then msg = "Inserire il prezzo di bassa stagione!"
        If msg <> "" Then
            MessageBox.Show(msg, "DATI NON COMPLETI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function
#End Region

#Region "4. RIEPILOGO E SALVATAGGIO"
    ''' <summary>
    ''' One row per article of the entry ("-3;-7;") with its quantity ("-2;-1;", 1 when missing).
    ''' </summary>
    Private Sub caricaQuantita(ByVal strId As String, ByVal strQuantita As String)
        ' "-3;-7;" splits into "-3", "-7" and a trailing "", which is skipped.
        Dim ids() As String = Split(strId, ";")
        Dim qs() As String = Split(strQuantita, ";")
        With gridQuantitaArticolo
            .Rows.Clear()
            .ColumnCount = 3
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Articolo" : .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(2).HeaderText = "Quantità"
            For i As Integer = 0 To UBound(ids)
                If ids(i) <> "" Then
                    ' Mid drops the leading "-" of each item.
                    Dim id As Integer = CInt(Val(Mid(ids(i), 2)))
                    ' The quantity at the same position is used, or "1" when it is missing or
                    ' empty. Ids "-3;-7;" with quantities "-2;" give 3 with 2 and 7 with 1.
                    Dim q As String = If(i <= UBound(qs) AndAlso qs(i) <> "", Mid(qs(i), 2), "1")
                    ' An article no longer in tblArticoliPrenotazione gets an empty name but keeps
                    ' its row.
                    Dim t As DataTable = EseguiQueryParametri("SELECT descrizione FROM tblArticoliPrenotazione WHERE idaccessorio=@p0", id)
                    .Rows.Add(id, If(t.Rows.Count > 0, t.Rows(0)(0), ""), q)
                End If
            Next
        End With
    End Sub

    Private Sub gridQuantitaArticolo_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridQuantitaArticolo.CellDoubleClick
        If e.RowIndex < 0 Then Return
        With gridQuantitaArticolo.Rows(e.RowIndex)
            ' A double click opens the quantity chooser on the current value and writes back what
            ' it returns.
            .Cells(2).Value = frmSceltaOrario.visualizzaXQuantita(.Cells(2).Value)
        End With
    End Sub

    Private Sub caricaRiepilogo()
        lblListinoRiepilogo.Text = strListinoSelezionato
        With gridRiepilogo
            .Rows.Clear()
            .ColumnCount = 2
            .Columns(0).HeaderText = "Regola" : .Columns(1).HeaderText = "Valore"
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Only the ticked rules get a summary row. The prices always get one.
            If _chkRegole_0.Checked Then .Rows.Add("Ore", cmbOre.Text)
            If _chkRegole_1.Checked Then .Rows.Add("Fascia oraria", cmbFasciaOraria.Text)
            If _chkRegole_2.Checked Then .Rows.Add("Giorno", IIf(_optG_0.Checked, cmbGiorno.Text, cmbFormule.Text))
            If _chkRegole_3.Checked Then .Rows.Add("Settore / zona", cmbSettore.Text)
            .Rows.Add("Prezzi B/M/A", FormattaInEuro(_cmbPrezzo_0.Text) & " / " & FormattaInEuro(_cmbPrezzo_1.Text) & " / " & FormattaInEuro(_cmbPrezzo_2.Text))
            If _chkRegole_4.Checked Then .Rows.Add("Prezzo fisso", "SI")
        End With
    End Sub

    Private Sub btnRicercaDescrizione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaPersonalizzaDescrizione.Click, btnRicercaConfermaDescrizione.Click, btnRicercaAnnullaDescrizione.Click
        If sender Is btnRicercaPersonalizzaDescrizione Then
            ' Tag keeps the text from before the change, so Annulla can restore it. Conferma keeps
            ' the edited text.
            txtArticolo.Tag = txtArticolo.Text
        ElseIf sender Is btnRicercaAnnullaDescrizione Then
            txtArticolo.Text = txtArticolo.Tag & ""
        End If
        ' Customizing makes the description editable and shows the confirm/cancel panel. Both
        ' confirm and cancel end the edit.
        Dim b As Boolean = sender Is btnRicercaPersonalizzaDescrizione
        txtArticolo.ReadOnly = Not b
        panDescrizionePersonalizzata.Visible = b
        btnRicercaPersonalizzaDescrizione.Visible = Not b
    End Sub

    ''' <summary>
    ''' Writes the entry. A rule that is off is stored as 0, the value the booking's search reads
    ''' as "any": ore, idfascia, idformula, giorno and idsettore. Prices are Italian euro text.
    ''' </summary>
    Friend Function salvaVoce() As Boolean
        ' The quantities are rebuilt in grid row order, which is the order of the ids. Rows with 2
        ' and 1 give "-2;-1;" and nPezzi 3.
        Dim strQuantita As String = ""
        Dim nPezzi As Integer = 0
        For Each r As DataGridViewRow In gridQuantitaArticolo.Rows
            strQuantita &= "-" & CInt(Val(r.Cells(2).Value & "")) & ";"
            nPezzi += CInt(Val(r.Cells(2).Value & ""))
        Next
        ' A new row is first inserted with only its tab to get an id. The single UPDATE below then
        ' writes new and edited rows alike.
        If idVoceListino = 0 Then
            EseguiQueryParametri("INSERT INTO tblListino (nTab) VALUES (@p0)", nTabSelezionato)
            idVoceListino = UltimoIDInserito()
        End If
        ' bpacco is true when the total number of pieces is above 1: 2+1 gives true, a single
        ' article with quantity 1 gives false. The day rule stores giorno as index+1.
        EseguiQueryParametri("UPDATE tblListino SET idrif=@p0, descrizione=@p1, idarticolo=@p2, quantita=@p3, bore=@p4, ore=@p5, bfascia=@p6, idfascia=@p7, bgiorno=@p8, giorno=@p9, " &
                             "bformula=@p10, idformula=@p11, bsettore=@p12, idsettore=@p13, bpacco=@p14, bprezzofisso=@p15, prezzo1=@p16, prezzo2=@p17, prezzo3=@p18 WHERE idlistino=@p19",
                             idListinoSelezionato, txtArticolo.Text, tmpStringaId, strQuantita, _chkRegole_0.Checked, IIf(_chkRegole_0.Checked, CInt(Val(cmbOre.Text)), 0),
                             _chkRegole_1.Checked, IIf(_chkRegole_1.Checked, idCombo(cmbFasciaOraria), 0), _chkRegole_2.Checked And _optG_0.Checked, IIf(_chkRegole_2.Checked And _optG_0.Checked, cmbGiorno.SelectedIndex + 1, 0),
                             _chkRegole_2.Checked And _optG_1.Checked, IIf(_chkRegole_2.Checked And _optG_1.Checked, idCombo(cmbFormule), 0), _chkRegole_3.Checked, IIf(_chkRegole_3.Checked, idCombo(cmbSettore), 0),
                             nPezzi > 1, _chkRegole_4.Checked, FormattaInEuro(_cmbPrezzo_0.Text), FormattaInEuro(_cmbPrezzo_1.Text), FormattaInEuro(_cmbPrezzo_2.Text), idVoceListino)
        ' Resetting the id makes the next save insert a new row unless caricaVoce loads another
        ' one.
        idVoceListino = 0
        Return True
    End Function
#End Region

End Class
