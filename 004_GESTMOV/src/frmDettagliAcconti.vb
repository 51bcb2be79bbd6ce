''' <summary>
''' Lists the deposits recorded against bookings, rentals, entries and enrolments, for one client or
''' for all clients, across the installations checked in lstApplicazioni, optionally limited to a
''' date period. visualizza sets the client and period, fills the installation list and calls
''' aggiornaGriglia, which rebuilds msAcconti with one joined query per movement table for each
''' checked installation. Clicking a row stores its index in nRigaSelezionata, copies that row into
''' the edit fields and loads the linked movement into msMovimenti. The confirm button then rewrites
''' that deposit's amount and the movement's saldato flag, reading from the same row. cod_cli and
''' bPeriodo decide whether the client filter and the date filter apply on every reload.
''' </summary>
Friend Class frmDettagliAcconti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Zero, not Nothing, is the value that turns off the client filter in aggiungiAGriglia.
    ''' </summary>
    Private cod_cli As Long 'Contiene il cliente selezionato. Se è null visualizza tutti i clienti

    Private idprog As Short
    Private ntipo As Short
    Private nprog As Short

    ''' <summary>
    ''' Index into msAcconti of the last clicked row; the edit panel, modificaAcconto and
    ''' CaricaMovimentiGestione all read columns of this row, so it must be set before they run.
    ''' </summary>
    Private nRigaSelezionata As Integer = 0
    ''' <summary>
    ''' Becomes True only when a period is passed to visualizza or accepted in the period dialog;
    ''' caricaAcconti applies the date range only while it is True.
    ''' </summary>
    Private bPeriodo As Boolean = False

    Public Sub visualizza(Optional ByRef idcliente As Object = Nothing, Optional ByRef data1 As Object = Nothing, Optional ByRef data2 As Object = Nothing)
        Dim strNomeCliente As String
        ' If either date is missing, both pickers show today but bPeriodo stays False, so the
        ' dates are shown and not used as a filter.
        If IsNothing(data1) Or IsNothing(data2) Then
            dtPeriodo_0.Text = Now.ToShortDateString
            dtPeriodo_1.Text = Now.ToShortDateString
        Else
            dtPeriodo_0.Text = data1
            dtPeriodo_1.Text = data2
            bPeriodo = True
        End If

        If Not IsNothing(idcliente) Then
            cod_cli = idcliente

        Else
            cod_cli = 0 'Se rimane 0 visualizza tutti i clienti
        End If
        ' Checking chkSelTutto fires chkSelTutto_CheckedChanged, which passes the state on to the
        ' installation list before the first load.
        Call InizializzaOptChkImg(chkSelTutto, imgSelTutto, ImageList1, 0)
        'inizializza la lvw gestione con il codice del cliente
        strNomeCliente = getCampoDaRs("tblClienti", "cod_cli=" & cod_cli, "nome,cognome", True, Nothing)
        Me.Text = "DETTAGLI ACCONTI DEL CLIENTE: " & strNomeCliente
        Me.cmbNome.Text = strNomeCliente

        CaricaLstInstallazioni(lstApplicazioni, cod_cli, Nothing, Nothing, Nothing)
        chkSelTutto.CheckState = System.Windows.Forms.CheckState.Checked

        ' Loads the grid before Show, so msAcconti_CellClick skips loading movements while the
        ' form is still hidden.
        aggiornaGriglia()


        Me.Show()
    End Sub

    Private Sub chkSelTutto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelTutto.CheckedChanged
        chekka(chkSelTutto, imgSelTutto)
        ChekkaLstView(chkSelTutto.Checked, lstApplicazioni)
    End Sub

    Private Sub cercaCliente()
        Call cmbNome.RicercaCliente()
        ' The client code comes from the Tag of the search control's label after RicercaCliente,
        ' then the grid is reloaded with it.
        cod_cli = VuotoNumero(cmbNome.lblNome.Tag)
        aggiornaGriglia()
    End Sub

    Private Sub cmdSceltaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaAnnulla.Click
        ' Cancel just reloads the edit fields from the selected row, dropping whatever was typed.
        visualizzaModificaAcconto()

    End Sub

    Private Sub modificaAcconto()
        Dim bSaldato As Boolean
        Dim strTab As String, strCampoID As String
        Dim grd As DataGridView


        ' lblIDMovimento is filled only by visualizzaModificaAcconto, so "0" or empty means no row
        ' has been picked yet.
        If lblIDMovimento.Text = "0" OrElse lblIDMovimento.Text = "" Then
            MessageBox.Show("Selezionare un movimento dalla lista e riprovare.", "NESSUN MOVIMENTO SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        grd = msAcconti

        chiudiConn()
        ' The deposit row is matched on movement id (column 6), the old amount shown in
        ' lblAcconto, date (column 1), time (column 2) and nTab (column 8), so it must run before
        ' lblAcconto is refreshed.
        strConn = objConnessioni.strConnGenerale

            'Update dell'acconto
            eseguiQuery("UPDATE tblAcconti SET acconto='" & Replace(FormattaInEuro(txtAccontoMod.Text), "'", "''") & "' WHERE " _
        & " idpren=" & grd.Item(6, nRigaSelezionata).Value & " AND acconto='" & Replace(lblAcconto.Text, "'", "''") & "'" _
        & " AND data=#" & getFormatoData(CType(grd.Item(1, nRigaSelezionata).Value, Object), True) & "# AND ora=#" & grd.Item(2, nRigaSelezionata).Value _
        & "# AND nTab=" & grd.Item(8, nRigaSelezionata).Value)

            'Recupera tab e id del movimento relativo all'acconto
            strTab = ""
            strCampoID = ""
            ' saldato becomes True only when the new amount is not below the old one and reaches
            ' the Totale column; for example old 50, new 30 gives False, and an amount between the
            ' old one and the total also leaves False.
            bSaldato = False
            ' Column 5 holds the operation description written by aggiungiAGriglia, which selects
            ' the movement table and its id field for the second update.
            Select Case grd.Item(5, nRigaSelezionata).Value
                Case vtStrMovimenti(0, tipoMovimenti.attMovPrenotazione)
                    strTab = "tblPrenotazioni"
                    strCampoID = "idpren"
                Case vtStrMovimenti(0, tipoMovimenti.attMovNoleggio)
                    strTab = "tblNoleggi"
                    strCampoID = "idnoleggio"
                Case vtStrMovimenti(0, tipoMovimenti.attMovIngressi)
                    strTab = "tblIngressi"
                    strCampoID = "idingresso"
                Case vtStrMovimenti(0, tipoMovimenti.attMovIscrizioni)
                    strTab = "tblIscrizioni"
                    strCampoID = "id"
            End Select


            'Update del movimento relativo all'acconto
            If CDbl(txtAccontoMod.Text) < CDbl(lblAcconto.Text) Then
                bSaldato = False
            ElseIf txtAccontoMod.Text >= grd.Item(4, nRigaSelezionata).Value Then
                bSaldato = True
            End If
            eseguiQuery("UPDATE " & strTab & " SET" & " saldato=" & bSaldato & " WHERE " & strCampoID & "=" & grd.Item(6, nRigaSelezionata).Value & " AND nTab=" & grd.Item(8, nRigaSelezionata).Value)

            MessageBox.Show("Acconto modificato!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

            chiudiConn()
            ' The connection is closed before reloading, and the reload picks up both updated
            ' values.
            aggiornaGriglia()

        grd = Nothing

    End Sub
    Private Sub cmdSceltaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaConferma.Click
        modificaAcconto()
    End Sub
    Private Sub visualizzaModificaAcconto()
        With msAcconti
            ' Columns are read by position, so they must match the layout built in
            ' disegnaGrigliaAcconti.
            lblMov.Text = .Item(5, nRigaSelezionata).Value  'Movimento
            lblIDMovimento.Text = .Item(6, nRigaSelezionata).Value  'ID movimento (n. prenotazione)
            lblAcconto.Text = .Item(3, nRigaSelezionata).Value 'Acconto
            ' The new amount starts at 0 rather than the current deposit, so confirming without
            ' typing writes 0.
            txtAccontoMod.Text = 0

        End With
    End Sub

    Private Sub CaricaMovimentiGestione()
        Dim lKey As Long
        Dim strTipo As String


        With Me.msMovimenti


            .SuspendLayout()
            Call disegnagriglia(msMovimenti)
            ' These shared values are reset and set to the selected row's client, installation
            ' name and nTab before any loader runs.
            nPagam = 0
            nMov = 0
            codCliente = cod_cli
            nTempo = 0
            nTipoMov = 0

            strLstProgramma = msAcconti.Item(0, nRigaSelezionata).Value
            idLstProgramma = msAcconti.Item(8, nRigaSelezionata).Value

            ' Held True only while the selected movement is loaded, then cleared at 173.
            bNonEseguireQueryData = True

            lKey = CLng(msAcconti.Item(6, nRigaSelezionata).Value)
            strTipo = CStr(msAcconti.Item(5, nRigaSelezionata).Value)


            Select Case strTipo
                ' Each case accepts either the description text or the numeric type code as a
                ' string, since column 5 may carry either.
                Case vtStrMovimenti(0, tipoMovimenti.attMovPrenotazione), CStr(tipoMovimenti.attMovPrenotazione)

                    CaricaPrenotazioniAccessori(msMovimenti, lKey)

                Case vtStrMovimenti(0, tipoMovimenti.attMovNoleggio), CStr(tipoMovimenti.attMovNoleggio)
                CaricaNoleggi(msMovimenti, lKey)
                Case vtStrMovimenti(0, tipoMovimenti.attMovIngressi), CStr(tipoMovimenti.attMovIngressi)
                    CaricaIngressi(msMovimenti, lKey)
                Case vtStrMovimenti(0, tipoMovimenti.attMovIscrizioni), CStr(tipoMovimenti.attMovIscrizioni)
                    CaricaAttivita(msMovimenti, lKey, Nothing)
            End Select


            bNonEseguireQueryData = False
            ' Removes empty rows left at the end of msMovimenti once loading is done.
            RimuoviUltimeRigheVuote(Me.msMovimenti)
            .ResumeLayout()

        End With
    End Sub


    Private Sub txtAccontoMod_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAccontoMod.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ControllaInserimentoEuro(KeyAscii, txtAccontoMod)
        eventArgs.KeyChar = Chr(KeyAscii)
        ' ControllaInserimentoEuro receives KeyAscii by reference; when it sets it to 0 the key is
        ' rejected and Handled stops the character from being typed.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtAccontoMod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAccontoMod.Leave
        ControllaEuroInserito(txtAccontoMod)
    End Sub

    Private Sub frmDettagliAcconti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call fgen.mdlGrafica.impostaSfondo(Me, strTabSelezionato)

        ' The search button inside cmbNome is wired here at runtime, not through a Handles clause.
        AddHandler cmbNome.btnCerca.Click, AddressOf cmbNome_Click
    End Sub

    Private Sub cmbNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cercaCliente()
    End Sub


    Private Sub disegnaGrigliaAcconti()
        With Me.msAcconti
            .SuspendLayout()

            ' Leaves exactly one blank row; aggiungiAGriglia always writes into the last row and
            ' then appends a fresh blank one.
            .Rows.Clear()
            .RowCount = 1
            .ColumnCount = 9

            .Columns(0).HeaderText = "Gestione"
            .Columns(1).HeaderText = "Data"
            .Columns(2).HeaderText = "Ora"
            .Columns(3).HeaderText = "Acconto"
            .Columns(4).HeaderText = "Totale"
            .Columns(5).HeaderText = "Operazione"
            .Columns(6).HeaderText = "N. Pren"
            ' Hidden columns 7 and 8 carry the program value and the installation nTab used by
            ' later updates and loads.
            .Columns(7).Visible = False
            .Columns(8).Visible = False

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ResumeLayout()
        End With


    End Sub

    ''' <summary>
    ''' Adds to msAcconti every deposit of one movement type for the installation at index nApp,
    ''' joining the deposits with their movement table and with tblTotali on nTab and movement id.
    ''' </summary>
    Private Sub aggiungiAGriglia(ByVal nProg As Integer, ByVal nApp As Integer, ByVal tbl As String, ByVal campo As String, ByVal tmpTipo As String)
        Dim strSQL As String
        Dim strAddSQL As String
        Dim i As Integer
        ' tmpTipo filters both the deposit and total rows, so totals of other movement types
        ' sharing the same id are not joined in.
        strSQL = "SELECT DISTINCT tblAcconti.*, " & tbl & ".saldato, tblTotali.totale " _
            & "FROM tblTotali INNER JOIN (" & tbl _
            & " INNER JOIN tblAcconti ON (tblAcconti.nTab = " & tbl & ".nTab) AND (" & tbl _
            & "." & campo & " = tblAcconti.idpren)) ON (tblTotali.nTab = tblAcconti.nTab)" _
            & " AND (tblTotali.idpren = tblAcconti.idpren) " _
            & "WHERE tblAcconti.ntipo=" & tmpTipo & " And tblTotali.ntipo=" & tmpTipo _
            & " AND tblAcconti.nTab=" & lstApplicazioni.Items(nApp).Tag
        strAddSQL = ""
        ' With cod_cli = 0 the client conditions are left out and every client's deposits are
        ' listed.
        If cod_cli <> 0 Then
            strAddSQL = " AND tblAcconti.cod_cli=" & cod_cli & " AND " & tbl & ".cod_cli=" & cod_cli & " AND tblTotali.cod_cli=" & cod_cli
        End If
        ' The date range applies only when bNonEseguireQueryData is False, which caricaAcconti
        ' sets from bPeriodo.
        If Not bNonEseguireQueryData Then
            strAddSQL = strAddSQL & " AND (tblAcconti.data >= #" & getFormatoData(dtPeriodo_0.Text, True) & "#  AND " _
                            & "tblAcconti.data <= #" & getFormatoData(dtPeriodo_1.Text, True) & "#)"
        End If
        ' Rows come out grouped by movement id, then in date and time order.
        strSQL = strSQL & strAddSQL & " order by tblAcconti.idpren,tblAcconti.data,tblAcconti.ora,tblAcconti.ntipo desc"
        With Me.msAcconti
            ' bRsEOF runs the query; the loop then reads the shared recordset rs.
            If Not bRsEOF(strSQL, False) Then
                If Err.Number = 0 Then
                    Do While Not rs.EOF
                        ' The target is always the trailing blank row: with RowCount 3, rows 0 and
                        ' 1 are filled and row 2 is written next.
                        i = .RowCount - 1

                        .Item(0, i).Value = lstApplicazioni.Items(nApp).Text  'Gestione
                        .Item(1, i).Value = getFormatoData(CType(rs.Fields("data").Value, Object), Nothing)  'Data
                        .Item(2, i).Value = FormattaInOreMinuti(CStr(rs.Fields("ora").Value), True)   'Ora
                        .Item(3, i).Value = rs.Fields("acconto").Value 'Acconto
                        .Item(4, i).Value = rs.Fields("totale").Value   'Totale
                        .Item(5, i).Value = vtStrMovimenti(0, rs.Fields("ntipo").Value)  'Movimento
                        .Item(6, i).Value = rs.Fields("idpren").Value   'ID movimento (n. prenotazione)
                        .Item(7, i).Value = nProg   'Prossimo programma
                        .Item(8, i).Value = lstApplicazioni.Items(nApp).Tag 'nTab

                        .Rows(i).Height = 40

                        ' The operation cell is coloured by the movement's saldato flag, so paid
                        ' and unpaid movements can be told apart.
                        .Item(5, i).Style.BackColor = IIf(rs.Fields("saldato").Value, colSaldato, colNonSaldato)

                        .RowCount = .RowCount + 1
                        rs.MoveNext()

                    Loop
                End If
                ' Any error raised while filling is cleared so later loads start clean.
                Err.Clear()
            End If
        End With
    End Sub

    Private Sub caricaAcconti()
        Dim i As Integer
        ' The flag is inverted from bPeriodo for the duration of the load and reset to False at
        ' the end.
        bNonEseguireQueryData = Not bPeriodo
        With Me.msAcconti
            .SuspendLayout()
            strConn = objConnessioni.strConnGenerale
            ' Rows are added only when bTabelleAcconti returns True; otherwise the grid keeps its
            ' single blank row.
            If bTabelleAcconti(strConn) Then

                chiudiConn()

                ' Each checked installation is queried four times, once per movement table, in
                ' this fixed order.
                For i = 0 To lstApplicazioni.Items.Count - 1
                    If lstApplicazioni.Items(i).Checked = True Then


                        aggiungiAGriglia(1, i, "tblPrenotazioni", "idpren", tipoMovimenti.attMovPrenotazione)

                        aggiungiAGriglia(1, i, "tblNoleggi", "idnoleggio", tipoMovimenti.attMovNoleggio)

                        aggiungiAGriglia(1, i, "tblIngressi", "idingresso", tipoMovimenti.attMovIngressi)

                        aggiungiAGriglia(1, i, "tblIscrizioni", "id", tipoMovimenti.attMovIscrizioni)
                    End If
                Next


            End If
            ' Drops the trailing blank row; with 3 deposits RowCount goes from 4 to 3, while with
            ' none it stays 1, leaving one empty row.
            If .RowCount > 1 Then .RowCount = .RowCount - 1

            .ResumeLayout()
        End With
        bNonEseguireQueryData = False


    End Sub
    Private Sub lstApplicazioni_BeforeLabelEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstApplicazioni.BeforeLabelEdit
        ' Item captions cannot be renamed by the user.
        eventArgs.CancelEdit = True
    End Sub


    Private Sub lstApplicazioni_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstApplicazioni.DoubleClick
        If Me.lstApplicazioni.FocusedItem Is Nothing Then Exit Sub
        ' A double click toggles the check box of the focused item without reloading the grid.
        Me.lstApplicazioni.FocusedItem.Checked = Not (Me.lstApplicazioni.FocusedItem.Checked)
    End Sub


    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click
        Dim itmX As ToolStripItem = CType(eventSender, ToolStripItem)
        ' Buttons tagged "ricerca", "modifica", "elimina" and "stamparicevuta" match a case with
        ' no body and do nothing.
        Select Case itmX.Tag
            Case "aggiorna"
                Call aggiornaGriglia()
            Case "ricerca"
            Case "modifica"
            Case "elimina"
            Case "stamparicevuta"
            Case "stampavisualizzati"
                stampaVisualizzati()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub
    Private Sub aggiornaGriglia()
        Dim attesa As New frmAttesa
        attesa.visualizza(tipoAttesa.Caricamento, "")

        ' The grid is rebuilt from the currently checked items before the installation list is
        ' reloaded below.
        disegnaGrigliaAcconti()
        caricaAcconti()
        ' With no client name the list is loaded by idprog, otherwise by cod_cli.
        If Trim(cmbNome.Text) = "" Then
            CaricaLstInstallazioni(lstApplicazioni, Nothing, idprog, True, Nothing)
        Else
            CaricaLstInstallazioni(lstApplicazioni, cod_cli, Nothing, True, Nothing)
        End If

        ' The summary grid is emptied because the selected row no longer refers to the new grid
        ' contents.
        msRiepilogo.Rows.Clear()
        attesa.chiudi()
        attesa.Dispose()

    End Sub
    Private Sub stampaVisualizzati()
        Dim strTit As String

        strTit = "DETTAGLI ACCONTI DAL " & dtPeriodo_0.Text & " AL " & dtPeriodo_1.Text

        Call StampaGriglia(msAcconti, strTit, componiStrFiltri(), False, True)
    End Sub

    Private Function componiStrFiltri() As String
        Dim strRet As String
        Dim i As Int16
        Dim strApp As String = ""
        ' Counts are compared so that a full selection prints "TUTTE" rather than every name.
        If lstApplicazioni.CheckedItems.Count = lstApplicazioni.Items.Count Then
            'Inserita tutta la lista quindi è inutile aggiungerlo al filtro
            strApp = "Gestione: TUTTE - "
        Else
            For i = 0 To lstApplicazioni.CheckedItems.Count - 1
                strApp = strApp & lstApplicazioni.CheckedItems(i).Text & ", "
            Next
            ' The trailing ", " is two characters, the count passed to getStringaSenzaFinale; with
            ' A and B checked and no client the result is "Gestione: A, B - Cliente: TUTTI - ".
            strApp = "Gestione: " & getStringaSenzaFinale(strApp, 2) & " - "
        End If

        If cmbNome.Text <> "" Then
            strApp = strApp & "Cliente: " & Me.cmbNome.Text & " - "
        Else
            strApp = strApp & "Cliente: TUTTI - "
        End If

        strRet = strApp
        Return strRet
    End Function

    Private Sub msMovimenti_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msMovimenti.CellClick
        ' Row index -1 is the header row, which has no data.
        If e.RowIndex = -1 Then Exit Sub
        ClickMovimenti(e.RowIndex, msMovimenti, msRiepilogo)
    End Sub

    Private Sub msRiepilogo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msRiepilogo.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ClickRiepilogo(e.RowIndex, Me, msRiepilogo, idprog, ntipo)
    End Sub
    Private Sub msAcconti_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msAcconti.CellClick
        If e.RowIndex = -1 Then Exit Sub

        nRigaSelezionata = e.RowIndex

        visualizzaModificaAcconto()

        ' Movements load only once the form is visible, then the first movement row is passed to
        ' ClickMovimenti to fill the summary.
        If Me.Visible Then
            CaricaMovimentiGestione()
            ClickMovimenti(0, msMovimenti, msRiepilogo)
        End If
    End Sub

    Private Sub btnRicercaCambioPeriodo_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaCambioPeriodo.Click
        Dim newFP As New GEST_MOV.frmCambioPeriodo

        With newFP
            ' bPeriodo is set only when the dialog returns True; the grid is reloaded either way.
            If .Visualizza(dtPeriodo_0.Text, dtPeriodo_1.Text, "", "", True, False) Then bPeriodo = True
        End With

        aggiornaGriglia()
    End Sub

End Class
