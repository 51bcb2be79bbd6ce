' Manages weekly activity calendars: a list of named calendars and, for each weekday, a grid of
' time slots tied to activities, with every query filtered by nTabSelezionato. Choosing a calendar
' or a day clears msCalendario and refills it from tblCalendarioAttivita. Slots are edited only in
' the grid through the add, modify and remove buttons, and reach the database when the day is
' saved, which deletes that day's rows and rewrites them from the grid. The idCalendario and bNew
' fields carry the selected calendar and the insert-or-update mode across handlers, and reads go
' through the shared rs recordset followed by chiudiConnessione. A side panel copies or moves the
' current grid to chosen days, and printing fills a second grid for all days or one.
Imports ADODB
Imports fgen

''' <summary>
''' Day numbers run 1 to 7 from Monday, always derived as cmbGiorno.SelectedIndex + 1, so index 0 is
''' giorno 1, LUNEDI'.
''' </summary>
Friend Class frmCalendarioAttivita

    ''' <summary>
    ''' True between nuovoCalendario and a save or cancel; it makes salvaCalendario add a new record
    ''' instead of updating the selected one.
    ''' </summary>
    Dim bNew As Boolean
    ''' <summary>
    ''' Id of the selected calendar as text, concatenated straight into SQL; an empty string means
    ''' no calendar is chosen, and most actions stop on it.
    ''' </summary>
    Dim idCalendario As String = ""
#Region "INSERISCI/MODIFICA"
    ''' <summary>
    ''' Moves the end time into the start field so consecutive slots chain: after adding 09:00–10:00
    ''' the next entry starts at 10:00. The bTutto argument is not read.
    ''' </summary>
    Private Sub pulisciCampiInserimento(Optional bTutto As Object = Nothing)
        lblDalle.Text = lblAlle.Text
        lblAlle.Text = ""
        cmbAttivita.Text = ""
        If fraAttivita.Enabled Then
            lblDalle.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Validates the edit fields and appends a new row; the id column is left empty because saving
    ''' rebuilds rows rather than matching them by id.
    ''' </summary>
    Private Sub cmdAggiungi_Click()
        'Controlli di immissione dati
        If lblDalle.Text = "" Or lblAlle.Text = "" Or cmbAttivita.Text = "" Then
            MsgBox("Inserire correttamente i dati richiesti", MsgBoxStyle.Exclamation, "DATI NON INSERITI CORRETTAMENTE")
            Exit Sub
        End If

        ' Both times must parse as dates, so a value such as "9.30" is rejected before it reaches
        ' the grid.
        If Not (IsDate(lblDalle.Text)) Or Not (IsDate(lblAlle.Text)) Then
            MsgBox("Inserire correttamente gli orari", MsgBoxStyle.Exclamation, "DATI NON INSERITI CORRETTAMENTE")
            Exit Sub
        End If
        ScriviInGriglia(lblDalle.Text, lblAlle.Text, cmbAttivita.Text, "")
        pulisciCampiInserimento()
    End Sub
    ''' <summary>
    ''' Writes a slot into msCalendario, appending when Riga is Nothing and overwriting that row
    ''' otherwise. With two rows present, Rows.Add makes RowCount 3 and the new slot goes to index
    ''' 2. Both times pass through FormattaInOreMinuti so the grid holds one format.
    ''' </summary>
    Private Sub ScriviInGriglia(da As String, a As String, att As String, id As String, Optional Riga As Object = Nothing)
        With msCalendario
            If IsNothing(Riga) Then
                .Rows.Add()
                Riga = .RowCount - 1
            End If
            .Item(0, Riga).Value = FormattaInOreMinuti(da)
            .Item(1, Riga).Value = FormattaInOreMinuti(a)
            .Item(2, Riga).Value = att
            .Item(3, Riga).Value = id
        End With
    End Sub
    ''' <summary>
    ''' Overwrites the current row with the edit fields, which msCalendario_CellClick filled; unlike
    ''' add, it does not check that the times parse.
    ''' </summary>
    Private Sub cmdModifica_Click()
        'Controlli di immissione dati
        If lblDalle.Text = "" Or lblAlle.Text = "" Or cmbAttivita.Text = "" Then
            MsgBox("Inserire correttamente i dati richiesti", MsgBoxStyle.Exclamation, "DATI NON INSERITI CORRETTAMENTE")
            Exit Sub
        End If
        If msCalendario.CurrentRow Is Nothing Then Exit Sub
        ScriviInGriglia(lblDalle.Text, lblAlle.Text, cmbAttivita.Text, "", msCalendario.CurrentRow.Index)
        pulisciCampiInserimento()
    End Sub

    ''' <summary>
    ''' When only one row remains it is blanked rather than removed; salvaAttivita skips rows whose
    ''' first cell is empty, so a blank row saves as nothing.
    ''' </summary>
    Private Sub cmdRimuovi_Click()
        With msCalendario
            'Oggetto grid su cui operare
            If .Item(0, .CurrentRow.Index).Value = "" Then
                MsgBox("Selezionare la riga da rimuovere", MsgBoxStyle.Exclamation, "RIGA NON SELEZIONATA")
                Exit Sub
            End If
            .SuspendLayout()
            If .RowCount > 1 Then
                .Rows.Remove(.CurrentRow)
            Else
                For i As Short = 0 To .ColumnCount - 1
                    .Item(i, .CurrentRow.Index).Value = ""
                Next
            End If
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Only clears the grid; stored slots remain until the day is saved or deleted.
    ''' </summary>
    Private Sub cmdRimuoviTutto_Click()
        disegnaGriglia()
    End Sub

    ''' <summary>
    ''' Wraps the grid redraw and reload for the current day in the loading wait form.
    ''' </summary>
    Private Sub caricaAttivitaSettimana()
        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        disegnaGriglia()
        aggiornaGriglia(cmbGiorno.SelectedIndex + 1, idCalendario)
        ChiudiFormAttesa()
    End Sub

    ''' <summary>
    ''' Confirms the copy/move panel.
    ''' </summary>
    Private Sub cmdSceltaConferma_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRicercaConferma.Click
        copiaSposta()
    End Sub

    ''' <summary>
    ''' Every day checkbox shares one handler, which finds its matching icon by the number in the
    ''' control name. Setting cmbGiorno.SelectedIndex after initialisation triggers
    ''' cmbGiorno_SelectedIndexChanged to draw the grid.
    ''' </summary>
    Private Sub frmCalendarioAttivita_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
        AddHandler _chkGiorno_1.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_2.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_3.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_4.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_5.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_6.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        AddHandler _chkGiorno_7.CheckStateChanged, AddressOf chkGiorno_CheckedChanged
        inizializzaForm()
        cmbGiorno.SelectedIndex = 0

        Show()


    End Sub

    ''' <summary>
    ''' Both combos are loaded showing the descrizione column; the calendar combo's ItemData is
    ''' later read as the calendar id.
    ''' </summary>
    Private Sub caricaCombo()
        VisualizzaInCombo(cmbCalendario, "Select * from tblCalendari where nTab=" & nTabSelezionato & " order by descrizione", "descrizione")
        VisualizzaInCombo(cmbAttivita, "Select * from tblAttivita where nTab=" & nTabSelezionato & " order by descrizione", "descrizione")
    End Sub

    ''' <summary>
    ''' Saves the current grid into every checked day with bBatch set, so no per-day prompts or
    ''' refresh occur. For a move (second option), the source day's stored rows are deleted
    ''' afterwards; a copy keeps them.
    ''' </summary>
    Private Sub copiaSposta()
        If idCalendario = "" Then
            MsgBox("Selezionare un calendario a cui associare le attività impostate", MsgBoxStyle.Exclamation, "CALENDARIO NON SELEZIONATO")
            Exit Sub
        End If
        VisualizzaFormAttesa(tipoAttesa.Salvataggio)
        ' _optCoSp_0 selects copy and _optCoSp_1 selects move; inizializzaForm defaults to copy.
        Dim copia As Boolean = IIf(_optCoSp_0.Checked, True, False)
        If _chkGiorno_1.CheckState Then salvaAttivita(1, True)
        If _chkGiorno_2.CheckState Then salvaAttivita(2, True)
        If _chkGiorno_3.CheckState Then salvaAttivita(3, True)
        If _chkGiorno_4.CheckState Then salvaAttivita(4, True)
        If _chkGiorno_5.CheckState Then salvaAttivita(5, True)
        If _chkGiorno_6.CheckState Then salvaAttivita(6, True)
        If _chkGiorno_7.CheckState Then salvaAttivita(7, True)
        If copia = False Then
            eseguiQuery("DELETE FROM tblCalendarioAttivita where idcalendario=" & idCalendario & " and giorno=" & cmbGiorno.SelectedIndex + 1 & " and nTab=" & nTabSelezionato)
        End If

        ChiudiFormAttesa()
        MsgBox("Le attività del giorno '" & UCase(WeekdayName(cmbGiorno.SelectedIndex + 1, False, FirstDayOfWeek.Monday)) & "' sono state " & IIf(copia, "copiate", "spostate") & " correttamente!", MsgBoxStyle.Information)
        Frame3.Visible = False
        ' annullaAttivita clears the grid, so the source day is reloaded from the database to show
        ' its state after a move.
        annullaAttivita()
        aggiornaGriglia(cmbGiorno.SelectedIndex + 1, idCalendario)
    End Sub

    ''' <summary>
    ''' Highlights the chosen preset button, clears all day boxes, then checks the set for Index: 1
    ''' all days, 2 Tuesday, Thursday and Saturday (days 2, 4, 6), 3 days 1, 3, 5, 7, and 0 leaves
    ''' none.
    ''' </summary>
    Private Sub operazioneSingola(Index As Short)

        chekkaCmd(Frame3.Controls("_cmdCheckOperazione_" & Index))
        For Each c As Control In Frame3.Controls
            If c.Name.Contains("cmdCheckOperazione") Then
                ' Index is turned into text for the match, so index 2 colours
                ' _cmdCheckOperazione_2 and resets the others.
                If c.Name.EndsWith(Index) Then
                    c.BackColor = colEndCMDCheck1
                Else
                    c.BackColor = colEndCMDCheck0
                End If
            End If
        Next
        For Each c As Control In Frame3.Controls
            If c.Name.Contains("chkGiorno") Then
                CType(c, CheckBox).CheckState = CheckState.Unchecked
            End If
        Next
        Select Case Index
            Case 0 'Nessuno
            Case 1   '"Seleziona tutti"
                For Each c As Control In Frame3.Controls
                    If c.Name.Contains("chkGiorno") Then
                        CType(c, CheckBox).CheckState = CheckState.Checked
                    End If
                Next
            Case 2   '"Giorni pari "
                _chkGiorno_2.CheckState = CheckState.Checked
                _chkGiorno_4.CheckState = CheckState.Checked
                _chkGiorno_6.CheckState = CheckState.Checked
            Case 3   '"Giorni dispari"
                _chkGiorno_1.CheckState = CheckState.Checked
                _chkGiorno_3.CheckState = CheckState.Checked
                _chkGiorno_5.CheckState = CheckState.Checked
                _chkGiorno_7.CheckState = CheckState.Checked
        End Select

    End Sub

    ''' <summary>
    ''' Redraws the grid and reloads the current day only when a calendar is selected.
    ''' </summary>
    Private Sub caricaCalendarioInGriglia()
        disegnaGriglia()
        If idCalendario <> "" Then aggiornaGriglia(cmbGiorno.SelectedIndex + 1, idCalendario)
    End Sub

    ''' <summary>
    ''' Resets the whole form: icons for the day boxes and copy/move options, copy mode, no
    ''' calendar, reloaded combos, empty grid and hidden copy panel. Callers that want to keep a
    ''' calendar must restore idCalendario afterwards, as annullaCalendario does.
    ''' </summary>
    Private Sub inizializzaForm()
        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        For Each c As Control In Frame3.Controls
            If c.Name.Contains("chkGiorno") Then
                ' A box named _chkGiorno_4 is paired with _imgMano_4 by removing the prefix from
                ' its name.
                InizializzaOptChkImg(c, Frame3.Controls("_imgMano_" & c.Name.Replace("_chkGiorno_", "")), getIconaSelezione)
            End If
        Next
        InizializzaOptChkImg(_optCoSp_0, _imgCoSp_0, getIconaSelezione)
        InizializzaOptChkImg(_optCoSp_1, _imgCoSp_1, getIconaSelezione)
        _optCoSp_0.Checked = True

        idCalendario = ""
        bNew = False
        caricaCombo()
        disegnaGriglia()
        Frame3.Visible = False
        ChiudiFormAttesa()
    End Sub

    ''' <summary>
    ''' Dispatches on each button's Tag string; a Tag not listed does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(eventSender As Object, eventArgs As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button7.Click, _Toolbar1_Button6.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)


        Select Case Button.Tag
            Case "nuovo"
                nuovoCalendario()
            Case "modifica"
                modificaCalendario()
            Case "salva"
                salvaCalendario()
            Case "annulla"
                annullaCalendario()
            Case "elimina"
                eliminaCalendario()
            Case "stampa"
                stampaCalendario()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Locks day selection and slot editing while a calendar is being created or renamed;
    ''' annullaCalendario unlocks them.
    ''' </summary>
    Private Sub AbilitaXNuovoCalendario(bAbilita As Boolean)
        cmbGiorno.Enabled = bAbilita
        fraAttivita.Enabled = bAbilita
    End Sub
    Private Sub nuovoCalendario()
        bNew = True
        cmbCalendario.Text = ""
        idCalendario = ""
        AbilitaXNuovoCalendario(False)
    End Sub

    Private Sub modificaCalendario()
        bNew = False
        AbilitaXNuovoCalendario(False)
    End Sub

    ''' <summary>
    ''' Saving needs a description. With no id and not in new mode, the id comes from the combo's
    ''' selected entry; in new mode or with still no id a record is added, otherwise the existing
    ''' record is looked up and overwritten.
    ''' </summary>
    Private Sub salvaCalendario()
        If cmbCalendario.Text = "" Then
            MsgBox("Inserire una descrizione per il calendario", MsgBoxStyle.Exclamation, "DESCRIZIONE NON INSERITA")
            Exit Sub
        End If

        Dim Sql As String = "Select * from tblCalendari"
        If idCalendario = "" And Not bNew Then idCalendario = cmbCalendario.ItemData(cmbCalendario.SelectedIndex)

        If bNew Or idCalendario = "" Then
            apriConnessione(Sql)
            rs.AddNew()
        Else
            ' A false result from bRsEOF leaves rs on the matching calendar, which the field
            ' assignments below then update.
            If bRsEOF(Sql & " where id=" & idCalendario & " and nTab=" & nTabSelezionato) Then
                MsgBox("Calendario non esistente! ", MsgBoxStyle.Critical, "Salvataggio annullato")
                annullaCalendario()
                Exit Sub
            End If
        End If
        rs.Fields("descrizione").Value = cmbCalendario.Text
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Update()
        chiudiConnessione()

        MsgBox("Salvataggio effettuato!", MsgBoxStyle.Information)
        ' Reinitialising reloads the combo so a new or renamed calendar appears in it.
        annullaCalendario()
    End Sub


    ''' <summary>
    ''' inizializzaForm empties idCalendario, so the id is read back from the combo's selected entry
    ''' when a description is still shown.
    ''' </summary>
    Private Sub annullaCalendario()
        fraAttivita.Enabled = True
        bNew = False
        inizializzaForm()
        If cmbCalendario.Text <> "" Then idCalendario = cmbCalendario.ItemData(cmbCalendario.SelectedIndex)
        AbilitaXNuovoCalendario(True)
    End Sub

    ''' <summary>
    ''' Deletes the calendar and all its day slots for the current nTab, then resets the form.
    ''' </summary>
    Private Sub eliminaCalendario()
        If idCalendario = "" Then Exit Sub
        If MsgBox("Sei sicuro di voler eliminare il calendario selezionato con tutte le attività associate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'elimino il calendario selezionato e tutte le attività ad esso associate
            eseguiQuery("Delete from tblCalendari where id=" & idCalendario & " and nTab=" & nTabSelezionato)
            eseguiQuery("Delete from tblCalendarioAttivita where idcalendario=" & idCalendario & " and nTab=" & nTabSelezionato)
            MsgBox("Calendario eliminato!", MsgBoxStyle.Information)
            inizializzaForm()
        End If
    End Sub

    ''' <summary>
    ''' With idgiorno Nothing every day is printed; the activity toolbar passes the current day
    ''' number to print only that day.
    ''' </summary>
    Private Sub stampaCalendario(Optional idgiorno As Object = Nothing)
        If cmbCalendario.Text = "" Or idCalendario = "" Then Exit Sub

        Dim sTitolo As String = ""
        sTitolo = "CALENDARIO: " & cmbCalendario.Text
        caricaGrigliaXStampa(idCalendario, idgiorno)
        StampaGriglia(grid, sTitolo)
    End Sub
    ''' <summary>
    ''' Maps day numbers 1–7 to Italian names starting from Monday; any other value gives an empty
    ''' string.
    ''' </summary>
    Private Function getNomeGiorno(id As Short) As String
        Select Case id
            Case 1
                Return "LUNEDI'"
            Case 2
                Return "MARTEDI'"
            Case 3
                Return "MERCOLEDI'"
            Case 4
                Return "GIOVEDI'"
            Case 5
                Return "VENERDI'"
            Case 6
                Return "SABATO"
            Case 7
                Return "DOMENICA"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds the print grid from a three-table join filtered by calendar, optional day and nTab on
    ''' every table. GROUP BY collapses identical slots, and rows are ordered by day then start
    ''' time.
    ''' </summary>
    Private Sub caricaGrigliaXStampa(idCal As Integer, Optional idgiorno As Object = Nothing)
        With grid
            Dim Sql As String = ""
            Sql = "SELECT tblCalendarioAttivita.daora, tblCalendarioAttivita.aora, tblAttivita.descrizione, format(tblAttivita.prezzo,'#,##0.00') as prezzo, tblCalendarioAttivita.giorno, tblAttivita.nMax " &
                " FROM tblAttivita INNER JOIN (tblCalendari INNER JOIN tblCalendarioAttivita" &
                " ON tblCalendari.id = tblCalendarioAttivita.idcalendario) ON tblAttivita.id = tblCalendarioAttivita.idattivita " &
                " WHERE tblCalendarioAttivita.idcalendario = " & idCal
            If Not IsNothing(idgiorno) Then Sql &= " AND tblCalendarioAttivita.giorno = " & idgiorno
            Sql &= " AND tblAttivita.nTab=" & nTabSelezionato & " AND tblCalendarioAttivita.nTab=" & nTabSelezionato & " AND tblCalendari.nTab=" & nTabSelezionato
            Sql &= " GROUP BY tblCalendarioAttivita.giorno, tblCalendarioAttivita.daora, tblCalendarioAttivita.aora, tblAttivita.descrizione,prezzo, tblAttivita.nMax " &
                " ORDER BY tblCalendarioAttivita.giorno,tblCalendarioAttivita.daora"
            disegnaGrigliaCalendario()
            Dim nGiorno As String = ""
            Dim nGiornoOld As String = ""
            Dim nGiornoNew As String = ""
            If Not bRsEOF(Sql) Then
                While Not rs.EOF
                    nGiorno = getNomeGiorno(rs.Fields("giorno").Value)
                    nGiornoNew = ""
                    ' The day name is written only on the first row of each day: rows for days 1,
                    ' 1, 2 show "LUNEDI'", "" and "MARTEDI'".
                    If nGiornoOld <> nGiorno Then
                        If nGiornoOld = "" Then
                            nGiornoOld = nGiorno
                        Else
                            nGiornoOld = nGiorno
                        End If
                        nGiornoNew = nGiorno
                    End If
                    .Rows.Add(nGiornoNew, rs.Fields("daora").Value, rs.Fields("aora").Value, rs.Fields("descrizione").Value, rs.Fields("prezzo").Value, rs.Fields("nmax").Value)
                    rs.MoveNext()
                End While
                chiudiConnessione()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets up the six-column print grid with the cost right-aligned and the participant limit
    ''' centred.
    ''' </summary>
    Private Sub disegnaGrigliaCalendario()
        With grid
            .SuspendLayout()
            .Rows.Clear()
            .ColumnCount = 6
            .Columns(0).HeaderText = "Giorno"
            .Columns(1).HeaderText = "Dalle"
            .Columns(2).HeaderText = "Alle"
            .Columns(3).HeaderText = "Attività"
            .Columns(4).HeaderText = "Costo"
            .Columns(5).HeaderText = "Max Partec."
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ImpostaPermessiUtenteGriglia(grid, False, False, True, True, False, False, True)
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Actions on the current day's slots, dispatched by Tag; "sposta" only opens the copy/move
    ''' panel.
    ''' </summary>
    Private Sub Toolbar2_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ToolStripButton1.Click, ToolStripButton12.Click, ToolStripButton13.Click, ToolStripButton14.Click, ToolStripButton15.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)

        Select Case Button.Tag
            Case "salva"
                salvaAttivita(cmbGiorno.SelectedIndex + 1)
            Case "annulla"
                annullaAttivita()
            Case "elimina"
                eliminaAttivita()
            Case "stampa"
                stampaCalendario(cmbGiorno.SelectedIndex + 1)
            Case "sposta"
                Frame3.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Replaces the stored slots of day nGiorno with the grid's rows: it deletes them and inserts
    ''' one record per non-blank row. Any non-Nothing bBatch skips the confirmation, message and
    ''' reload, for copiaSposta.
    ''' </summary>
    Private Sub salvaAttivita(nGiorno As Integer, Optional bBatch As Object = Nothing)
        Dim xGiorno As Integer = nGiorno
        If idCalendario = "" Then
            MsgBox("Selezionare un calendario a cui associare le attività impostate", MsgBoxStyle.Exclamation, "CALENDARIO NON SELEZIONATO")
            Exit Sub
        End If
        If IsNothing(bBatch) Then
            ' WeekdayName with Monday as first day turns day 1 into Monday's localised name,
            ' matching the grid's day numbering.
            If MsgBox("Confermare il salvataggio delle attività del calendario per il giorno '" & UCase(WeekdayName(xGiorno, False, FirstDayOfWeek.Monday)) & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If


        'per prima cosa rimuovo le voci dal giorno selezionato perché poi le ricreo
        eseguiQuery("DELETE FROM tblCalendarioAttivita where idcalendario=" & idCalendario & " and giorno=" & xGiorno & " and nTab=" & nTabSelezionato)

        Dim Sql As String = "Select * from tblCalendarioAttivita"
        With msCalendario
            apriConnessione(Sql)

            For i As Short = 0 To .RowCount - 1
                If .Item(0, i).Value <> "" Then
                    rs.AddNew()
                    rs.Fields("idcalendario").Value = idCalendario
                    ' The activity id is found by its description, with single quotes doubled so
                    ' names like "Acqua d'oro" still match.
                    rs.Fields("idattivita").Value = getCampoDaRs("tblAttivita", "descrizione='" & Replace(CStr(.Item(2, i).Value), "'", "''") & "' and nTab=" & nTabSelezionato, "id")
                    rs.Fields("giorno").Value = xGiorno
                    rs.Fields("daora").Value = FormattaInOreMinuti(.Item(0, i).Value)
                    rs.Fields("aora").Value = FormattaInOreMinuti(.Item(1, i).Value)
                    rs.Fields("nTab").Value = nTabSelezionato
                    rs.Update()
                End If
            Next

            chiudiConnessione()
        End With
        If IsNothing(bBatch) Then
            MsgBox("Salvataggio effettuato!", MsgBoxStyle.Information)
            annullaAttivita()
            aggiornaGriglia(xGiorno, idCalendario)
        End If

    End Sub

    ''' <summary>
    ''' Clears the slot grid and edit fields and re-enables day selection; nothing is written to the
    ''' database.
    ''' </summary>
    Private Sub annullaAttivita()
        cmbGiorno.Enabled = True

        bNew = False
        disegnaGriglia()
        pulisciCampiInserimento()
    End Sub

    ''' <summary>
    ''' Deletes the stored slots of the current day only; the calendar record stays.
    ''' </summary>
    Private Sub eliminaAttivita()
        If idCalendario = "" Then Exit Sub
        If MsgBox("Sei sicuro di voler eliminare il calendario per il giorno selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim Sql As String = "Delete from tblCalendarioAttivita where idcalendario = " & idCalendario & " And giorno = " & cmbGiorno.SelectedIndex + 1 & " And nTab = " & nTabSelezionato
            eseguiQuery(Sql)
            MsgBox("Calendario eliminato!", MsgBoxStyle.Information)
            disegnaGriglia()
            pulisciCampiInserimento(True)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the four-column slot grid empty; the hidden fourth column holds the database id of
    ''' loaded rows.
    ''' </summary>
    Private Sub disegnaGriglia()
        With msCalendario
            .SuspendLayout()
            .Rows.Clear()
            .RowTemplate.Height = 40
            .ColumnCount = 4
            .Columns(0).HeaderText = "Dalle"
            .Columns(1).HeaderText = "Alle"
            .Columns(2).HeaderText = "Attività"
            .Columns(3).HeaderText = "id"
            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Width = 50
            .Columns(1).Width = 50
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(3).Visible = False

            ImpostaPermessiUtenteGriglia(msCalendario, False, False, True, True, False, False, True)
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Fills the grid with the stored slots of one day ordered by start time, looking up each
    ''' activity's description by its id. When nothing matches it returns early and the grid stays
    ''' as drawn.
    ''' </summary>
    Private Sub aggiornaGriglia(strGiorno As Short, calendario As String)

        Dim Sql As String = "SELECT *  FROM tblCalendarioAttivita " _
         & " WHERE giorno = " & strGiorno & " AND idcalendario = " & calendario & " AND nTab=" & nTabSelezionato & " ORDER by daora"
        If bRsEOF(Sql) Then Exit Sub
        Dim nomeAtt As String
        With msCalendario
            While Not rs.EOF
                nomeAtt = getCampoDaRs("tblAttivita", "id=" & rs.Fields("idattivita").Value & " and nTab=" & nTabSelezionato, "descrizione")
                ScriviInGriglia(rs.Fields("daora").Value, rs.Fields("aora").Value, nomeAtt, rs.Fields("id").Value)
                rs.MoveNext()
            End While
        End With
        chiudiConnessione()
    End Sub

    ''' <summary>
    ''' Public entry for opening the form on a given calendar; setting the day index relies on
    ''' cmbGiorno_SelectedIndexChanged to fill the grid with that calendar's slots.
    ''' </summary>
    Public Sub visualizza(id As String)
        Me.Show()
        idCalendario = id
        cmbCalendario.Text = getCampoDaRs("tblCalendari", "id=" & idCalendario & " and nTab=" & nTabSelezionato, "descrizione")
        cmbGiorno.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' The sender's name minus "_chkGiorno_" gives the day number, used to find the matching box
    ''' and _imgMano_ icon.
    ''' </summary>
    Private Sub chkGiorno_CheckedChanged(sender As Object, e As EventArgs)
        Dim idOpt As Short = sender.name.ToString.Replace("_chkGiorno_", "")

        chekka(Frame3.Controls("_chkGiorno_" & idOpt), Frame3.Controls("_imgMano_" & idOpt))

    End Sub
    ''' <summary>
    ''' Both option icons are refreshed because checking one option unchecks the other.
    ''' </summary>
    Private Sub optCoSp_CheckedChanged(sender As Object, e As EventArgs) Handles _optCoSp_0.CheckedChanged, _optCoSp_1.CheckedChanged

        chekka(_optCoSp_0, _imgCoSp_0)
        chekka(_optCoSp_1, _imgCoSp_1)
    End Sub
    ''' <summary>
    ''' A click on the header row (index -1) is ignored; otherwise the row's times and activity are
    ''' copied into the edit fields for modify.
    ''' </summary>
    Private Sub msCalendario_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msCalendario.CellClick
        If e.RowIndex = -1 Then Exit Sub
        With msCalendario
            lblDalle.Text = .Item(0, e.RowIndex).Value
            lblAlle.Text = .Item(1, e.RowIndex).Value
            cmbAttivita.Text = .Item(2, e.RowIndex).Value
        End With

    End Sub

    ''' <summary>
    ''' Switching day discards unsaved grid edits and shows the selected day's stored slots.
    ''' </summary>
    Private Sub cmbGiorno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGiorno.SelectedIndexChanged
        disegnaGriglia()
        If idCalendario <> "" Then aggiornaGriglia(cmbGiorno.SelectedIndex + 1, idCalendario)
    End Sub

    Private Sub _cmdCheckOperazione_0_Click(sender As Object, e As EventArgs) Handles _cmdCheckOperazione_0.Click
        operazioneSingola(0)
    End Sub

    Private Sub _cmdCheckOperazione_1_Click(sender As Object, e As EventArgs) Handles _cmdCheckOperazione_1.Click
        operazioneSingola(1)
    End Sub

    Private Sub _cmdCheckOperazione_2_Click(sender As Object, e As EventArgs) Handles _cmdCheckOperazione_2.Click
        operazioneSingola(2)
    End Sub

    Private Sub _cmdCheckOperazione_3_Click(sender As Object, e As EventArgs) Handles _cmdCheckOperazione_3.Click
        operazioneSingola(3)
    End Sub

    Private Sub _cmdSceltaOperazione_0_Click(sender As Object, e As EventArgs) Handles _cmdSceltaOperazione_0.Click
        cmdAggiungi_Click()
    End Sub

    Private Sub _cmdSceltaOperazione_1_Click(sender As Object, e As EventArgs) Handles _cmdSceltaOperazione_1.Click
        cmdModifica_Click()
    End Sub

    Private Sub _cmdSceltaOperazione_2_Click(sender As Object, e As EventArgs) Handles _cmdSceltaOperazione_2.Click
        cmdRimuovi_Click()
    End Sub

    ''' <summary>
    ''' The selected entry's ItemData becomes the calendar id, and the current day is reloaded for
    ''' it.
    ''' </summary>
    Private Sub cmbCalendario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCalendario.SelectedIndexChanged
        idCalendario = cmbCalendario.ItemData(cmbCalendario.SelectedIndex)
        disegnaGriglia()

        aggiornaGriglia(cmbGiorno.SelectedIndex + 1, idCalendario)
    End Sub

    Private Sub btnRicercaAnnulla_Click(sender As Object, e As EventArgs) Handles btnRicercaAnnulla.Click
        Frame3.Visible = False
    End Sub

    ''' <summary>
    ''' Hands the current start and end times to frmSceltaOrario.
    ''' </summary>
    Private Sub btnRicercaCambiaOrario_Click(sender As Object, e As EventArgs) Handles btnRicercaCambiaOrario.Click
        Call frmSceltaOrario.visualizzaXCambioOrario(lblDalle.Text, lblAlle.Text)


    End Sub
#End Region
End Class
