' Loads and saves the settings of entry filters, and creates or edits a personal message for one
' customer. getParametriDaConfigurazione fills the controls from values read with
' CaricaImpostazione, and setParametriDaConfigurazione writes the same keys back with
' SalvaImpostazione, so both must agree on key names and formats. Some filters also update
' tblFiltriIngresso. The message methods share the recordset rs2, which apriConnessione or bRsEOF
' open and chiudiConnessione closes. The tag panel stores its target text box as a number in
' lblFonte so that the tag buttons paste into the right message box.
Partial Public Class frmFiltriIngresso
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer code written into cod_cliente and used to look up idimpronta when a new message row
    ''' is added.
    ''' </summary>
    Private idUtente As String
    ''' <summary>
    ''' An empty value means a new message is being created; otherwise it is parsed with Val as the
    ''' idcomunicazione of the row to edit.
    ''' </summary>
    Private idcomunicazione As String
    ''' <summary>
    ''' Tag of the last selected rule in lstFiltriUtente; an empty value makes double-click do
    ''' nothing.
    ''' </summary>
    Private strIDRegola As String

    Private Sub getParametriDaConfigurazione(ByVal strFiltro As String)
        Dim strParam As String = ""
        Dim vParams() As String
        ' Visual Basic Select Case does not fall through, so the filter kinds with empty branches
        ' leave every control unchanged.
        Select Case getEnumFiltroIngresso(strFiltro)
            Case EnumConstFiltriIngresso.ORARIO_ATTIVITA
            Case EnumConstFiltriIngresso.SALDO_CONTI
            Case EnumConstFiltriIngresso.SALUTO_IN
            Case EnumConstFiltriIngresso.SALUTO_OUT
            Case EnumConstFiltriIngresso.COM_SERVIZIO
                strParam = CaricaImpostazione(strFiltro, "data")
                ' "data" is stored as "from|to". Both parts must be present, because index 1 is
                ' read without a check.
                If Not strParam = "" Then
                    vParams = Split(strParam, "|")
                    dtComunicazioneDa.Value = vParams(0)
                    dtComunicazioneA.Value = vParams(1)
                End If
                strParam = CaricaImpostazione(strFiltro, "ora")
                If Not strParam = "" Then
                    vParams = Split(strParam, "|")
                    ' "ora" is stored as "HH:MM|HH:MM". The hours are the first two characters and
                    ' the minutes run from the fourth character, skipping a one-character
                    ' separator: "08:30|19:45" gives 08, 30, 19 and 45.
                    cmbComunicazioneDaH.Text = Mid(vParams(0), 1, 2)
                    cmbComunicazioneDaM.Text = Mid(vParams(0), 4)
                    cmbComunicazioneAH.Text = Mid(vParams(1), 1, 2)
                    cmbComunicazioneAM.Text = Mid(vParams(1), 4)
                End If
            Case EnumConstFiltriIngresso.SALDO_GESTIONE
            Case EnumConstFiltriIngresso.DATI_PROFILO
                strParam = CaricaImpostazione(strFiltro, "campi")
                ' Here an empty setting is not tested first. Split of an empty string yields one
                ' empty element, which the <> "" test skips.
                vParams = Split(strParam, "|")
                For i As Short = 0 To UBound(vParams)
                    If vParams(i) <> "" Then lstCampiDatiMancanti.FindItemWithText(vParams(i)).Checked = True
                Next
            Case EnumConstFiltriIngresso.ISCRIZ_SCADENZA, EnumConstFiltriIngresso.CERT_SCADENZA
                strParam = CaricaImpostazione(strFiltro, "g_avviso") : cmbCountDownScadenza.Text = strParam
                ' A radio button is checked only when its key holds a value. The saving code
                ' stores an empty string for the unchecked choices, so exactly one radio is
                ' restored.
                strParam = CaricaImpostazione(strFiltro, "g_scadenza_giornaliera") : txtGiorniScadenza.Text = strParam : radioGiorniScadenza.Checked = strParam <> ""
                strParam = CaricaImpostazione(strFiltro, "g_scadenza_mensile") : txtMesiScadenza.Text = strParam : radioMesiScadenza.Checked = strParam <> ""
                strParam = CaricaImpostazione(strFiltro, "g_scadenza_annuale") : txtAnniScadenza.Text = strParam : radioAnniScadenza.Checked = strParam <> ""
            Case EnumConstFiltriIngresso.MARGINE_ORARIO
                strParam = CaricaImpostazione(strFiltro, "margine_in") : cmbMargineIngresso.Text = strParam
                strParam = CaricaImpostazione(strFiltro, "margine_out") : cmbMargineUscita.Text = strParam
            Case EnumConstFiltriIngresso.PASS_LIBERO
        End Select
    End Sub

    Private Sub setParametriDaConfigurazione(ByVal strFiltro As String)
        Dim strParam As String = ""
        Select Case getEnumFiltroIngresso(strFiltro)
            Case EnumConstFiltriIngresso.ORARIO_ATTIVITA
            Case EnumConstFiltriIngresso.SALDO_CONTI
            Case EnumConstFiltriIngresso.SALUTO_IN
            Case EnumConstFiltriIngresso.SALUTO_OUT
            Case EnumConstFiltriIngresso.COM_SERVIZIO
                ' Mirrors the "from|to" layout that the loader splits.
                strParam = getFormatoData(dtComunicazioneDa.Value, Nothing) & "|" & getFormatoData(dtComunicazioneA.Value, Nothing)
                SalvaImpostazione(strFiltro, "data", strParam)
                ' Joins hours and minutes with SEPARATORE_ORARIO. The loader reads minutes from
                ' the fourth character, so this separator is taken as one character wide.
                strParam = cmbComunicazioneDaH.Text & SEPARATORE_ORARIO & cmbComunicazioneDaM.Text & "|" & cmbComunicazioneAH.Text & SEPARATORE_ORARIO & cmbComunicazioneAM.Text
                SalvaImpostazione(strFiltro, "ora", strParam)
                ' Apostrophes are doubled so the message text can sit inside a SQL string literal.
                ' The statement has no WHERE clause, so it sets these columns on every row of
                ' tblFiltriIngresso.
                Dim strQuery As String = "UPDATE tblFiltriIngresso SET com_gen_ok='" & Replace(txtMessaggioPositivo.Text, "'", "''") & "'," &
                    "com_gen_not_ok='" & Replace(txtMessaggioNegativo.Text, "'", "''") & "'"
                EseguiQueryImpronte(strQuery)
            Case EnumConstFiltriIngresso.SALDO_GESTIONE
            Case EnumConstFiltriIngresso.DATI_PROFILO
                ' Builds "name1|name2|" from the checked field names. The loop leaves a trailing
                ' "|", and getStringaSenzaFinale is called with 1 on that result before it is
                ' saved.
                For i As Short = 0 To lstCampiDatiMancanti.CheckedItems.Count - 1
                    strParam = strParam & lstCampiDatiMancanti.CheckedItems(i).Text & "|"
                Next
                strParam = getStringaSenzaFinale(strParam, 1)
                SalvaImpostazione(strFiltro, "campi", strParam)
            Case EnumConstFiltriIngresso.ISCRIZ_SCADENZA, EnumConstFiltriIngresso.CERT_SCADENZA
                SalvaImpostazione(strFiltro, "g_avviso", cmbCountDownScadenza.Text)
                ' Only the selected radio's text is saved; the other two keys get an empty string,
                ' which is how the loader tells which radio was chosen.
                SalvaImpostazione(strFiltro, "g_scadenza_giornaliera", IIf(radioGiorniScadenza.Checked, txtGiorniScadenza.Text, ""))
                SalvaImpostazione(strFiltro, "g_scadenza_mensile", IIf(radioMesiScadenza.Checked, txtMesiScadenza.Text, ""))
                SalvaImpostazione(strFiltro, "g_scadenza_annuale", IIf(radioAnniScadenza.Checked, txtAnniScadenza.Text, ""))
            Case EnumConstFiltriIngresso.MARGINE_ORARIO
                SalvaImpostazione(strFiltro, "margine_in", cmbMargineIngresso.Text)
                SalvaImpostazione(strFiltro, "margine_out", cmbMargineUscita.Text)
                ' Val reads the leading number and gives 0 for empty text. Str adds a leading
                ' space for non-negative values, so "15 min" becomes " 15" in the SQL.
                Dim strQuery As String = "UPDATE tblFiltriIngresso SET margine_in=" & Str(Val(cmbMargineIngresso.Text)) & "," &
                    "margine_out=" & Str(Val(cmbMargineUscita.Text))
                EseguiQueryImpronte(strQuery)
            Case EnumConstFiltriIngresso.PASS_LIBERO
        End Select
        ' Runs for every filter kind, including the ones whose branch saved nothing.
        INI.Salva()
    End Sub

    Private Sub SalvaDatiMessaggio()
        Dim strQueryStringa As String = "Select * from tblComunicazioniCliente"
        ' For a new message the whole table is opened and a row is appended with the customer's
        ' code and idimpronta.
        If idcomunicazione = "" Then
            apriConnessione(strQueryStringa, True)
            rs2.AddNew()
            rs2.Fields("cod_cliente").Value = idUtente
            rs2.Fields("idimpronta").Value = getIdImprontaFromCliente(idUtente)
        Else
            ' CLng(Val(...)) makes the id numeric before it is joined into the SQL text;
            ' non-numeric input becomes 0.
            strQueryStringa = strQueryStringa & " where idcomunicazione=" & CLng(Val(idcomunicazione))
            ' If the id matches no row, a new row is appended with the same defaults as a
            ' brand-new message.
            If bRsEOF(strQueryStringa, True) Then
                rs2.AddNew()
                rs2.Fields("cod_cliente").Value = idUtente
                rs2.Fields("idimpronta").Value = getIdImprontaFromCliente(idUtente)
            End If
        End If
        ' These fields are written on both the new and the edit path. bPositiva, bSoloMessaggio
        ' and bComunicazionePersonale are always set to True.
        rs2.Fields("comunicazione").Value = txtMessaggioPersonale.Text
        rs2.Fields("bPositiva").Value = True
        rs2.Fields("bSoloMessaggio").Value = True
        rs2.Fields("bAudio").Value = chkAudioPersonale.Checked
        rs2.Fields("bVideo").Value = chkVideoPersonale.Checked
        rs2.Fields("bIngresso").Value = chkIngressoPersonale.Checked
        rs2.Fields("bUscita").Value = chkUscitaPersonale.Checked
        rs2.Fields("bPrivato").Value = chkPrivatoPersonale.Checked
        rs2.Fields("bComunicazionePersonale").Value = True
        rs2.Update()
        chiudiConnessione(True)
        ' The message shown depends only on whether idcomunicazione was empty, so an edit that had
        ' to append a row still reports "modificato".
        If idcomunicazione = "" Then
            MessageBox.Show("Messaggio creato correttamente!", "OPERAZIONE EFFETTUATA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Messaggio modificato correttamente!", "OPERAZIONE EFFETTUATA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CaricaDatiMessaggio()
        Dim strQueryStringa As String = "Select * from tblComunicazioniCliente where idcomunicazione=" & CLng(Val(idcomunicazione))
        ' Controls are filled only when the row exists. The connection is closed either way, and
        ' the message tab is then shown.
        If Not bRsEOF(strQueryStringa, True) Then
            txtMessaggioPersonale.Text = rs2.Fields("comunicazione").Value
            chkIngressoPersonale.Checked = rs2.Fields("bIngresso").Value
            chkUscitaPersonale.Checked = rs2.Fields("bUscita").Value
            chkAudioPersonale.Checked = rs2.Fields("bAudio").Value
            chkVideoPersonale.Checked = rs2.Fields("bVideo").Value
            chkPrivatoPersonale.Checked = rs2.Fields("bPrivato").Value
        End If
        chiudiConnessione(True)
        MostraTab(1)
    End Sub


    ''' <summary>
    ''' Shows page nPage, hides the other pages and selects nPage. nPage must be a valid page index,
    ''' or TabPages(nPage) throws.
    ''' </summary>
    Private Sub MostraTab(ByVal nPage As Integer)
        Dim n As Integer
        Dim t As Integer


        For n = 0 To TabControl1.TabCount - 1
            t = n
            If t = nPage Then
                'show specified page
                TabControl1.TabPages(t).Show()
            Else
                TabControl1.TabPages(t).Hide()
            End If
        Next
        TabControl1.SelectedTab = TabControl1.TabPages(nPage)
    End Sub

    ''' <summary>
    ''' Keeps filter choices exclusive. Checking the PASS_LIBERO item unchecks every checked item
    ''' whose second column is "X". Checking an "X" item unchecks the first item whose Tag is 11.
    ''' </summary>
    Private Sub ControllaSelezione(ByVal nSelezionato As EnumConstFiltriIngresso, ByVal nIndex As Integer)
        Select Case nSelezionato
            Case EnumConstFiltriIngresso.PASS_LIBERO
                If lstFiltriUtente.Items(nIndex).Checked Then
                    ' The loop runs backwards because unchecking an item removes it from
                    ' CheckedItems, which would shift the later indexes.
                    For i As Short = lstFiltriUtente.CheckedItems.Count - 1 To 0 Step -1
                        If lstFiltriUtente.CheckedItems.Item(i).SubItems(1).Text = "X" Then lstFiltriUtente.CheckedItems.Item(i).Checked = False
                    Next
                End If
            Case Else
                If lstFiltriUtente.Items(nIndex).Checked Then
                    If lstFiltriUtente.Items(nIndex).SubItems(1).Text = "X" Then
                        For i As Short = 0 To lstFiltriUtente.Items.Count - 1
                            If CShort(lstFiltriUtente.Items(i).Tag) = 11 Then
                                ' Unchecking raises ItemChecked again, but ControllaSelezione acts
                                ' only on items that are checked, so the re-entry changes nothing.
                                lstFiltriUtente.Items(i).Checked = False
                                Exit For
                            End If
                        Next
                    End If
                End If
        End Select
    End Sub

    Private Sub chkSelezionaTutte_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelezionaTutte.CheckedChanged
        ChekkaLstView(chkSelezionaTutte.Checked, lstFiltriUtente)
    End Sub

    Private Sub lstFiltriUtente_DoubleClick(sender As Object, e As EventArgs) Handles lstFiltriUtente.DoubleClick
        If Not strIDRegola = "" Then CaricaDatiRegola()
    End Sub

    Private Sub lstFiltriUtente_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstFiltriUtente.ItemChecked
        ' Only items with a numeric Tag are passed on; the Tag is converted implicitly to the enum
        ' value.
        If IsNumeric(e.Item.Tag) Then ControllaSelezione(e.Item.Tag, e.Item.Index)
    End Sub

    Private Sub lstFiltriUtente_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lstFiltriUtente.ItemSelectionChanged
        lblRegolaSel.Text = e.Item.Text
        lblRegolaSelezionata.Text = e.Item.Text
        ' Remembers the selected rule's Tag for the double-click handler.
        strIDRegola = e.Item.Tag
    End Sub


    Private Sub cmdPulisciTextPositivo_Click(sender As Object, e As EventArgs) Handles cmdPulisciTextPositivo.Click
        Me.txtMessaggioPositivo.Text = ""
    End Sub

    Private Sub cmdPulisciTextNegativo_Click(sender As Object, e As EventArgs) Handles cmdPulisciTextNegativo.Click
        Me.txtMessaggioNegativo.Text = ""
    End Sub

    Private Sub cmdAnteprimaPersonale_Click(sender As Object, e As EventArgs) Handles cmdAnteprimaPersonale.Click
        ComunicaNotaVocale(SostituisciTagNotaVocale(txtMessaggioPersonale.Text, lblNomeUtente.Text))
    End Sub

    Private Sub cmdPulisciTextPersonale_Click(sender As Object, e As EventArgs) Handles cmdPulisciTextPersonale.Click
        txtMessaggioPersonale.Text = ""
    End Sub

    Private Sub cmdSceltaAnnullaMessaggio_Click(sender As Object, e As EventArgs) Handles cmdSceltaAnnullaMessaggio.Click
        Me.Close()
    End Sub

    Private Sub cmdSceltaConfermaMessaggio_Click(sender As Object, e As EventArgs) Handles cmdSceltaConfermaMessaggio.Click
        ' Saves before closing, so the data is stored even though the form then disappears.
        SalvaDatiMessaggio()
        Me.Close()
    End Sub

    Private Sub cmdCopiaMsgDx_Click(sender As Object, e As EventArgs) Handles cmdCopiaMsgDx.Click
        txtMessaggioNegativo.Text = txtMessaggioPositivo.Text
    End Sub

    Private Sub cmdCopiaMsgSx_Click(sender As Object, e As EventArgs) Handles cmdCopiaMsgSx.Click
        txtMessaggioPositivo.Text = txtMessaggioNegativo.Text
    End Sub

    Private Sub chkSelTuttiDatiMancanti_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelTuttiDatiMancanti.CheckedChanged
        ChekkaLstView(chkSelTuttiDatiMancanti.Checked, lstCampiDatiMancanti)
    End Sub

    ''' <summary>
    ''' Centres the tag panel on the form, for example a width of 800 and a panel width of 300 give
    ''' X = 250. It also records the target text box number (1, 2 or 3) in lblFonte for
    ''' InserisciTagInText.
    ''' </summary>
    Private Sub MostraPanTag(ByVal bVisibile As Boolean, ByVal nFonte As Short)
        With panTag
            If bVisibile Then
                .BringToFront()
                .Location = New Point(Me.Width / 2 - panTag.Width / 2, Me.Height / 2 - panTag.Height / 2)
            End If
            .Visible = bVisibile
            lblFonte.Text = nFonte
        End With
    End Sub

    Private Sub btnTagPositivo_Click(sender As Object, e As EventArgs) Handles btnTagPositivo.Click
        MostraPanTag(True, 1)
    End Sub

    Private Sub btnTagNegativo_Click(sender As Object, e As EventArgs) Handles btnTagNegativo.Click
        MostraPanTag(True, 2)
    End Sub

    Private Sub btnTagCliente_Click(sender As Object, e As EventArgs) Handles btnTagCliente.Click
        InserisciTagInText("[cliente]")
    End Sub
    Private Sub btnTagScadenzaIscrizione_Click(sender As Object, e As EventArgs) Handles btnTagScadenzaIscrizione.Click
        InserisciTagInText("[scadenza iscrizione]")
    End Sub
    Private Sub btnTagScadenzaCertificato_Click(sender As Object, e As EventArgs) Handles btnTagScadenzaCertificato.Click
        InserisciTagInText("[scadenza certificato]")
    End Sub

    Private Sub InserisciTagInText(ByVal strTag As String)
        Dim txtToBeUsed As TextBox = Nothing
        ' Maps lblFonte to a text box: 1 is the positive message, 2 the negative one and 3 the
        ' personal one.
        Select Case lblFonte.Text
            Case CStr(1) : txtToBeUsed = txtMessaggioPositivo
            Case CStr(2) : txtToBeUsed = txtMessaggioNegativo
            Case CStr(3) : txtToBeUsed = txtMessaggioPersonale
        End Select
        txtToBeUsed.Focus()
        ' Paste replaces the current selection, or inserts at the caret, in the chosen text box.
        txtToBeUsed.Paste(strTag)
        ' Hides the panel and resets the target number to 0.
        MostraPanTag(False, 0)
    End Sub

    Private Sub picChiudiTag_Click(sender As Object, e As EventArgs) Handles picChiudiTag.Click
        MostraPanTag(False, 0)
    End Sub

    Private Sub btnTagPersonale_Click(sender As Object, e As EventArgs) Handles btnTagPersonale.Click
        MostraPanTag(True, 3)
    End Sub

    Private Sub AnteprimaMessaggio(ByVal stringa As String)
        ' Unlike cmdAnteprimaPersonale, this passes an empty customer name to the tag
        ' substitution.
        ComunicaNotaVocale(SostituisciTagNotaVocale(stringa, ""))
    End Sub

    Private Sub dgvCategoriaScalare_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCategoriaScalare.CellClick
        ' A RowIndex of -1 is the header row, which has no category to select.
        If e.RowIndex = -1 Then Exit Sub
        SelezionaCategoriaScalare(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub cmbCategorieScalare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategorieScalare.SelectedIndexChanged
        If dgvCategoriaScalare.SelectedRows.Count = 0 Then Exit Sub
        ' Copies the chosen category text into the third cell of the first selected row; nothing
        ' happens when no row is selected.
        dgvCategoriaScalare.SelectedRows(0).Cells(2).Value = cmbCategorieScalare.Text
    End Sub
End Class
