' Lists a customer's account movements, such as orders, rentals, entries and activities, filtered
' by period, movement type, status, payment, the checked managements and optionally one customer.
' There are two views: a detailed view with one row per movement, and a general view with one
' totals row per management. visualizza restores the saved filters and shows the form as a dialog.
' The Shown event and every filter change then call aggiornaGriglia, which copies the filters into
' shared module variables through ControllaFiltri and fills the grid and the total labels.
' Clicking a row stores its booking, customer, type and program in the tmp fields, which the
' payment, deposit-detail and receipt actions read.
Option Strict Off
Option Explicit On

Imports ADODB

Friend Class frmMovimenti
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True selects the general view, with one row per management. False selects the detailed view.
	''' The flag decides which grid layout is drawn, which filter panels are enabled and how totals
	''' are computed.
	''' </summary>
	Private bVistaGenerale As Boolean

	' Variabile usata per la stampa di una singola ricevuta dettagliata
    Dim tmpStrTipo As String = ""
    ''' <summary>
    ''' Customer code of the clicked detailed row, taken from the row's Tag. It is empty until a row
    ''' is clicked and is cleared on every refresh.
    ''' </summary>
    Dim tmpIDClienteDett As String = ""
    ''' <summary>
    ''' When True, credit movements are also loaded for each management in the detailed view. It is
    ''' toggled by movimentiCredito.
    ''' </summary>
    Dim tmpMostraMovCredito As Boolean = False
    Dim tmpNTipo As String = ""
    Dim tmpIDProg As String = ""
    Dim tmpIDPren As String = ""
    ''' <summary>
    ''' Row index of the last clicked detailed row; stampaRicevuta reads its columns 9 to 13.
    ''' </summary>
    Dim tmpNRiga As Integer = 0
    ''' <summary>
    ''' Customer code as a string. An empty string or "0" means no customer filter; ControllaFiltri
    ''' turns it into codCliente.
    ''' </summary>
    Private idClienteCorrente As String = ""

	' Visualizza la form
    Public Sub visualizza(ByVal id As Long, ByVal nTabSelezionato As Integer)
        '** cerca impostazioni utente salvati se ce ne sono
        mdlImpostazioniUtente.CaricaImpostazioniChiusura()
        ' This overwrites idClienteCorrente from the saved settings; below, a saved client other
        ' than "0" is used only when no id argument is passed.
        inizializzaImpostazioni()

        ' The grid layout and the view-dependent panels are set before any data is loaded, so
        ' later loads find the right columns.
        mdlXQuery.disegnaGriglia(msMovimenti)
        Call CambiaFormXVista()

        ' A saved customer is used only when the caller passed 0. For example, id 0 with a saved
        ' "125" loads customer 125, while id 40 always wins.
        If id = 0 AndAlso idClienteCorrente <> "0" Then
            id = CLng(idClienteCorrente)
        End If
        If id <> 0 Then
            idClienteCorrente = CStr(id)
            cmbNome.Text = getCampoDaRs("tblClienti", "cod_cli=" & id, "nome,cognome", True, Nothing)
        End If

        Dim lstItem As ListViewItem
        ' Tab preselection only adds to the managements restored from settings; it never unchecks
        ' them.
        If nTabSelezionato <> 0 Then
            For Each lstItem In lstApplicazioni.Items
                If lstItem.Tag = nTabSelezionato Then lstItem.Checked = True
            Next
        End If

        ' The form is not visible yet, so aggiornaGriglia returns at once here. The real first
        ' load comes from the Shown handler once ShowDialog displays the form.
        aggiornaGriglia()

        Me.BringToFront()
        ' The call blocks until the form closes, so visualizza returns only after FormClosing has
        ' run.
        Me.ShowDialog()
    End Sub

    Private Sub chkSelTutto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelTutto.CheckedChanged
        Dim bCheck As Boolean

        ' chekka gets the checkbox and its image before the list is updated.
        Call chekka(chkSelTutto, imgSelTutto)

        If chkSelTutto.CheckState Then
            bCheck = True
        Else
            bCheck = False
        End If

        ' Checking or unchecking every item fires no refresh here; the grid updates on the next
        ' explicit aggiornaGriglia.
        For intI As Short = 0 To lstApplicazioni.Items.Count - 1
            lstApplicazioni.Items.Item(intI).Checked = bCheck
        Next intI

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause; it is wired to the search button inside cmbNome in the
    ''' Load event.
    ''' </summary>
    Private Sub cmbNome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call cercaCliente()
    End Sub

    Private Sub cercaCliente()
        ' After the customer search, the chosen code is read from the Tag of cmbNome.lblNome and
        ' passed through VuotoNumero before the grid reloads for that customer.
        cmbNome.RicercaCliente()
        idClienteCorrente = VuotoNumero(CStr(cmbNome.lblNome.Tag))
        Call aggiornaGriglia()
    End Sub

	Private Sub cmdRicercaDettagliAcconti_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaDettagliAcconti.Click
		
		' Both fields are filled only by clicking a detailed row, and aggiornaGriglia clears them.
		' Without a selection the button does nothing.
		If tmpIDPren <> "" And tmpIDClienteDett <> "" Then
			Dim frmDettagliAcconti As New frmDettagliAcconti
			frmDettagliAcconti.visualizza(tmpIDClienteDett, dtPeriodo_0.Text, dtPeriodo_1.Text)
		End If
	End Sub
	
	Private Sub cmdRicercaSalda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaSalda.Click

        If tmpIDPren <> "" And tmpIDClienteDett <> "" Then
            Dim frmPagamento As New frmAcconti
            ' The stored strings are converted back to numbers, with tmpIDProg as a Short, to
            ' match frmAcconti.visualizza.
            frmPagamento.visualizza(CInt(tmpIDPren), CInt(tmpIDClienteDett), tmpNTipo, CShort(tmpIDProg), Nothing)
        End If

    End Sub

	Private Sub frmMovimenti_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' The filters are copied into objConfigPersonali first, so SalvaImpostazioniChiusura
		' persists them. If the user answers No, the previous values in objConfigPersonali are
		' persisted unchanged.
		Call SalvaImpostazioni()
        'salva impostazioni utente
        mdlImpostazioniUtente.SalvaImpostazioniChiusura()

	End Sub

    Private Sub frmMovimenti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call impostaSfondo(Me, strTabSelezionato)

        ' Connects the search button inside the cmbNome control to cercaCliente through
        ' cmbNome_Click.
        AddHandler cmbNome.btnCerca.Click, AddressOf cmbNome_Click

        panMovimentiPagamenti.BackColor = Color.Transparent
        panTipoIngresso.BackColor = Color.Transparent
        panStato.BackColor = Color.Transparent
        panTempistiche.BackColor = Color.Transparent

    End Sub

    Private Sub frmMovimenti_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call aggiornaGriglia()
    End Sub

    Private Sub SalvaImpostazioni()
        Dim lstItem As ListViewItem
        ' Answering No leaves objConfigPersonali untouched.
        If MessageBox.Show("Salvare i filtri di ricerca impostati per la prossima apertura?", _
                           "CONFERMA SALVATAGGIO FILTRI", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        objConfigPersonali.dDal = dtPeriodo_0.Text
        objConfigPersonali.dAl = dtPeriodo_1.Text
        objConfigPersonali.nMov = cmbTipoMovimento.SelectedIndex
        objConfigPersonali.nPagam = cmbPagamenti.SelectedIndex
        objConfigPersonali.nStato = cmbStatoPrenotazioni.SelectedIndex
        objConfigPersonali.nTempo = cmbTempistiche.SelectedIndex
        objConfigPersonali.nOrdine = cmbTipo.SelectedIndex
        objConfigPersonali.nIngresso = cmbTipoIngresso.SelectedIndex
        objConfigPersonali.idcli = idClienteCorrente

        objConfigPersonali.lstTab = ""
        ' Checked managements are stored as their Tags, each followed by ";". Tags 3 and 7 give
        ' "3;7;", which inizializzaImpostazioni splits back apart.
        For Each lstItem In lstApplicazioni.CheckedItems
            objConfigPersonali.lstTab = objConfigPersonali.lstTab & lstItem.Tag & ";"
        Next

        objConfigPersonali.bMostraCredito = tmpMostraMovCredito
        objConfigPersonali.bVistaGenerale = bVistaGenerale

    End Sub

    Private Sub inizializzaImpostazioni()
        ' The management list must be loaded before the saved tab list is applied below, because
        ' matching works against the items' Tags.
        Call InizializzaOptChkImg(chkSelTutto, imgSelTutto, ImageList1, 0)
        Call CaricaLstInstallazioni(lstApplicazioni, Nothing, Nothing, Nothing, Nothing)

        dtPeriodo_0.Text = objConfigPersonali.dDal
        dtPeriodo_1.Text = objConfigPersonali.dAl
        ' Setting SelectedIndex fires the combo handlers, but aggiornaGriglia ignores them while
        ' the form is still hidden.
        cmbTipoMovimento.SelectedIndex = objConfigPersonali.nMov
        cmbPagamenti.SelectedIndex = objConfigPersonali.nPagam
        cmbStatoPrenotazioni.SelectedIndex = objConfigPersonali.nStato
        cmbTempistiche.SelectedIndex = objConfigPersonali.nTempo
        cmbTipo.SelectedIndex = objConfigPersonali.nOrdine
        cmbTipoIngresso.SelectedIndex = objConfigPersonali.nIngresso
        idClienteCorrente = objConfigPersonali.idcli

        If Not String.IsNullOrEmpty(objConfigPersonali.lstTab) Then
            Dim strArrFiltri() As String
            Dim i, j As Short
            ' The trailing ";" yields a final empty element. Splitting "3;7;" gives "3", "7" and
            ' "", and the empty entry is skipped.
            strArrFiltri = Split(objConfigPersonali.lstTab, ";")
            For i = 0 To UBound(strArrFiltri)
                If Not String.IsNullOrEmpty(strArrFiltri(i)) Then
                    For j = 0 To lstApplicazioni.Items.Count - 1
                        ' Matching is by Tag, so a saved management that is no longer in the list
                        ' is ignored.
                        If lstApplicazioni.Items.Item(j).Tag = strArrFiltri(i) Then
                            lstApplicazioni.Items.Item(j).Checked = True
                        End If
                    Next j
                End If
            Next i
        End If

        tmpMostraMovCredito = objConfigPersonali.bMostraCredito
        ' Only the button text follows the saved credit flag; the button's checked look is changed
        ' only by movimentiCredito.
        Call CambiaLabelCredito(objConfigPersonali.bMostraCredito)

        bVistaGenerale = objConfigPersonali.bVistaGenerale
    End Sub

    Private Sub cmbStatoPrenotazioni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatoPrenotazioni.SelectedIndexChanged
        Call aggiornaGriglia()
    End Sub

    Private Sub cmbPagamenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPagamenti.SelectedIndexChanged
        Call aggiornaGriglia()
    End Sub

    Private Sub cmbTempistiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTempistiche.SelectedIndexChanged
        Call aggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles cmbTipo, the order status combo used for nTipoPren.
    ''' </summary>
    Private Sub cmbStato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipo.SelectedIndexChanged
        Call aggiornaGriglia()
    End Sub

    Private Sub cmbTipoMovimento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoMovimento.SelectedIndexChanged
        ' In the general view all three panels stay disabled, as CambiaFormXVista sets them.
        If bVistaGenerale = False Then
            ' Index 1, orders, enables the timing and status filters; index 3, entries, enables
            ' the entry-type filter. ControllaFiltri reads those combos only for the same indexes.
            panTempistiche.Enabled = (cmbTipoMovimento.SelectedIndex = 1)
            panStato.Enabled = (cmbTipoMovimento.SelectedIndex = 1)
            panTipoIngresso.Enabled = (cmbTipoMovimento.SelectedIndex = 3)
        End If
        Call aggiornaGriglia()
    End Sub

    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        Call aggiornaGriglia()
    End Sub

    Private Sub lstApplicazioni_BeforeLabelEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstApplicazioni.BeforeLabelEdit
        ' Cancelling stops the user from renaming managements, whose Text is used as
        ' strLstProgramma and as the row label.
        eventArgs.CancelEdit = True
    End Sub

	
	Private Sub lstApplicazioni_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstApplicazioni.DoubleClick
        ' FocusedItem can be Nothing when the list has no focused item.
        If Not lstApplicazioni.FocusedItem Is Nothing Then
            lstApplicazioni.FocusedItem.Checked = Not lstApplicazioni.FocusedItem.Checked
        End If
	End Sub

    ''' <summary>
    ''' nTipoMov comes from cmbTipoMovimento through ControllaFiltri. Index 0 runs all four loaders
    ''' in sequence into the same grid, and indexes 1 to 4 run one loader each.
    ''' </summary>
    Private Sub controllaTipiMov()
        Select Case nTipoMov
            Case 0
                Call CaricaPrenotazioniAccessori(msMovimenti, Nothing)
                Call CaricaNoleggi(msMovimenti, Nothing)
                Call CaricaIngressi(msMovimenti, Nothing)
                Call CaricaAttivita(msMovimenti, Nothing, Nothing)
            Case 1
                Call CaricaPrenotazioniAccessori(msMovimenti, Nothing)
            Case 2
                Call CaricaNoleggi(msMovimenti, Nothing)
            Case 3
                Call CaricaIngressi(msMovimenti, Nothing)
            Case 4
                Call CaricaAttivita(msMovimenti, Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Sums the grid's amount columns into the four total labels. The columns depend on the view.
    ''' In the general view, column 1 is the total, 2 deposits, 3 balance and 5 discounts, the
    ''' layout getContabilita writes.
    ''' </summary>
    Private Sub calcolaTotali()
        Dim nTotale As Double = 0
        Dim nAcconti As Double = 0
        Dim nSaldo As Double = 0
        Dim nAbbuoni As Double = 0
        Dim i As Integer
        With msMovimenti

            If .RowCount > 0 Then
                If bVistaGenerale = False Then
                    For i = 0 To .RowCount - 1
                        'TOTALE
                        If CDbl(.Item(7, i).Value) = 0 Then
                            If .Item(5, i).Value <> "" Then
                                nTotale = nTotale + CDbl(.Item(5, i).Value)
                            End If
                        Else
                            nTotale = nTotale + CDbl(.Item(7, i).Value)
                        End If

                        'SALDO
                        If .Item(4, i).Value <> "" Then
                            nSaldo = nSaldo + CDbl(.Item(4, i).Value)
                        End If

                        'ABBUONO
                        If .Item(14, i).Value <> "" Then
                            nAbbuoni = nAbbuoni + CDbl(.Item(14, i).Value)
                        End If
                    Next i
                Else
                    For i = 0 To .RowCount - 1

                        'TOTALE
                        If .Item(1, i).Value <> "" Then
                            nTotale = nTotale + CDbl(.Item(1, i).Value)
                        End If

                        'ACCONTI
                        If .Item(2, i).Value <> "" Then
                            nAcconti = nAcconti + CDbl(.Item(2, i).Value)
                        End If

                        'SALDO
                        If .Item(3, i).Value <> "" Then
                            nSaldo = nSaldo + CDbl(.Item(3, i).Value)
                        End If

                        'ABBUONO
                        If .Item(5, i).Value <> "" Then
                            nAbbuoni = nAbbuoni + CDbl(.Item(5, i).Value)
                        End If
                    Next i
                End If
            End If


            lblTotale.Text = FormattaInEuro(nTotale)
            lblAcconti.Text = FormattaInEuro(nAcconti)
            lblSaldo.Text = FormattaInEuro(nSaldo)
            lblAbbuoni.Text = FormattaInEuro(nAbbuoni)
        End With

    End Sub

    Private Sub aggiornaGriglia()
        ' Filter handlers fire while settings are restored before the form is shown; this guard
        ' turns those calls into no-ops.
        If Me.Visible = False Then Exit Sub

        Dim frmX As New frmAttesa

        ' A wait form stays open during the load and is closed at the end of this method.
        frmX.visualizza(tipoAttesa.Aggiornamento, "")

        Dim nRow, nCol As Integer

        With msMovimenti
            Application.DoEvents()
            .SuspendLayout()
            .Rows.Clear()
            ' The stored selection is cleared together with the rows, so the payment and deposit
            ' buttons stop working until a new row is clicked.
            tmpIDClienteDett = ""
            tmpIDProg = ""
            tmpNTipo = ""
            tmpStrTipo = ""

            ' These shared totals are accumulated by the loaders during the detailed load and then
            ' shown in the labels.
            totaleMovimenti = 0
            totaleSaldo = 0
            totaleAbbuono = 0

            If bVistaGenerale = False Then
                Call disegnaGriglia(msMovimenti)
            Else
                Call disegnaGrigliaGenerale(msMovimenti)
            End If

            ' The filters must be copied into the shared variables before any loader or
            ' getContabilita runs, because those routines read them.
            Call ControllaFiltri()

            If bVistaGenerale = False Then
                ' Each loader reads the current management from strLstProgramma and
                ' idLstProgramma, so both are set before the loaders are called for each checked
                ' item.
                For nCol = 0 To lstApplicazioni.CheckedItems.Count - 1
                    strLstProgramma = lstApplicazioni.CheckedItems.Item(nCol).Text
                    idLstProgramma = CShort(lstApplicazioni.CheckedItems.Item(nCol).Tag)

                    If tmpMostraMovCredito Then CaricaMovimentiCredito(msMovimenti)

                    Call controllaTipiMov()
                Next nCol


                If .RowCount > 0 Then
                    ' A trailing row with an empty first cell is dropped, but only when another
                    ' row remains, so the grid never ends up with no rows.
                    If .Item(0, .RowCount - 1).Value = "" And .RowCount > 1 Then
                        .Rows.RemoveAt(.RowCount - 1)
                    End If
                End If

                lblSaldo.Text = FormattaInEuro(totaleSaldo)
                lblTotale.Text = FormattaInEuro(totaleMovimenti)
                ' Deposits are derived rather than loaded; a row's balance leaves discounts out.
                ' Total 500 and balance 150 give deposits of 350.
                lblAcconti.Text = FormattaInEuro(totaleMovimenti - totaleSaldo)
                lblAbbuoni.Text = FormattaInEuro(totaleAbbuono)
            Else
                ' The general view uses exactly one row per checked management; getContabilita
                ' fills row nRow for the nRow-th checked item.
                .RowCount = lstApplicazioni.CheckedItems.Count

                strConn = objConnessioni.strConnGenerale
                ' The per-management rows are filled only when bTabelleAcconti returns True for
                ' the general connection string. Otherwise they keep only the row count set above.
                If bTabelleAcconti(strConn) Then
                    chiudiConn()
                    For nRow = 0 To lstApplicazioni.CheckedItems.Count - 1

                        strLstProgramma = lstApplicazioni.CheckedItems.Item(nRow).Text
                        idLstProgramma = CShort(lstApplicazioni.CheckedItems.Item(nRow).Tag)

                        ' A customer code of 0 calls getContabilita without the customer argument,
                        ' so no cod_cli condition is added to its queries.
                        If VuotoNumero(idClienteCorrente) = 0 Then
                            getContabilita(lstApplicazioni.CheckedItems.Item(nRow).Text, nRow)
                        Else
                            getContabilita(lstApplicazioni.CheckedItems.Item(nRow).Text, nRow, idClienteCorrente)
                        End If
                    Next nRow
                End If

                If .RowCount > 0 Then
                    If .Item(0, .RowCount - 1).Value = "" And .RowCount > 1 Then
                        .Rows.RemoveAt(.RowCount - 1)
                    End If
                End If

                Call calcolaTotali()
            End If

            ' The summary grid is emptied on every refresh because it describes the previously
            ' clicked row.
            msRiepilogo.Rows.Clear()

            .ResumeLayout()

            ' This shows the row count after the trailing empty row has been removed.
            lblTotMovimenti.Text = CStr(.RowCount)
        End With

		frmX.chiudi()
		
	End Sub

    ''' <summary>
    ''' Fills one general-view row with three sums for the period: the deposits in tblAcconti, and
    ''' the totals and discounts in tblTotali for bookings that have a deposit in the period. Each
    ''' result is read from the shared recordset rs after bRsEOF, passed through Nullo and
    ''' VuotoNumero, and added to whatever the cell already holds.
    ''' </summary>
    Private Sub getContabilita(ByRef strApp As String, ByVal nR As Integer, Optional ByRef idcliente As Object = Nothing)
        Dim filtro As String
        filtro = ""
        Dim nAcconti As Double = 0
        Dim nTotale As Double = 0
        Dim nAbbuoni As Double = 0
        Dim strSql As String = ""
        Dim strDataDa, strDataA As String
        Dim filtroTipo As String = ""
        strDataDa = getFormatoData(dtPeriodo_0.Text, True)
        strDataA = getFormatoData(dtPeriodo_1.Text, True)

        With msMovimenti
            .Rows(nR).Height = 40
            .Item(0, nR).Value = strApp
            ' When idcliente is passed, all three queries are limited to that customer.
            If Not IsNothing(idcliente) Then
                filtro = filtro & " and cod_cli=" & Val(idcliente)
            End If

            ' Type 0, all movements, adds no ntipo condition. The condition is appended after each
            ' query's closing date clause, so in the tblTotali queries it applies to the outer
            ' table, not the subquery.
            Select Case nTipoMov
                Case 1 'ORDINI
                    filtroTipo = " AND ntipo=" & tipoMovimenti.PRENOTAZIONE
                Case 2 'NOLEGGI
                    filtroTipo = " AND ntipo=" & tipoMovimenti.NOLEGGIO
                Case 3 'INGRESSI
                    filtroTipo = " AND ntipo=" & tipoMovimenti.INGRESSO
                Case 4 'ATTIVITA' / CORSI
                    filtroTipo = " AND ntipo=" & tipoMovimenti.ISCRIZIONE_ATTIVITA
            End Select

            strSql = "SELECT SUM(acconto) FROM tblAcconti " & _
                     " WHERE nTab=" & idLstProgramma & filtro & _
                     " AND (tblAcconti.data >= #" & strDataDa & "# AND tblAcconti.data <= #" & strDataA & "#)"
            If Not bRsEOF(strSql & filtroTipo, False) Then
                nAcconti = nAcconti + CDbl(VuotoNumero(Nullo(rs.Fields(0))))
            End If


            ' A booking's total counts when it has any deposit dated in the period, even if the
            ' booking itself falls outside it.
            strSql = "SELECT SUM(totale) FROM tblTotali " & _
                     " WHERE nTab=" & idLstProgramma & filtro & _
                     " AND idpren IN " & _
                     " (SELECT idpren FROM tblAcconti " & _
                     " WHERE tblAcconti.data >= #" & strDataDa & "# AND tblAcconti.data <= #" & strDataA & "# AND nTab=" & idLstProgramma & ")"
            If Not bRsEOF(strSql & filtroTipo, False) Then
                nTotale = nTotale + CDbl(VuotoNumero(Nullo(rs.Fields(0))))
            End If

            strSql = "SELECT SUM(abbuono) FROM tblTotali " & _
                     " WHERE nTab=" & idLstProgramma & filtro & _
                     " AND idpren IN " & _
                     " (SELECT idpren FROM tblAcconti " & _
                     " WHERE tblAcconti.data >= #" & strDataDa & "# AND tblAcconti.data <= #" & strDataA & "# AND nTab=" & idLstProgramma & ")"
            If Not bRsEOF(strSql & filtroTipo, False) Then
                nAbbuoni = nAbbuoni + CDbl(VuotoNumero(Nullo(rs.Fields(0))))
            End If

            .Item(1, nR).Value = FormattaInEuro(nTotale + CDbl(VuotoNumero(CStr(.Item(1, nR).Value))))
            .Item(2, nR).Value = FormattaInEuro(nAcconti + CDbl(VuotoNumero(CStr(.Item(2, nR).Value))))
            ' Balance is the total minus deposits and discounts. A total of 500, deposits of 300
            ' and discounts of 50 give a balance of 150. Column 4 is left unchanged.
            .Item(3, nR).Value = FormattaInEuro(nTotale - nAcconti - nAbbuoni + CDbl(VuotoNumero(CStr(.Item(3, nR).Value))))
            .Item(5, nR).Value = FormattaInEuro(nAbbuoni + CDbl(VuotoNumero(CStr(.Item(5, nR).Value))))
        End With
    End Sub

    Private Sub ControllaFiltri()
        If idClienteCorrente <> "" Then
            codCliente = CLng(idClienteCorrente)
        Else
            codCliente = 0
        End If
        ' CDate parses the picker texts, so both must hold valid dates when a refresh runs.
        dataDa = CDate(dtPeriodo_0.Text)
        dataA = CDate(dtPeriodo_1.Text)
        nTipoMov = CShort(cmbTipoMovimento.SelectedIndex)
        nMov = CShort(cmbStatoPrenotazioni.SelectedIndex)
        nPagam = CShort(cmbPagamenti.SelectedIndex)

        ' Timing, order status and entry type apply only to their own movement type. The other
        ' types get neutral values: 0 for timing and entry type, and -1 for order status.
        Select Case nTipoMov
            Case 0, 2, 4 'TUTTI, NOLEGGI, ATTIVITA' / CORSI
                nTempo = 0
                nTipoPren = -1
                nTipoIngresso = 0
            Case 1 'ORDINI
                nTempo = CShort(cmbTempistiche.SelectedIndex)
                ' Index 0 of cmbTipo becomes -1, which is the neutral value used for the other
                ' types; index 2 becomes 1.
                nTipoPren = CShort(cmbTipo.SelectedIndex - 1)
                nTipoIngresso = 0
            Case 3 'INGRESSI
                nTempo = 0
                nTipoPren = -1
                nTipoIngresso = CShort(cmbTipoIngresso.SelectedIndex)
        End Select
    End Sub


	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click, ToolStripButton1.Click, _Toolbar1_Button8.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		' One handler serves all toolbar buttons and dispatches on each button's Tag string.
		Select Case Button.Tag
            Case "aggiorna" 'aggiorna
                Call aggiornaGriglia()
            Case "ricerca"
                Call cercaCliente()
            Case "stamparicevuta"
                ' tmpNRiga holds the last clicked detailed row, so a receipt prints for that row.
                Call stampaRicevuta(tmpNRiga)
            Case "stampavisualizzati" 'stampa visualizzati
                Call stampaVisualizzati()
            Case "contabilita"

            Case "movimenticredito"
                Call movimentiCredito()
            Case "chiudi" 'chiudi
                Me.Close()
		End Select
	End Sub

    Private Sub Toolbar1_ButtonMenuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button7_ButtonMenu1.Click, _Toolbar1_Button7_ButtonMenu2.Click
        Dim ButtonMenu As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripMenuItem)

        ' Switching the view redraws the layout and panels but does not reload data; the grid is
        ' filled in the new layout on the next aggiornaGriglia.
        Select Case ButtonMenu.Tag
            Case "vistadettagliata"
                bVistaGenerale = False
            Case "vistagenerale"
                bVistaGenerale = True
        End Select

        Call CambiaFormXVista()

    End Sub

    Private Sub CambiaFormXVista()
        ' The two menu items act as a pair of radio choices that mirror bVistaGenerale.
        _Toolbar1_Button7_ButtonMenu1.Checked = Not bVistaGenerale
        _Toolbar1_Button7_ButtonMenu2.Checked = bVistaGenerale

        If bVistaGenerale Then
            Call disegnaGrigliaGenerale(msMovimenti)
            msRiepilogo.Rows.Clear()
            panTipoIngresso.Enabled = False
            panTempistiche.Enabled = False
            panStato.Enabled = False
        Else
            Call disegnaGriglia(msMovimenti)
            panTempistiche.Enabled = (cmbTipoMovimento.SelectedIndex = 1)
            panStato.Enabled = (cmbTipoMovimento.SelectedIndex = 1)
            panTipoIngresso.Enabled = (cmbTipoMovimento.SelectedIndex = 3)
        End If

        ' Credit movements, the receipt button and the payment filter panel apply only to the
        ' detailed view, so the general view disables them.
        _Toolbar1_Button5.Enabled = Not bVistaGenerale
        ToolStripButton1.Enabled = Not bVistaGenerale
        panMovimentiPagamenti.Enabled = Not bVistaGenerale

        lblVistaContabile.Text = CStr(IIf(bVistaGenerale, "Generale", "Dettagliata"))
    End Sub

    Private Sub stampaRicevuta(ByVal nR As Integer)
        Dim strIntest As String = ""

        With msMovimenti
            ' An empty first cell marks an empty grid, so nothing is printed.
            If .Item(0, 0).Value = "" Then Exit Sub
            If Not bVistaGenerale Then
                If nR < 0 Then Exit Sub
                ' An empty summary grid means no row has been clicked since the last refresh.
                If msRiepilogo.RowCount = 0 Then Exit Sub
                strIntest = "RICEVUTA '" & Replace(CStr(.Item(9, nR).Value), "'", "") & "' DEL " & _
                            getFormatoData(CStr(Now()), Nothing)
                ' Columns 10 to 13 of the selected row supply the receipt's booking, type, program
                ' and last argument. The same columns feed the stored tmp selection.
                Call stampaReportRicevuta(strIntest, CLng(.Item(10, nR).Value), CShort(.Item(11, nR).Value), _
                                                  CShort(.Item(12, nR).Value), CStr(.Item(13, nR).Value))
            Else
                ' The general view has no single movement, so the receipt button prints the whole
                ' summary instead.
                Call stampaVisualizzati()
            End If
        End With
    End Sub

    Private Sub stampaVisualizzati()
        If msMovimenti.RowCount = 0 Then Exit Sub

        Dim strIntestazione As String
        Dim strFiltri As String
        Dim bMostraExcel As Boolean

        'intestazione stampa
        strIntestazione = "DAL " & dtPeriodo_0.Text & " AL " & dtPeriodo_1.Text

        strFiltri = ""
        bMostraExcel = True
        If bVistaGenerale = False Then
            'stamapr movimenti
            strIntestazione = "MOVIMENTI " & strIntestazione
            'componi filtri
            strFiltri = componiStrFiltri()
            'stampa
            Call impostaGrigliaXStampa(True)
            Call StampaGriglia(msMovimenti, strIntestazione, strFiltri, bMostraExcel, True)
            Call impostaGrigliaXStampa(False)
        Else
            strIntestazione = "SALDO GESTIONI " & strIntestazione
            'componi filtri
            strFiltri = componiStrFiltri()
            'stampa 
           
            With msMovimenti
                If VuotoNumero(idClienteCorrente) = 0 Then
                    Call StampaGriglia(msMovimenti, strIntestazione, strFiltri, bMostraExcel, True)
                Else
                    ' The customer name is appended to the heading only when a customer filter is
                    ' set.
                    Call StampaGriglia(msMovimenti, strIntestazione & "Cliente: " & UCase(cmbNome.Text), strFiltri, bMostraExcel, True)
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' Adds or removes a five-row totals block at the bottom of the grid, made of one blank row and
    ''' four label/amount rows. The True and False calls must come in pairs, because False simply
    ''' drops the last five rows.
    ''' </summary>
    Private Sub impostaGrigliaXStampa(ByRef bStampa As Boolean)
        Dim i As Short
        Dim nNumCol1, nNumCol2 As Short
        nNumCol1 = 0
        nNumCol2 = 0

        With msMovimenti
            If bStampa Then
                .SuspendLayout()
                ' Scanning from the right finds the two rightmost visible columns. If columns 13
                ' and 14 are hidden and 11 and 12 are visible, labels go in column 11 and amounts
                ' in column 12.
                For i = .ColumnCount - 1 To 0 Step -1
                    If .Columns(i).Visible Then
                        If nNumCol2 = 0 Then
                            nNumCol2 = i
                        Else
                            nNumCol1 = i
                            Exit For
                        End If
                    End If
                Next i

                ' Adding 2 here leaves one blank spacer row above the TOTALE row. The block totals
                ' 2 + 1 + 1 + 1 = 5 rows, which the False branch removes.
                .RowCount = .RowCount + 2
                .Item(nNumCol1, .RowCount - 1).Value = "TOTALE:"
                .Item(nNumCol2, .RowCount - 1).Value = lblTotale.Text & " €"
                .RowCount = .RowCount + 1
                .Item(nNumCol1, .RowCount - 1).Value = "ACCONTI:"
                .Item(nNumCol2, .RowCount - 1).Value = lblAcconti.Text & " €"
                .RowCount = .RowCount + 1
                .Item(nNumCol1, .RowCount - 1).Value = "SALDO:"
                .Item(nNumCol2, .RowCount - 1).Value = lblSaldo.Text & " €"
                .RowCount = .RowCount + 1
                .Item(nNumCol1, .RowCount - 1).Value = "ABBUONO:"
                .Item(nNumCol2, .RowCount - 1).Value = lblAbbuoni.Text & " €"
            Else
                ' Removes the same five rows and makes column 0 visible again, since
                ' componiStrFiltri may have hidden it.
                .RowCount = .RowCount - 5
                .Columns(0).Visible = True
                .ResumeLayout()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the filter description for the print heading. Parts are joined with ";" and "-", and
    ''' columns that would repeat a filter value are hidden as a side effect. With two of five
    ''' managements checked and customer filter 0, the result starts "Gestione: A, B".
    ''' </summary>
    Private Function componiStrFiltri() As String
        Dim strFiltro As String = "Gestione: "
        Dim i As Integer
        'GESTIONI
        Dim nNumGestioni As Short
        nNumGestioni = lstApplicazioni.CheckedItems.Count
        For i = 0 To lstApplicazioni.CheckedItems.Count - 1
            strFiltro = strFiltro & lstApplicazioni.CheckedItems.Item(i).Text & ", "
        Next i
        ' When every management is checked, the management part is left empty rather than listing
        ' them all.
        If nNumGestioni = lstApplicazioni.Items.Count Then
            strFiltro = ""
        Else
            ' The list ends with the two-character ", " separator, which is why 2 is passed here.
            strFiltro = getStringaSenzaFinale(strFiltro, 2)
        End If

        'CLIENTE
        If codCliente <> 0 Then
            strFiltro = strFiltro & ";" & "Cliente: " & _
                   UCase(getCampoDaRs("tblClienti", "cod_cli=" & codCliente, "nome,cognome", True, Nothing))
            msMovimenti.Columns(0).Visible = False
        End If

        ' The general view prints only the management and customer parts.
        If bVistaGenerale Then Return strFiltro

        'nascondo colonna gestione
        If nNumGestioni = 1 Then
            ' With one management, column 11 is hidden in the printout because it would hold the
            ' same value on every row.
            msMovimenti.Columns(11).Visible = False
        End If

        'TIPO DI MOVIMENTO
        If cmbTipoMovimento.SelectedIndex > 0 Then
            strFiltro = strFiltro & ";" & "Tipo di movimento: " & cmbTipoMovimento.Text & " - "
        End If

        If cmbStatoPrenotazioni.SelectedIndex > 0 Then
            strFiltro = strFiltro & "Movimenti: " & cmbStatoPrenotazioni.Text & " - "
        End If

        If cmbPagamenti.SelectedIndex > 0 Then
            strFiltro = strFiltro & "Pagamenti: " & cmbPagamenti.Text
        End If

        ' Timing and status are described only for orders, and entry type only for entries,
        ' matching the values ControllaFiltri reads.
        Select Case nTipoMov
            Case 1
                'tempistiche
                If cmbTempistiche.SelectedIndex > 0 Then
                    strFiltro = strFiltro & " - " & "Tempistiche: " & cmbTempistiche.Text
                End If
                'stato
                If cmbTipo.SelectedIndex > 0 Then
                    strFiltro = strFiltro & " - " & "Stato: " & cmbTipo.Text
                End If
            Case 3
                'tipoIngresso
                If cmbTipoIngresso.SelectedIndex > 0 Then
                    strFiltro = strFiltro & " - " & "Tipo: " & cmbTipoIngresso.Text
                End If
        End Select

        Return strFiltro
    End Function

    Private Sub movimentiCredito()
        ' The toggle updates the flag, the button's look and its text before reloading, so the
        ' grid and button stay in step.
        tmpMostraMovCredito = Not tmpMostraMovCredito
        Call chekkaCmd(ToolStripButton1)
        Call CambiaLabelCredito(tmpMostraMovCredito)
        Call aggiornaGriglia()
    End Sub

    Private Sub CambiaLabelCredito(ByVal bChecked As Boolean)
        ToolStripButton1.Text = CStr(IIf(bChecked, "Nascondi movimenti credito", "Mostra movimenti credito"))
    End Sub

    Private Sub msMovimenti_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msMovimenti.CellClick
        If e.RowIndex = -1 Then Exit Sub
        With msMovimenti
            ' An empty first cell marks an empty grid, so clicks there store nothing.
            If .Item(0, 0).Value = "" Then Exit Sub

            ' The booking fields are stored only in the detailed view. In the general view, rows
            ' are managements and the previous selection stays as cleared by the last refresh.
            If Not bVistaGenerale Then
                Call ClickMovimenti(e.RowIndex, msMovimenti, msRiepilogo)
                tmpNRiga = e.RowIndex
                tmpIDPren = CStr(.Item(10, e.RowIndex).Value)
                tmpIDClienteDett = CStr(.Rows.Item(e.RowIndex).Tag)
                tmpNTipo = CStr(.Item(11, e.RowIndex).Value)
                tmpIDProg = CStr(.Item(12, e.RowIndex).Value)
            End If
        End With
    End Sub

    Private Sub msRiepilogo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msRiepilogo.CellClick
        If e.RowIndex = -1 Then Exit Sub

        ' The summary click uses the program and type stored by the last detailed-row click, so
        ' those fields must hold numbers.
        Call ClickRiepilogo(e.RowIndex, Me, msRiepilogo, CInt(tmpIDProg), CType(CInt(tmpNTipo), tipoMovimenti))

    End Sub

    Private Sub btnRicercaCambioPeriodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaCambioPeriodo.Click
        Dim frmCambioPeriodo As New frmCambioPeriodo

        ' The period change dialog is given the current picker texts, and the grid is reloaded
        ' once it returns.
        frmCambioPeriodo.Visualizza(dtPeriodo_0.Text, dtPeriodo_1.Text, "", "", True, False)

        Call aggiornaGriglia()
    End Sub
End Class
