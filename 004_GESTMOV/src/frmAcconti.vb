' Shows one customer's account for a single operation and for the whole program tab, and records
' deposits, discounts and full settlements against the tblAcconti and tblTotali tables. visualizza
' must run first: it fills the id, cod_cli, ntipo and nTabCorrente fields that every query and
' handler reads, then calls caricaTotali, which computes both balances, sets the two settle
' buttons and reloads the movement grid. A deposit goes from the confirm buttons through
' ConfermaAcconto, which checks the amount with valutazioneAcconto against the operation balance
' and then the overall balance before AggiungiAcconto inserts the row. SaldaConto instead inserts
' whatever is still missing for every tblTotali row of the tab, and ConfermaAbbuono writes a
' discount straight into tblTotali; each path ends by calling caricaTotali again.
Imports fgen

Friend Class frmAcconti
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' id, cod_cli, ntipo and nTabCorrente are set only in visualizza; an id of 0 makes
	''' ConfermaAcconto and ConfermaAbbuono refuse to write anything.
	''' </summary>
	Dim id As Long
    Dim cod_cli As Long
	''' <summary>
	''' totale and abbuono are overwritten by both passes of caricaTotali, so afterwards they hold
	''' the tab-wide sums, not the operation's values.
	''' </summary>
	Dim totale As Double
	''' <summary>
	''' Set by valutazioneAcconto to balance minus amount paid; a negative value means the payment
	''' exceeds the balance by Math.Abs(resto).
	''' </summary>
	Dim resto As Double
	Private ntipo As Short
	Private nTabCorrente As Short
	Private abbuono As Double
	
    Private Sub chkOraAutomatica_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOraAutomatica.CheckStateChanged
        ' While checked, Timer1 keeps overwriting txtOra with the current time on each tick.
        Timer1.Enabled = CBool(chkOraAutomatica.CheckState)
    End Sub
	
	
	''' <summary>
	''' Returns -1 when the user cancels or the credit form fails, 1 or 2 when a surplus was placed
	''' elsewhere, and 0 otherwise, including an underpayment or an exact payment. The controls are
	''' late-bound Objects and are changed in place: versato may be cut down to the balance, and
	''' acconto gets the possibly reduced amount added. Example: balance 50, paid 80 gives resto
	''' -30; on Yes with the credit form succeeding, versato becomes 50, the deposit label grows by
	''' 50 and 1 is returned.
	''' </summary>
	Private Function valutazioneAcconto(ByRef saldo As Object, ByRef versato As Object, ByRef acconto As Object, ByRef bFlag As Boolean) As Short
		Dim risultato As Short
		Dim msgTesto As String
		Dim risposta As Short
		Dim nTabDestinazione, i As Short
		
		'Controllo se il credito a disposizione
		'è maggiore dell'acconto da versare
		resto = CDbl(saldo.text) - CDbl(versato.Text)
		
		'Se il credito a disposizione è inferiore
		'all'acconto versto procede secondo lo switch
		If resto < 0 Then
			' Only reached on overpayment, so the user chooses between moving the surplus (Yes),
			' keeping it as credit (No) or dropping the deposit (Cancel).
			msgTesto = "L" & "'acconto versato è maggiore del saldo " & IIf(bFlag, "totale", "dell'operazione corrente") & "." & vbCrLf & "Utilizzare il resto per saldare un altro conto?" & vbCrLf & vbCrLf & "SI = Sarà possibile selezionare un conto in cui versare il resto" & vbCrLf & "NO = Il resto viene accumulato nel conto corrente come credito per future operazioni" & vbCrLf & "ANNULLA = Annulla il versamento dell'acconto"
			risposta = MsgBox(msgTesto, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATTENZIONE!")
			
			'presento all'utente un menu con le varie scelte.
			Select Case risposta
				
				Case MsgBoxResult.Yes 'SE VUOLE SFRUTTARE IL RESTO
					Dim tmpForm As New frmCrediti
					' The credit form receives the surplus as a positive amount together with this
					' operation's customer, type, tab and id.
					If tmpForm.visualizza(cod_cli, ntipo, nTabCorrente, Math.Abs(resto), id) Then
						risultato = 1
						' The recorded amount is cut to the balance being checked, so the rest is not
						' counted twice.
						versato.Text = saldo.text
					Else
						' Returning early also skips the settled marking and the label update at
						' the end.
						risultato = -1
						valutazioneAcconto = risultato
						Exit Function
					End If
					
				Case MsgBoxResult.No 'SE NON VUOLE SFRUTTARE IL RESTO
					' On the overall check the surplus simply stays as credit and the result stays
					' 0, so the row is still written.
					If bFlag Then
						risultato = 0 'LASCIO PASSARE L'OPERAZIONE E LASCIO IL CREDITO A DISPOSIZIONE
					Else
						versato.Text = saldo.text 'SALDO LA PARTE CORRENTE...
						nTabDestinazione = getIndiceProg(CStr(ntipo)) 'VISUALIZZO LA TAB CORRENTE....
						' The surplus Math.Abs(resto) is passed to spostaCredito with the current
						' tab and customer, after the paid amount was cut to the operation
						' balance.
						spostaCredito(nTabDestinazione, True, nTabCorrente, Math.Abs(resto), 3, cod_cli, Nothing)
						
						' The state of the operation button at this point chooses between 1 and 2,
						' and 2 makes ConfermaAcconto skip AggiungiAcconto.
						If _cmdSceltaConferma_1.Enabled = True Then
							risultato = 1
						Else
							risultato = 2
						End If
						saldo.text = FormattaInEuro(0)
					End If
					
					
				Case MsgBoxResult.Cancel
					risultato = -1
					valutazioneAcconto = risultato
					Exit Function
			End Select
			' Disables the account button when the overall balance is checked and the operation
			' button otherwise, before the balance is marked settled in the data.
			Call settaSaldato(CShort(IIf(bFlag, 2, 1)))
			Call querySettaSaldato(bFlag, ntipo, id, nTabCorrente, cod_cli)
		ElseIf resto = 0 Then
			' An exact payment marks the settlement with False whichever balance is being checked.
			Call querySettaSaldato(False, ntipo, id, nTabCorrente, cod_cli)
		End If
		
		' Runs on every non-cancelled path, so an underpayment of 20 on deposits of 30 shows 50;
		' caricaTotali later replaces the label with stored values.
		acconto.text = FormattaInEuro(CDbl(acconto.text) + CDbl(versato.Text))
		valutazioneAcconto = risultato
	End Function
	
	
	
	Private Sub ConfermaAcconto()
		Dim risul As Short
		
		' An id of 0 has no tblAcconti key to store the deposit under.
		If id = 0 Then
			MsgBox("Impossibile versare un acconto per l'operazione corrente", MsgBoxStyle.Exclamation, "OPERAZIONE ANNULLATA")
			Exit Sub
		End If
		' The typed amount is normalised with FormattaInEuro before testing, so any text
		' formatting to zero is rejected.
		If CDbl(FormattaInEuro(txtVersato.Text)) = 0 Then
			MsgBox("Inserire un importo valido per l'acconto", MsgBoxStyle.Exclamation, "IMPORTO NON VALIDO")
			Exit Sub
		End If
		
		' CheckTxtOra only shows the warning; the deposit is abandoned until the user corrects the
		' time.
		If Not IsDate(txtOra.Text) Then
			Call CheckTxtOra()
			Exit Sub
		End If
		' The operation balance is checked first and may cut txtVersato, so the overall check
		' below sees the reduced amount.
		risul = valutazioneAcconto(lblSaldoParz, txtVersato, lblAccontiParz, False)
		If risul < 0 Then
			MsgBox("Operazione annullata.", MsgBoxStyle.Information, "")
			Exit Sub
		End If
		' Only this second result decides whether a row is written; the first result counts only
		' when it cancels.
		risul = valutazioneAcconto(lblSaldo, txtVersato, lblAcconti, True)
		
		
		If risul < 0 Then
			MsgBox("Operazione annullata.", MsgBoxStyle.Information, "")
			Exit Sub
		Else
			' A result of 2 means the amount was handled through spostaCredito, so no deposit row
			' is added.
			If risul < 2 Then
				Call AggiungiAcconto(id, txtVersato.Text, risul, ntipo)
			End If
			Call MsgBox("Acconto registrato correttamente!", MsgBoxStyle.Information, "OPERAZIONE ESEGUITA")
			' Reloading replaces the label values that valutazioneAcconto changed with the stored
			' totals.
			Call caricaTotali()
		End If
	End Sub
	
	Private Sub AggiungiAcconto(ByVal idpren As Long, ByVal versato As String, ByVal risultatoVal As Short, ByVal tipoOperazione As Integer)
		' The row is added through rs2 after apriConnessione opens tblAcconti, and
		' chiudiConnessione(True) closes it again.
		Call apriConnessione("Select * from tblAcconti", True)
		
		rs2.AddNew()
		rs2.Fields("idpren").Value = idpren
		rs2.Fields("acconto").Value = FormattaInEuro(versato)
		' Date and time come from the form controls, so the rows written by SaldaConto carry them
		' as well.
		rs2.Fields("data").Value = dtAcconto.Value
		rs2.Fields("ora").Value = txtOra.Text
		' The stored type is tipoOperazione unless the result is 0 and the type is below 10, where
		' 3 is stored; a plain deposit with result 0 on type 2 is saved as 3, while SaldaConto
		' passes 2 and keeps the type.
		rs2.Fields("ntipo").Value = IIf(risultatoVal <> 0 Or tipoOperazione >= 10, tipoOperazione, 3)
		rs2.Fields("cod_cli").Value = cod_cli
		rs2.Fields("nTab").Value = nTabCorrente
		rs2.Update()
		
		Call chiudiConnessione(True)
	End Sub
	
	'**************************************************************************************************************
	'VIENE EFFETTUATO IL SALDO DEL CONTO
	'**************************************************************************************************************
    Private Sub SaldaConto()
		' Settles the whole tab for the customer: for each tblTotali row it compares the deposits
		' summed for the same idpren and ntipo with the row's total and inserts the missing part
		' as a deposit of result 2.
		Dim ritorno As Short
		Dim query As String
		Dim strSelect As String
		Dim strBuoni As String
		Dim saldo As Double
		Dim bAttivita As Boolean
        Dim bCalrara As Boolean
		Dim clsAttesa As frmAttesa
		clsAttesa = New frmAttesa
		Call clsAttesa.visualizza(tipoAttesa.Salvataggio, "")
		' Both settle buttons are disabled before any row is written, and caricaTotali re-enables
		' them only if a balance remains.
		Call settaSaldato(-1)
		query = ""
		strSelect = ""
		strBuoni = ""
		saldo = 0
		'***************************************************************************************************
		'EFFETTUO IL SALDO DELLE OPERAZIONI CORRENTI CHE NON SONO PRENOTAZIONI
		'***************************************************************************************************
		'CAMPO PER PRENDERE IN ESAME SOLO LE TAB CORRENTI....
		query = "SELECT * FROM tblTotali WHERE tblTotali.cod_cli = " & cod_cli & " And tblTotali.nTab = " & nTabCorrente
		strConn = objConnessioni.strConnGenerale
		' Without the deposit tables no row is written, but types 10 to 13 are still marked
		' settled below.
		If bTabelleAcconti(strConn) Then
			Call chiudiConn()
			If Not bRsEOF(query, False) Then
				'SE E' VUOTO NON C'E' NIENTE DA SALDARE...
				If IsDBNull(rs.Fields(0).Value) Then GoTo uscita
				' The deposit sum is limited to this customer and tab, and each row below narrows
				' it to one operation and type.
				strSelect = "SELECT SUM(acconto) AS versato FROM tblAcconti WHERE cod_cli = " & cod_cli & " AND nTab = " & nTabCorrente
				Do While Not rs.EOF
					' A null first field leaves through uscita, which skips the 10 to 13
					' settlement and the success message.
					If IsDBNull(rs.Fields(0).Value) Then GoTo uscita
					strBuoni = strSelect & " AND idpren = " & rs.Fields("idpren").Value & " AND ntipo = " & rs.Fields("ntipo").Value
					If Not bRsEOF(strBuoni, True) Then
						If Not IsDBNull(rs2.Fields(0).Value) Then
							'REGISTRO IL SALDO DELLA PARTE CHE CI MANCA...
							'SE AVESSE PAGATO L'IMPORTO PRECEDENTE NON ESEGUIREBBE ALTRE VERSAMENTI...
							saldo = CDbl(rs.Fields("totale").Value)
							' Deposits that already cover the total need no further row.
							If rs2.Fields(0).Value >= saldo Then
								'COME NELL'ACCONTO...NON VALUTO LA SITUAZIONE IN QUANTO L'OPERAZIONE E' OBBLIGATORIA...
								
                            ElseIf rs2.Fields(0).Value < saldo Then
                                ' Example: total 100 with deposits of 60 inserts a row of 40.
                                saldo = saldo - rs2.Fields(0).Value
                                Call AggiungiAcconto(rs.Fields("idpren").Value, saldo, 2, rs.Fields("ntipo").Value)
							End If
						Else
                            ' A null sum means no deposits yet, so the full total is inserted.
                            Call AggiungiAcconto(rs.Fields("idpren").Value, rs.Fields("totale").Value, 2, rs.Fields("ntipo").Value)
						End If
					Else
                        ' An empty result is treated the same as a null sum: the full total is
                        ' inserted.
                        Call AggiungiAcconto(rs.Fields("idpren").Value, rs.Fields("totale").Value, 2, rs.Fields("ntipo").Value)
					End If
					rs.MoveNext()
				Loop 
			End If
		End If
		
		'****************************************************************************************************
		'CONTROLLO I VARI RAMI PER VEDERE SE HO PRENOTAZIONI DA SALDARE...
		'****************************************************************************************************
		' bAttivita = FLAG PER VERIFICARE CHE TALI OPERAZIONI SIANO ATTIVE...
        bCalrara = objInstallazioni.CALRARA
        bAttivita = objInstallazioni.ATTIVITA
		
		' Types 10 to 12 are marked as settled only with CALRARA installed, and type 13 only with
		' ATTIVITA installed.
		For ritorno = 10 To 13
			Select Case ritorno
				Case 13 'ATTIVITA
					If bAttivita Then
						' Passes idpren 0 with True, so the marking is done by type, tab and
						' customer.
						Call querySettaSaldato(True, ritorno, 0, nTabCorrente, cod_cli)
					End If
                Case Else
                    If bCalrara Then
                        Call querySettaSaldato(True, ritorno, 0, nTabCorrente, cod_cli)
                    End If
                    
			End Select
		Next 
		'****************************************************************************************************
		
		Call clsAttesa.chiudi()
		clsAttesa.Dispose()
		
		Call MsgBox("Conto del cliente saldato!", MsgBoxStyle.Information, "OPERAZIONE ESEGUITA")
		Call caricaTotali()
		Exit Sub
' Failure exit: closes the wait form and reloads totals with no success message.
uscita:
		Call clsAttesa.chiudi()
		clsAttesa.Dispose()
		Call caricaTotali()
    End Sub
	
    Private Sub cmdSceltaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSceltaConferma_0.Click, _cmdSceltaConferma_1.Click, _cmdSceltaConferma_2.Click
		' Button 1 puts the operation balance in the amount box and then confirms it like button
		' 0, which uses the typed amount; button 2 settles the whole account instead.
		If eventSender.Equals(_cmdSceltaConferma_1) Then
			txtVersato.Text = lblSaldoParz.Text
		ElseIf eventSender.Equals(_cmdSceltaConferma_2) Then
			Call SaldaConto()
			Exit Sub
		End If
		Call ConfermaAcconto()
		' The amount box is cleared after every confirmation attempt, including cancelled ones.
		txtVersato.Text = CStr(0)
    End Sub
	
    ''' <summary>
    ''' 1 disables the operation button, 2 the account button, -1 both; any other value changes
    ''' nothing.
    ''' </summary>
    Private Sub settaSaldato(ByRef nQuale As Short)
        If nQuale = 1 Or nQuale = -1 Then
            _cmdSceltaConferma_1.Enabled = False
            _cmdSceltaConferma_1.Text = "Il conto è stato saldato"
        End If
        If nQuale = 2 Or nQuale = -1 Then
            _cmdSceltaConferma_2.Enabled = False
            _cmdSceltaConferma_2.Text = "Il conto è stato saldato"
        End If
    End Sub
	
    Private Sub frmAcconti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call impostaSfondo(Me, strTabSelezionato)
    End Sub
	
    Private Sub frmAcconti_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Select Case ntipo
            Case 10 'CALRARA
            Case 11 'CALRARA
            Case 12 'CALRARA
        End Select
        ' Stops the clock and sets bChiuso; the close itself is never cancelled.
        Timer1.Enabled = False
        bChiuso = True
        eventArgs.Cancel = Cancel
    End Sub
	
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		txtOra.Text = CStr(TimeOfDay)
	End Sub
	
	''' <summary>
	''' Runs two passes: the first is filtered by customer, id, tab and type for the operation
	''' labels, the second only by customer and tab for the overall labels. Each balance is total
	''' minus deposits minus discount; total 200, deposits 150 and discount 20 give 30.
	''' </summary>
	Private Sub caricaTotali()
		Dim sTotAcconti As String
		Dim sTotSaldi As String
		Dim valore As Double
		Dim query As String
		Dim si As String
        Dim cnConn As String
        valore = 0
		sTotAcconti = ""
		sTotSaldi = ""
		query = "cod_cli=" & cod_cli & " AND idpren=" & id & " AND nTab=" & nTabCorrente & " AND ntipo=" & ntipo
		si = "cod_cli=" & cod_cli & " and nTab=" & nTabCorrente
		strConn = objConnessioni.strConnGenerale
		' strConn is saved here and written back after both passes.
		cnConn = strConn
		totale = 0
		abbuono = 0
		If bTabelleAcconti(strConn) Then
			Call chiudiConn()
			sTotAcconti = getCampoDaRs("tblAcconti", query, "SUM(acconto)", Nothing, Nothing)
			' getCampoDaRs returning an empty string counts as zero.
			valore = IIf(sTotAcconti = "", 0, sTotAcconti)
			sTotSaldi = getCampoDaRs("tblTotali", query, "totale", Nothing, Nothing)
			totale = IIf(sTotSaldi = "", 0, sTotSaldi)
			' The same filter reads the operation's discount from tblTotali.
			sTotSaldi = getCampoDaRs("tblTotali", query, "abbuono", Nothing, Nothing)
			abbuono = IIf(sTotSaldi = "", 0, sTotSaldi)
		End If
		lblTotParz.Text = FormattaInEuro(totale)
		lblAccontiParz.Text = FormattaInEuro(valore)
		lblSaldoParz.Text = FormattaInEuro(totale - valore - abbuono)
		lblAbbuonoParz.Text = FormattaInEuro(abbuono)
		
		valore = 0
		totale = 0
		abbuono = 0
		' The second pass runs even when the first was skipped, since both depend only on
		' bTabelleAcconti.
		If bTabelleAcconti(strConn) Then
			sTotAcconti = getCampoDaRs("tblAcconti", si, "SUM(acconto)", Nothing, Nothing)
			valore = valore + IIf(sTotAcconti = "", 0, sTotAcconti)
			sTotSaldi = getCampoDaRs("tblTotali", si, "SUM(totale)", Nothing, Nothing)
			totale = totale + IIf(sTotSaldi = "", 0, sTotSaldi)
			sTotSaldi = getCampoDaRs("tblTotali", si, "SUM(abbuono)", Nothing, Nothing)
			abbuono = abbuono + IIf(sTotSaldi = "", 0, sTotSaldi)
		End If
		lblTot.Text = FormattaInEuro(totale)
		lblAcconti.Text = FormattaInEuro(valore)
		lblSaldo.Text = FormattaInEuro(totale - valore - abbuono)
		lblAbbuono.Text = FormattaInEuro(abbuono)
		strConn = cnConn
		' The program name set here is read by CaricaMovimentiGestione, so it must be loaded
		' before that call.
		lblProgGestione.Text = getCampoDaRs("tblApplicazioni", "nTab=" & nTabCorrente, "applicazione", Nothing, Nothing)
		
		' A zero or negative overall balance disables both buttons; otherwise the account button
		' is enabled and the operation button follows the operation balance.
		If CDbl(lblSaldo.Text) <= 0 Then
			Call settaSaldato(-1)
		Else
			If CDbl(lblSaldo.Text) > 0 Then
				_cmdSceltaConferma_2.Enabled = True
				_cmdSceltaConferma_2.Text = "Salda conto"
			End If
			
			If CDbl(lblSaldoParz.Text) <= 0 Then
				Call settaSaldato(1)
			ElseIf CDbl(lblSaldoParz.Text) > 0 Then 
				_cmdSceltaConferma_1.Enabled = True
				_cmdSceltaConferma_1.Text = "Salda operazione"
			End If
		End If
		
		'CARICO MOVIMENTI PER OPERAZIONI APERTE
		Call CaricaMovimentiGestione()
		' Row 0 is passed to ClickMovimenti right after loading, without any click from the user.
		Call ClickMovimenti(0, msMovimenti, msRiepilogo)
	End Sub
	
    ''' <summary>
    ''' tipoApertura goes through CShort, so it must be a numeric string. With bModale left as
    ''' Nothing the form opens modeless and focuses the amount box; any other value opens it with
    ''' ShowDialog, which blocks until the form closes.
    ''' </summary>
    Public Sub visualizza(ByRef idpren As Long, ByRef idcliente As Long, ByRef tipoApertura As String, ByRef nTabSelezionato As Short, Optional ByRef bModale As Object = Nothing)
        id = idpren
        cod_cli = idcliente
        nTabCorrente = nTabSelezionato
        ntipo = CShort(tipoApertura)
        strConn = objConnessioni.strConnGenerale
        ' The title uses the nome and cognome fields read from tblClienti for this customer.
        Me.Text = "CONTO DEL CLIENTE: " & getCampoDaRs("tblClienti", "cod_cli=" & cod_cli, "nome,cognome", True, Nothing)
        'carico totali....
        Call caricaTotali()
        'Setto data e ora odierna
        dtAcconto.Value = Today
        ' Date and time are set after the totals load, ready for the first deposit.
        txtOra.Text = CStr(TimeOfDay)
        If IsNothing(bModale) Then
            Me.Show()
            txtVersato.Focus()
        Else
            Me.ShowDialog()
        End If
    End Sub
	
	Private Sub CaricaMovimentiGestione()
		Dim nPren As Long
        Dim sTipo As String

        ' Layout is suspended while the grid is rebuilt and resumed at the end.
        msMovimenti.SuspendLayout()
        disegnaGriglia(msMovimenti)
        'Setto eventuali opzioni
        nPagam = 0
        nMov = 0
        codCliente = cod_cli
        nTempo = 0
        nTipoMov = 0
        dataDa = getFormatoData("01/01/" & Year(Now), Nothing)
        dataA = getFormatoData("31/12/" & Year(Now), Nothing)
        strLstProgramma = lblProgGestione.Text
        idLstProgramma = nTabCorrente

        nPren = id
        sTipo = CStr(ntipo)
        ' chiudiConn runs before the loaders.
        Call chiudiConn()

        'APERTURA MOVIMENTI GESTIONALI IN BASE AL TIPO PASSATO
        Select Case sTipo
            ' The type is matched both as a code from vtStrMovimenti and as a numeric string.
            ' Movements are loaded only when CALRARA is installed.
            Case vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_CALRARA), vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_NOLEGGI), vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_INGRESSI), vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_ATTIVITA), CStr(tipoMovimenti.PRENOTAZIONE_CALRARA), CStr(tipoMovimenti.PRENOTAZIONE_NOLEGGI), CStr(tipoMovimenti.PRENOTAZIONE_INGRESSI), CStr(tipoMovimenti.PRENOTAZIONE_ATTIVITA)
                If objInstallazioni.CALRARA Then
                    Select Case sTipo
                        Case vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_CALRARA), CStr(tipoMovimenti.PRENOTAZIONE_CALRARA) 'PRENOTAZIONI
                            CaricaPrenotazioniAccessori(msMovimenti, nPren)
                        Case vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_NOLEGGI), CStr(tipoMovimenti.PRENOTAZIONE_NOLEGGI)
                            CaricaNoleggi(msMovimenti, nPren)
                        Case vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_INGRESSI), CStr(tipoMovimenti.PRENOTAZIONE_INGRESSI)
                            CaricaIngressi(msMovimenti, nPren)
                        Case vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE_ATTIVITA), CStr(tipoMovimenti.PRENOTAZIONE_ATTIVITA)
                            CaricaAttivita(msMovimenti, nPren, Nothing)
                    End Select
                End If
        End Select
        ' Empty rows left at the end of the grid are removed before layout resumes.
        RimuoviUltimeRigheVuote(msMovimenti)
        msMovimenti.ResumeLayout()
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		Dim clsDettagli As frmDettagliAcconti
		Dim clsSpostaCredito As frmCrediti
		' The buttons are told apart by their Tag text.
		Select Case Button.Tag
			Case "dettagli"
				clsDettagli = New frmDettagliAcconti
                ' caricaTotali runs when the details form closes, so changes made there show up
                ' here.
                AddHandler clsDettagli.FormClosing, AddressOf caricaTotali
                Call clsDettagli.visualizza(cod_cli, Nothing, Nothing)
			Case "sposta"
				clsSpostaCredito = New frmCrediti
                ' The credit form opens with no amount, and totals are reloaded as soon as the
                ' call returns.
                Call clsSpostaCredito.visualizza(cod_cli, ntipo, nTabCorrente, Nothing, id)
				Call caricaTotali()
			Case "aggiorna"
				Call caricaTotali()
			Case "chiudi"
				Me.Close()
		End Select
    End Sub
    Private Sub txtOra_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOra.Leave
        Call CheckTxtOra()
    End Sub
    ''' <summary>
    ''' Only warns; callers decide whether to continue.
    ''' </summary>
    Private Sub CheckTxtOra()
        If Not IsDate(txtOra.Text) Then
            MsgBox("Inserire un orario valido o selezionare la casella per l'impostazione dell'ora in automatico", MsgBoxStyle.Exclamation, "ORARIO NON VALIDO")
        End If
    End Sub
    Private Sub txtVersato_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtVersato.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' ControllaInserimentoEuro may change the key code; when it becomes 0 the keystroke is
        ' dropped.
        Call ControllaInserimentoEuro(KeyAscii, txtVersato)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtVersato_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVersato.Leave
        Call ControllaEuroInserito(txtVersato)
    End Sub
    Private Sub btnAbbuono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbuono.Click
        Call ConfermaAbbuono(txtAbbuono.Text)
    End Sub
    Private Sub ConfermaAbbuono(ByVal strAbbuono As String)
        Dim strUpdateAbbuono As String

        ' An empty box gets the invalid-amount message and no reload; a numeric value, even one
        ' over the balance, always ends with caricaTotali.
        If Not String.IsNullOrEmpty(strAbbuono) Then
            If id = 0 Then
                MsgBox("Impossibile inserire un abbuono per l'operazione corrente", MsgBoxStyle.Exclamation, "OPERAZIONE ANNULLATA")
                Exit Sub
            End If
            ' Accepts any amount up to the operation balance; 0 is accepted as well and clears the
            ' discount.
            If CDbl(strAbbuono) <= CDbl(lblSaldoParz.Text) Or CDbl(strAbbuono) = 0 Then
                ' SET replaces the stored discount for this operation; it does not add to it.
                strUpdateAbbuono = "UPDATE tblTotali SET  abbuono='" & CStr(CDbl(strAbbuono)) & "'" & " WHERE cod_cli=" & cod_cli & " AND idpren=" & id & " AND nTab=" & nTabCorrente & " AND ntipo=" & ntipo
                Call eseguiQuery(strUpdateAbbuono)
                ' A discount equal to the balance marks the operation settled; balance 30 with
                ' discount 30 does so, while 40 is rejected.
                If CDbl(strAbbuono) = CDbl(lblSaldoParz.Text) Then
                    Call querySettaSaldato(False, ntipo, id, nTabCorrente, cod_cli)
                End If
                MsgBox("Abbuono registrato correttamente!", MsgBoxStyle.Information, "OPERAZIONE ESEGUITA")
            Else
                MsgBox("Inserire un importo minore del saldo dell'operazione corrente.", MsgBoxStyle.Exclamation, "IMPORTO NON VALIDO")
            End If
            caricaTotali()
        Else
            MsgBox("Inserire un importo valido per l'abbuono.", MsgBoxStyle.Exclamation, "IMPORTO NON VALIDO")
        End If

    End Sub
    Private Sub txtAbbuono_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAbbuono.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same key filter as the amount box, applied to the control that raised the event.
        Call ControllaInserimentoEuro(KeyAscii, eventSender)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtAbbuono_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAbbuono.Leave
        Call ControllaEuroInserito(eventSender)
    End Sub
    Private Sub msMovimenti_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msMovimenti.CellClick
        ' The header row index -1 is ignored.
        If e.RowIndex = -1 Then Exit Sub
        Call ClickMovimenti(e.RowIndex, msMovimenti, msRiepilogo)
    End Sub

    Private Sub msRiepilogo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msRiepilogo.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' ClickRiepilogo receives the form itself along with the current tab and type.
        Call ClickRiepilogo(e.RowIndex, Me, msRiepilogo, nTabCorrente, ntipo)
    End Sub
End Class
