' Creates or edits time bands and day combinations, and copies one price list into another, inside
' a single dialog whose confirm button dispatches on tipoApertura. A confirm routine runs a
' controlliX validation function first and stops if it returns False. It then writes through the
' shared recordset rs, opened by apriConnessione and released by chiudiConnessione. Price-list
' copies read source rows through rs and write each new row through rs2, optionally shifting price
' columns by a percentage or fixed amount. idApertura is 0 for a new record and the record id when
' editing. bOperazione ends False on cancel and True after a successful save, just before the form
' closes.
Partial Friend Class frmListinoNuovo
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents fraPag5 As System.Windows.Forms.GroupBox
    Public WithEvents txtCategoria As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' A change to any day checkbox refreshes all seven day checkbox/hand-image pairs through
    ''' chekka. Controls are found by name, so the "_chkGiorno_N" and "_imgMano_N" names in fraPag3
    ''' must stay numbered 1 to 7.
    ''' </summary>
    Private Sub chkGiorno_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _chkGiorno_1.CheckedChanged, _chkGiorno_2.CheckedChanged,
        _chkGiorno_3.CheckedChanged, _chkGiorno_4.CheckedChanged, _chkGiorno_5.CheckedChanged, _chkGiorno_6.CheckedChanged, _chkGiorno_7.CheckedChanged
        For i As Short = 1 To 7
            chekka(fraPag3.Controls.Item("_chkGiorno_" & i), fraPag3.Controls.Item("_imgMano_" & i))
        Next i
    End Sub

    Private Sub chkVariazione_CheckedChanged(sender As Object, e As EventArgs) Handles chkVariazione.CheckedChanged
        ' Nothing is passed as the image because this checkbox has no paired hand image. The
        ' variation group is enabled only while the box is checked, so CalcolaVariazione's inputs
        ' are editable only then.
        chekka(chkVariazione, Nothing)
        fraVariazioniListino.Enabled = chkVariazione.Checked
    End Sub

    Private Sub cmdCheckOperazione_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdCheckOperazione_0.Click, _cmdCheckOperazione_1.Click,
        _cmdCheckOperazione_2.Click, _cmdCheckOperazione_3.Click
        ' The sender is matched against the four buttons, and any sender that is not button 0, 1
        ' or 2 falls through to preset 3.
        If eventSender.Equals(_cmdCheckOperazione_0) Then
            operazioneSingola(0)
        ElseIf eventSender.Equals(_cmdCheckOperazione_1) Then
            operazioneSingola(1)
        ElseIf eventSender.Equals(_cmdCheckOperazione_2) Then
            operazioneSingola(2)
        Else
            operazioneSingola(3)
        End If
    End Sub

    ''' <summary>
    ''' Applies a day preset. It highlights only the chosen button with colSelezionato and makes the
    ''' other three transparent. It clears all seven days, then re-checks the days that belong to
    ''' the preset.
    ''' </summary>
    Private Sub operazioneSingola(Index As Short)
        ' Button names run from 0 to 3, unlike the day checkboxes, which run from 1 to 7.
        chekkaCmd(fraPag3.Controls.Item("_cmdCheckOperazione_" & Index))
        For i As Short = 0 To 3
            If i = Index Then
                fraPag3.Controls.Item("_cmdCheckOperazione_" & i).BackColor = colSelezionato
            Else
                fraPag3.Controls.Item("_cmdCheckOperazione_" & i).BackColor = Color.Transparent
            End If
        Next
        ' Clearing every day first means each preset replaces the previous selection rather than
        ' adding to it.
        For i As Short = 1 To 7
            With CType(fraPag3.Controls.Item("_chkGiorno_" & i), CheckBox)
                .CheckState = CheckState.Unchecked
            End With
        Next i
        Select Case Index
            ' Preset 0 adds nothing back, so choosing it leaves all seven days unchecked.
            Case 0
            Case 1 'TUTTI I GIORNI
                For i As Short = 1 To 7
                    With CType(fraPag3.Controls.Item("_chkGiorno_" & i), CheckBox)
                        .CheckState = CheckState.Checked
                    End With
                Next i
            Case 2 'SOLO PARI
                ' Stepping by 2 from 2 checks days 2, 4 and 6. The odd preset below starts at 1
                ' and checks days 1, 3, 5 and 7.
                For i As Short = 2 To 7 Step 2
                    With CType(fraPag3.Controls.Item("_chkGiorno_" & i), CheckBox)
                        .CheckState = CheckState.Checked
                    End With
                Next i
            Case 3 'SOLO DISPARI
                For i As Short = 1 To 7 Step 2
                    With CType(fraPag3.Controls.Item("_chkGiorno_" & i), CheckBox)
                        .CheckState = CheckState.Checked
                    End With
                Next i
        End Select
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaAnnulla.Click
        ' Cancelling records a failed outcome before closing; the save routines set True instead.
        bOperazione = False 'NON È ANDATA BENE ALMENO UNA COSA
        Me.Close()
    End Sub

    Private Sub cmdRicercaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaConferma.Click
        ' A tipoApertura value with no matching Case does nothing, and the form stays open.
        Select Case tipoApertura
            Case tipoApertureForm.FASCIA
                salvaFascia()
            Case tipoApertureForm.FORMULA
                salvaCombinazione()
            Case tipoApertureForm.COPIA_LISTINO
                salvaCopiaListino()
            Case tipoApertureForm.CATEGORIA_ARTICOLI
                salvaCategoria()
        End Select
    End Sub

    ''' <summary>
    ''' Validates the time band before saving and shows a message for the first failing check.
    ''' </summary>
    Private Function controlliXFascia() As Boolean
        If txtFascia.Text = "" Then
            MessageBox.Show("Inserire una descrizione per la fascia oraria", "DESCRIZIONE NON INSERITA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Each time is built from its hour and minute combos as "hour:minute" and then formatted.
        ' A blank or non-numeric combo fails the IsDate checks below.
        Dim dataDa As String = FormattaInOreMinuti(_cmbFasciaDa_0.Text & ":" & _cmbFasciaDa_1.Text, Nothing)
        Dim dataA As String = FormattaInOreMinuti(_cmbFasciaA_0.Text & ":" & _cmbFasciaA_1.Text, Nothing)
        If Not IsDate(dataDa) Then
            MessageBox.Show("Seleziona correttamente un orario di inizio fascia!", "ORARIO INIZIALE NON CORRETTO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Not IsDate(dataA) Then
            MessageBox.Show("Seleziona correttamente un orario di fine fascia!", "ORARIO FINALE NON CORRETTO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Only an end earlier than the start is rejected, so a band from 08:30 to 08:30 passes.
        If ConvertiDataOra(dataA) < ConvertiDataOra(dataDa) Then
            MessageBox.Show("L'orario di fine fascia è precedente all'orario di inizio!", "ORARIO NON CORRETTO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' A new band is rejected if any band already has this name. When editing, a match is
        ' rejected only if it belongs to a different id, so a band may keep its own name.
        If idApertura = 0 Then
            If Not bRsEOF("Select descrizione from tblFasceOrarie where descrizione='" & getStringaXSql(txtFascia.Text) & "'", False) Then
                MessageBox.Show("Esiste già una fascia con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            If Not bRsEOF("Select id,descrizione from tblFasceOrarie where descrizione='" & getStringaXSql(txtFascia.Text) & "'", False) Then
                ' bRsEOF leaves rs on the row it found, which is why rs can be read here. Only
                ' that row's id is compared.
                If rs.Fields("id").Value <> idApertura Then
                    MessageBox.Show("Esiste già una fascia con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    Private Sub salvaFascia()
        If Not controlliXFascia() Then
            Return
        End If

        ' A new band appends a row, while an edit reopens the existing row by idApertura. The same
        ' field assignments below serve both cases.
        If idApertura = 0 Then
            apriConnessione("Select * from tblFasceOrarie", False)
            rs.AddNew()
        Else
            apriConnessione("Select * from tblFasceOrarie where id=" & idApertura, False)
        End If
        rs.Fields("descrizione").Value = txtFascia.Text
        rs.Fields("dalle").Value = FormattaInOreMinuti(_cmbFasciaDa_0.Text & ":" & _cmbFasciaDa_1.Text, Nothing)
        rs.Fields("alle").Value = FormattaInOreMinuti(_cmbFasciaA_0.Text & ":" & _cmbFasciaA_1.Text, Nothing)
        ' The discount is stored as text with its sign prefixed from the option buttons. For
        ' example, option 0 with 10 typed becomes "-10", and the other option gives "+10".
        rs.Fields("sconto").Value = IIf(_optSFascia_0.Checked, "-", "+") & VuotoNumero(txtTariffaFascia.Text)
        rs.Fields("bPerc").Value = IIf(_optPFascia_0.Checked, True, False)
        rs.Update()
        chiudiConnessione(False)

        ' The same success message is shown when an existing band is edited.
        MessageBox.Show("Fascia oraria creata con successo!", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        bOperazione = True 'TUTTO OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same name-uniqueness rule as controlliXFascia, applied to tblFormule. The day selection
    ''' itself is not validated, so a combination with no days can be saved.
    ''' </summary>
    Private Function controlliXCombinazione() As Boolean
        If txtCombinazione.Text = "" Then
            MessageBox.Show("Inserire una descrizione per la combinazione", "DESCRIZIONE NON INSERITA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If idApertura = 0 Then
            If Not bRsEOF("Select descrizione from tblFormule where descrizione='" & getStringaXSql(txtCombinazione.Text) & "'", False) Then
                MessageBox.Show("Esiste già una combinazione con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            If Not bRsEOF("Select id,descrizione from tblFormule where descrizione='" & getStringaXSql(txtCombinazione.Text) & "'", False) Then
                If rs.Fields("id").Value <> idApertura Then
                    MessageBox.Show("Esiste già una combinazione con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    Private Sub salvaCombinazione()
        If Not controlliXCombinazione() Then
            Return
        End If

        If idApertura = 0 Then
            apriConnessione("Select * from tblFormule", False)
            rs.AddNew()
        Else
            apriConnessione("Select * from tblFormule where id=" & idApertura, False)
        End If
        rs.Fields("descrizione").Value = txtCombinazione.Text
        ' nGiorni counts the days whose checkbox state is non-zero, and that count is stored
        ' alongside the per-day columns.
        Dim nGiorni As Short = 0
        For i As Short = 1 To 7
            With CType(fraPag3.Controls.Item("_chkGiorno_" & i), CheckBox)
                ' Day columns are written by position: day i goes to field index i+1, so days 1 to
                ' 7 fill fields 2 to 8. tblFormule's column order must match this layout.
                rs.Fields(i + 1).Value = .CheckState
                If .CheckState Then
                    nGiorni += 1
                End If
            End With
        Next
        rs.Fields("sconto").Value = IIf(_optSComb_0.Checked, "-", "+") & VuotoNumero(txtTariffaComb.Text)
        rs.Fields("bPerc").Value = IIf(_optPComb_0.Checked, True, False)
        rs.Fields("ngiorni").Value = nGiorni
        rs.Update()
        chiudiConnessione(False)

        MessageBox.Show("Combinazione creata con successo!", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        bOperazione = True 'TUTTO OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the copy request. For a copy into an existing list, both list names must be chosen
    ''' and must differ. For a new list, the name must be filled and unused within the current tab,
    ''' nTabSelezionato.
    ''' </summary>
    Private Function controlliXCopiaListino() As Boolean
        If cmbListinoOrigine.Text = "" Then
            MessageBox.Show("Selezionare un listino da copiare", "LISTINO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If _optCopiaIn_0.Checked Then
            If cmbListinoOrigine.Text = cmbListinoEsistente.Text Then
                MessageBox.Show("I listini selezionati sono uguali!" & vbNewLine & "Selezionare un listino diverso e riprovare!", "SELEZIONATO LO STESSO LISTINO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If cmbListinoEsistente.Text = "" Then
                MessageBox.Show("Selezionare un listino esistente!", "LISTINO ESISTENTE NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            If txtNuovoListino.Text = "" Then
                MessageBox.Show("Inserire il nome del nuovo listino!", "NOME LISTINO NON INSERITO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            Else
                Dim s As String = "Select descrizione from tblListaListini where descrizione='" & getStringaXSql(txtNuovoListino.Text) & "' and nTab=" & nTabSelezionato
                If Not bRsEOF(s, False) Then
                    MessageBox.Show("Esiste già un listino con lo stesso nome! Cambiarlo e riprovare!", "NOME GIA' PRESENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    Private Sub salvaCopiaListino()
        If Not controlliXCopiaListino() Then
            Return
        End If

        Dim idOrigine, idDestinazione As Integer
        Dim idNewTab As String
        ' List names are resolved to ids within the current tab, so the same name under another
        ' nTab is a different list.
        idOrigine = getCampoDaRs("tblListaListini", "descrizione='" & getStringaXSql(cmbListinoOrigine.Text) & "' and nTab=" & nTabSelezionato, "id", Nothing, Nothing)
        If _optCopiaIn_0.Checked Then
            idDestinazione = getCampoDaRs("tblListaListini", "descrizione='" & getStringaXSql(cmbListinoEsistente.Text) & "' and nTab=" & nTabSelezionato, "id", Nothing, Nothing)
            CopiaListino(idOrigine, idDestinazione, False)
        Else
            Dim s As String = "Select * from tblListaListini"
            ' The new list's id is one more than the highest id already used in this tab, or 1 if
            ' no row comes back. For example, a maximum of 4 gives 5.
            If Not bRsEOF("Select max(id) from tblListaListini where nTab=" & nTabSelezionato, False) Then
                idNewTab = CInt(rs.Fields(0).Value) + 1
            Else
                idNewTab = 1
            End If

            apriConnessione("Select * from tblListaListini", False)
            rs.AddNew()
            rs.Fields("id").Value = idNewTab
            rs.Fields("dataCreazione").Value = getFormatoData(Now, Nothing)
            rs.Fields("descrizione").Value = txtNuovoListino.Text
            rs.Fields("nTab").Value = nTabSelezionato
            ' A freshly copied list is created inactive.
            rs.Fields("bAttivo").Value = 0
            rs.Update()
            chiudiConnessione(False)

            idDestinazione = idNewTab
            ' True tells CopiaListino that the destination is new, so rows are appended without
            ' duplicate checks.
            CopiaListino(idOrigine, idDestinazione, True)
        End If

        MessageBox.Show("Listino copiato con successo!", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        bOperazione = True 'TUTTO OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every tblListino row of the source list to the destination list. It walks rs over the
    ''' source rows and adds each copy through rs2, which is opened with the True flag and closed
    ''' with chiudiConnessione(True). Fields 0 and 1 are not copied: idrif is set to the
    ''' destination, and copying starts at field index 2.
    ''' </summary>
    Private Sub CopiaListino(idorigine As Integer, iddestinazione As Integer, bNuovo As Boolean)
        apriConnessione("Select * from tblListino where idrif=" & idorigine & " and nTab=" & nTabSelezionato, False)
        If bNuovo Then
            apriConnessione("Select * from tblListino", True)
        Else
            apriConnessione("Select * from tblListino where idrif=" & iddestinazione & " and nTab=" & nTabSelezionato, True)
        End If
        If Not rs.EOF Then rs.MoveFirst()
        For i As Short = 1 To rs.RecordCount
            Dim bCopia As Boolean

            ' When copying into an existing list, a source row is skipped if bRecordDuplicato
            ' finds an identical row already in the destination. This prevents a repeated copy
            ' from doubling the rows.
            If _optCopiaIn_0.Checked Then
                If bRecordDuplicato(iddestinazione) Then
                    bCopia = False
                Else
                    bCopia = True
                End If
            Else
                apriConnessione("Select * from tblListino", True)
                bCopia = True
            End If

            If bCopia Then
                If Not bNuovo Then
                    apriConnessione("Select * from tblListino", True)
                End If

                rs2.AddNew()
                rs2.Fields("idrif").Value = iddestinazione
                For j As Short = 2 To rs.Fields.Count - 1
                    ' With variation enabled, only fields whose name contains "prezzo" are
                    ' recalculated and formatted as euro. All other fields are copied unchanged.
                    If chkVariazione.CheckState = CheckState.Checked Then
                        If rs.Fields(j).Name.Contains("prezzo") Then
                            rs2.Fields(j).Value = FormattaInEuro(CalcolaVariazione(rs.Fields(j).Value))
                        Else
                            rs2.Fields(j).Value = rs.Fields(j).Value
                        End If
                    Else
                        rs2.Fields(j).Value = rs.Fields(j).Value
                    End If
                Next
                rs2.Update()

                chiudiConnessione(True)
            End If

            ' The source cursor advances whether or not the row was copied, so the loop still
            ' visits RecordCount rows.
            rs.MoveNext()
        Next
        chiudiConnessione(False)
    End Sub

    ''' <summary>
    ''' Returns the price after variation. In percent mode the typed value is a percentage of the
    ''' price, otherwise a fixed amount. Option 0 subtracts and the other option adds. For example,
    ''' a price of 20 with 10 typed gives 20 - 2 = 18 in percent mode and 20 - 10 = 10 in fixed
    ''' mode.
    ''' </summary>
    Private Function CalcolaVariazione(valore As Double)
        Dim variazione As Double
        Dim variato As Double
        variazione = txtVariazione.Text
        If _optPercEuro_0.Checked Then variazione = valore * variazione / 100
        If _optTipoVariazione_0.Checked Then
            variato = valore - variazione
        Else
            variato = valore + variazione
        End If
        Return variato
    End Function

    ''' <summary>
    ''' Builds a query that matches the current source row column by column from index 2, restricted
    ''' to the destination list and tab. It returns True if such a row already exists there.
    ''' </summary>
    Private Function bRecordDuplicato(iddestinazione As Integer)
        Dim s As String = "Select * from tblListino where idrif=" & iddestinazione & " and nTab=" & nTabSelezionato
        Dim agg As String = ""
        For j As Short = 2 To rs.Fields.Count - 1
            agg &= " and " & rs.Fields(j).Name & "="
            Select Case rs.Fields(j).Type
                Case ADODB.DataTypeEnum.adVarWChar
                    ' Price text is compared after the same variation CopiaListino would apply, so
                    ' a row already copied with the same variation counts as a duplicate.
                    If chkVariazione.CheckState = CheckState.Checked Then
                        If rs.Fields(j).Name.Contains("prezzo") Then
                            agg &= "'" & FormattaInEuro(CalcolaVariazione(rs.Fields(j).Value)) & "'"
                        Else
                            agg &= "'" & getStringaXSql(rs.Fields(j).Value & "") & "'"
                        End If
                    Else
                        agg &= "'" & getStringaXSql(rs.Fields(j).Value & "") & "'"
                    End If
                Case ADODB.DataTypeEnum.adInteger
                    agg &= rs.Fields(j).Value
                Case ADODB.DataTypeEnum.adBoolean
                    ' Booleans are compared as 1 or 0 in the generated SQL.
                    agg &= IIf(rs.Fields(j).Value = True, 1, 0)
            End Select
        Next
        s &= agg
        If Not bRsEOF(s, True) Then
            Return True
        End If
        Return False
    End Function

    Private Sub cmdRicercaElimina_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaElimina.Click
        ' Deletion only acts while an existing record is being edited. Related rows in other
        ' tables are removed before the main row in strTbl, matched by idApertura.
        If bInModifica Then 'ELIMINAZIONE CON CANCELLA QUANDO SI È IN MODIFICA
            If MessageBox.Show("Confermare l'eliminazione" & strMsgDel & "?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                CancellaDatoInAltreTabelle()

                eseguiQuery("DELETE FROM " & strTbl & " where id=" & idApertura)
                MessageBox.Show("Eliminazione eseguita!", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

End Class
