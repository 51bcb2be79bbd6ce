Imports fgen
Imports ADODB
''' <summary>
''' Settings dialog whose side-menu radio buttons swap overlapping panels for database location,
''' user accounts and their application permissions, password change, print header fields, and
''' per-application hours and background image; its database steps share the rs recordset, so each
''' query is opened, read or updated and closed before the next one starts.
''' </summary>
Friend Class frmConfigurazione
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Id of the user loaded in the user panel; empty means none is loaded. salvaUtenti inserts a
	''' new row when it is empty, and elimina and apriFiltriIngresso only act on the user when it is
	''' set.
	''' </summary>
	Private strCodiceUtente As String = String.Empty
	
	''' <summary>
	''' With no argument, looks up the id whose x1 column equals the name typed in cmbNomeUtente and
	''' loads that user; passing any argument makes the call do nothing.
	''' </summary>
	Private Sub gestCombo(Optional ByVal carica As Object = Nothing)

        If IsNothing(carica) Then
            ' Single quotes are doubled so a name such as O'Neil stays inside the SQL string
            ' literal.
            Dim strIdUtente As String = getCampoDaRs("tblUtenti", "x1='" & Replace(cmbNomeUtente.Text, "'", "''") & "'", "id", Nothing, Nothing)
            If strIdUtente <> "" Then
                ' caricaDatiUtente takes a Short, so the id string is converted implicitly on the
                ' call.
                caricaDatiUtente(strIdUtente)
            End If
        End If
    End Sub
	
	''' <summary>
	''' Puts the user panel back into the blank state; clearing strCodiceUtente is what makes the
	''' next salvaUtenti insert a new row instead of updating one.
	''' </summary>
	Private Sub pulisciDatiUtente()
		
		strCodiceUtente = ""
		cmbNomeUtente.Text = ""
		txtPasswordUtente.Text = ""
		txtNomeUtenteVisualizzato.Text = ""
		chkAbilitato.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkAmministratore.CheckState = System.Windows.Forms.CheckState.Unchecked
		
		ChekkaLstView(False, lstUtenteGestione)
		
	End Sub
	
	''' <summary>
	''' Reads tblUtenti by field position: 0 id, 1 name, 2 password, 3 enabled, 4 administrator, 6
	''' display name. The same positions are used by salvaUtenti and caricaListaUtenti, so the
	''' table's column order must not change.
	''' </summary>
	Private Sub caricaDatiUtente(ByVal id As Short)
		
		' Any failing statement is skipped and execution continues, so a failed read leaves the
		' affected controls with whatever they held.
		On Error Resume Next
		
		Dim i As Integer
		
		' Checks are cleared first so permissions of the previously shown user do not carry over
		' when the new one has fewer.
		ChekkaLstView(False, lstUtenteGestione)
		
		If Not bRsEOF("Select * from tblUtenti where id=" & id, False) Then
			
			strCodiceUtente = rs.Fields(0).Value
            cmbNomeUtente.Text = rs.Fields(1).Value
            txtPasswordUtente.Text = Nullo(rs.Fields(2))
            chkAbilitato.Checked = rs.Fields(3).Value
			chkAmministratore.Checked = rs.Fields(4).Value
			txtNomeUtenteVisualizzato.Text = IIf(IsDBNull(rs.Fields(6).Value), "", rs.Fields(6).Value)
			' The recordset is closed before rs is reused for the permissions query.
			rs.Close()
			
			If Not bRsEOF("Select * from tblAbilitazioniUtenti where idutente=" & strCodiceUtente, False) Then
				While Not rs.EOF()
					' For each permission row, finds the list item whose Tag equals idapplicazione
					' (Tag is set in caricaListaApplicazioni) and checks it; rows with ids 2 and 5
					' check the items tagged 2 and 5, and ids with no matching item are ignored.
					For i = 0 To lstUtenteGestione.Items.Count - 1
						If lstUtenteGestione.Items(i).Tag = rs.Fields("idapplicazione").Value Then
							lstUtenteGestione.Items(i).Checked = True
							Exit For
						End If
					Next 
					rs.MoveNext()
				End While
			End If
			chiudiConnessione(False)
			
		End If
		
	End Sub
	
	''' <summary>
	''' Offers to save through the same handler as the save button, then closes whether the answer
	''' is yes or no.
	''' </summary>
	Private Sub cmdSceltaChiudi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaChiudi.Click
		
		If MessageBox.Show("Salvare le modifiche effettuate?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
			cmdSceltaSalva_Click(cmdSceltaSalva, New System.EventArgs())
		End If
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Reloads settings from the stored configuration, discarding unsaved edits in the panels.
	''' </summary>
	Private Sub cmdSceltaRipristina_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaRipristina.Click
		
		caricaImpostazioni()
		
	End Sub
	
	Private Sub cmdSceltaSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaSalva.Click
		
		salvaImpostazioni()
		
	End Sub
	
	''' <summary>
	''' New password and confirmation must match; then the stored x2 value for the logged-in name
	''' must equal the current password typed before the new value is written back through the same
	''' recordset.
	''' </summary>
	Private Sub cmdSceltaSalvaDatiAccesso_Click(sender As Object, eventArgs As EventArgs) Handles cmdSceltaSalvaDatiAccesso.Click
		
		If txtNuovaPassword.Text <> txtConfermaNuovaPassword.Text Then
			MessageBox.Show("Le due password non corrispondono, reinserire la nuova password", "PASSWORD NON CORRISPONDENTI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		Else
			If MessageBox.Show("Sei sicuro di voler cambiare la password di accesso?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
				
				' If no row matches the logged-in name, nothing is changed and no message is
				' shown.
				If Not bRsEOF("Select x2 from tblUtenti where x1='" & Replace(strNomeUtenteLoggato, "'", "''") & "'", False) Then
					If rs.Fields(0).Value = txtPasswordUtenteConnesso.Text Then
						rs.Fields(0).Value = txtNuovaPassword.Text
						rs.Update()
						chiudiConnessione(False)
						MessageBox.Show("Password modificata con successo!", "PASSWORD SALVATA", MessageBoxButtons.OK, MessageBoxIcon.Information)
						' Refreshes the user list so its password column shows the new value; the
						' list is only loaded for administrators.
						If bIsAmministratoreLoggato Then caricaListaUtenti()
					Else
						MessageBox.Show("La password attuale non è corretta! Verificare la password e riprovare.","PASSWORD ERRATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
				End If
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Saves the database location first, then the print header; the header step exits on its own
	''' when no connection string is set.
	''' </summary>
	Private Sub salvaImpostazioni()
        salvaDatabase()
        salvaIntestazioneStampe()

    End Sub

    ''' <summary>
    ''' The local option keeps the folder that holds the INI file as the installation path; the
    ''' network option takes the typed UNC path from txtPathDatabaseRete.
    ''' </summary>
    Private Sub salvaDatabase()
        If rdDatabaseLocaliNoChange.Checked Then
            ImpostazioniINI.strPathInstallazione = GetPercorsoFile(INI.PercorsoIni, False) 'resta la cartella corrente la configurazione
            ImpostazioniINI.bInstallazioneLocale = True
        Else
            ImpostazioniINI.strPathInstallazione = txtPathDatabaseRete.Text
            ImpostazioniINI.bInstallazioneLocale = False

        End If
        ' The new settings are written and saved before CaricaImpostazioniSalvate and
        ' SettaPercorsiImpostazioni run, so the reload steps follow the save.
        SalvaNuoveImpostazioniDatabase()
        INI.Salva()

        CaricaImpostazioniSalvate()
        SettaPercorsiImpostazioni()
    End Sub
	
	''' <summary>
	''' Copies the TextBoxes of panIntestazioneStampe4 into tblIntestazione by position: the nth
	''' TextBox in the panel's Controls collection goes to field n. caricaIntestazioneStampe reads
	''' back in the same order, so adding or reordering TextBoxes shifts every later field.
	''' </summary>
	Private Sub salvaIntestazioneStampe()
		
		Dim c As Short

        ' With no connection string there is no database to write to, so the header is not saved.
        If String.IsNullOrEmpty(strConn) Then Exit Sub
		
        apriConnessione("Select * from tblIntestazione", False)

        ' The header lives in a single row; an empty table gets one created, otherwise the row the
        ' recordset is positioned on is overwritten.
        If rs.RecordCount = 0 Then
            rs.AddNew()
        End If

        c = 0

        For Each ctl As Control In panIntestazioneStampe4.Controls
            ' Other control types are skipped without advancing c, so labels in the panel do not
            ' consume field positions.
            If TypeOf ctl Is TextBox Then
                rs.Fields(c).Value = ctl.Text
                c = c + 1
            End If

        Next
		
		rs.Update()
		chiudiConnessione(False)
		
	End Sub
	
	''' <summary>
	''' Inserts or updates the user shown in the panel, then rewrites that user's application
	''' permissions from the checked items in lstUtenteGestione.
	''' </summary>
	Private Sub salvaUtenti()
		
		Dim i As Integer
		Dim bNuoviDati As Boolean = False
		
		If cmbNomeUtente.Text = "" Then
			MessageBox.Show("Inserire il nome utente","NOME UTENTE NON INSERITO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
		
		' Or evaluates both sides; a new row is added when no list item has focus or no user is
		' loaded. The ElseIf is the exact complement, so one branch always opens rs.
		If lstUtenti.FocusedItem Is Nothing Or strCodiceUtente = "" Then
			apriConnessione("Select * from tblUtenti", False)
			rs.AddNew()
			bNuoviDati = True
		ElseIf Not lstUtenti.FocusedItem Is Nothing And strCodiceUtente <> "" Then
			apriConnessione("Select * from tblUtenti where id=" & lstUtenti.FocusedItem.Text, False)
		End If
		
		' When the update query finds no row for the focused id, nothing is saved and no message
		' appears.
		If Not rs.EOF Then
            rs.Fields(1).Value = cmbNomeUtente.Text
            rs.Fields(2).Value = txtPasswordUtente.Text
            rs.Fields(3).Value = chkAbilitato.Checked
			rs.Fields(4).Value = chkAmministratore.Checked
			rs.Fields(6).Value = txtNomeUtenteVisualizzato.Text
			
			'Funzione che crea l'utente
			
			rs.Update()
			
			Dim strCodice As String = ""
			If bNuoviDati Then
				' After the insert the new id is read from field 0 of the last record, which
				' relies on the new row being last in the unfiltered recordset.
				rs.MoveLast()
				strCodice = rs.Fields(0).Value
			Else
				strCodice = strCodiceUtente
			End If
			
			chiudiConnessione(False)
			
			'Disabilita l'accesso dell'utente a tutte le applicazioni
			eseguiQuery("Delete from tblAbilitazioniUtenti where idutente=" & strCodice)
			apriConnessione("Select * from tblAbilitazioniUtenti", False)
			'Abilita l'accesso dell'utente ad alcune applicazioni
			For i = 0 To lstUtenteGestione.CheckedItems.Count - 1
                rs.AddNew()
                rs.Fields("idutente").Value = strCodice
                rs.Fields("idapplicazione").Value = lstUtenteGestione.CheckedItems(i).Tag
                rs.Update()
            Next i
			chiudiConnessione(False)
			MessageBox.Show("Salvataggio eseguito!","",MessageBoxButtons.OK,MessageBoxIcon.Information)
			caricaListaUtenti()
			Exit Sub
		End If

    End Sub
	
	''' <summary>
	''' Settings load for every user, but the user and application lists are filled only when
	''' nPrivilegi marks an administrator.
	''' </summary>
	Private Sub frmConfigurazione_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		impostaSfondo(Me, "")
		
		caricaImpostazioni()
		
		If nPrivilegi = Privilegi.AMMINISTRATORE Then
			caricaListaUtenti()
            caricaListaApplicazioni()
        End If
		
	End Sub
	
	''' <summary>
	''' Without a connection string only the database menu is shown and no database reads are
	''' attempted.
	''' </summary>
	Private Sub caricaImpostazioni()
		
		If strConn <> "" Then
            caricaLstMenu(False)
            caricaImpostazioniDB()
			
            caricaAccessoUtente()
			caricaColori()
			caricaIntestazioneStampe()
		Else
			caricaLstMenu(True)
		End If
		
	End Sub

    ''' <summary>
    ''' Checking a radio button raises its CheckedChanged handler, which also sets btnBackup.Enabled
    ''' and the visibility of the network path group.
    ''' </summary>
    Private Sub caricaImpostazioniDB()

        If ImpostazioniINI.bInstallazioneLocale Then
            rdDatabaseLocaliNoChange.Checked = True
            btnBackup.Visible = True
        Else
            rdDatabaseReteNoChange.Checked = True
            txtPathDatabaseRete.Text = ImpostazioniINI.strPathInstallazione
            btnBackup.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the header TextBoxes from tblIntestazione with the same positional mapping used by
    ''' salvaIntestazioneStampe.
    ''' </summary>
    Private Sub caricaIntestazioneStampe()
		
		Dim c As Short
		
        If Not bRsEOF("Select * from tblIntestazione", False) Then
            c = 0

            For Each ctl As Control In panIntestazioneStampe4.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = Nullo(rs.Fields(c))
                    c = c + 1
                End If

            Next

            ' _txtIntestazioneAzienda_6 holds the logo file path; the bytes are read into a
            ' MemoryStream so the image does not keep the file open, and a missing file leaves the
            ' picture unchanged.
            If _txtIntestazioneAzienda_6.Text <> "" Then
                If FileExists(_txtIntestazioneAzienda_6.Text) Then picLogo.BackgroundImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(_txtIntestazioneAzienda_6.Text)))

            End If
            chiudiConnessione(False)
        End If
		
	End Sub
	
	Private Sub caricaColori()

	End Sub
	
	''' <summary>
	''' Shows the logged-in name only when a tblUtenti row with that x1 value exists.
	''' </summary>
	Private Sub caricaAccessoUtente()
		
		If Not bRsEOF("Select x2 from tblUtenti where x1='" & Replace(strNomeUtenteLoggato, "'", "''") & "'", False) Then
			txtNomeUtenteConnesso.Text = strNomeUtenteLoggato
            chiudiConnessione(False)
        End If
		
	End Sub
	
	''' <summary>
	''' Hides every entry except the database one, then shows password change to any logged user and
	''' users, print header and applications only to administrators; with bSoloDatabase only the
	''' database entry remains.
	''' </summary>
	Private Sub caricaLstMenu(Optional ByVal bSoloDatabase As Boolean = False)

        menuDatabase.Visible = True
        menuDatabase.Image = getIconaDatabase()

        menuUtenti.Visible = False
        menuCambioPassword.Visible = False
        menuIntestazioneStampe.Visible = False
        menuApplicazioni.Visible = False

        If Not bSoloDatabase Then
            If bIsAmministratoreLoggato Then
                menuUtenti.Visible = True
                menuUtenti.Image = getIconaUtenti()

            End If
            menuCambioPassword.Visible = True
            menuCambioPassword.Image = getIconaPassword()

            If bIsAmministratoreLoggato Then

                menuIntestazioneStampe.Visible = True
                menuIntestazioneStampe.Image = getIconaIntestazioneStampe()

                menuApplicazioni.Visible = True
                menuApplicazioni.Image = getIconaApplicazioni()
            End If
        End If

        ' Checking the database entry raises menuDatabase_CheckedChanged, which shows its panel
        ' and colors the menu.
        menuDatabase.Checked = True

    End Sub

	
	''' <summary>
	''' Scans the open forms and stops at whichever of frmMain or frmLogin comes first; if it is the
	''' login form, that form is shown again. Cancel is copied back unchanged and the form is
	''' disposed.
	''' </summary>
	Private Sub frmConfigurazione_FormClosing(eventSender As Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        For Each frm As Form In My.Application.OpenForms
            Select Case frm.Name
                Case "frmMain"
                    Exit For
                Case "frmLogin"
                    frmLogIn.Show()
                    Exit For
            End Select
        Next
        eventArgs.Cancel = Cancel
        Me.Dispose()

    End Sub
	
    ''' <summary>
    ''' Shows the dialog modally; the caller waits until it closes.
    ''' </summary>
    Public Sub visualizza()
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Cancelling every edit keeps the list labels read-only, since the item text is the user id
    ''' used in queries.
    ''' </summary>
    Private Sub lstUtenti_BeforeLabelEdit(eventSender As Object, eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstUtenti.BeforeLabelEdit
        eventArgs.CancelEdit = True
    End Sub
	
	''' <summary>
	''' Loads installed applications ordered by nTab, storing each id both in cmbGestioni.ItemData
	''' and in the list item Tag; the permission code matches on Tag and the hours panel on
	''' ItemData.
	''' </summary>
	Private Sub caricaListaApplicazioni()
		
        Dim sql As String
		
		lstUtenteGestione.Items.Clear()
		cmbGestioni.Items.Clear()
		
        sql = "Select * from tblApplicazioni where bInstallato=true order by nTab"
		If Not bRsEOF(sql, False) Then
			Dim itmX As System.Windows.Forms.ListViewItem
			While Not rs.EOF
				
                cmbGestioni.Items.Add(rs.Fields("applicazione").Value)
                cmbGestioni.ItemData(cmbGestioni.Items.Count - 1) = rs.Fields("id").Value

                itmX = New System.Windows.Forms.ListViewItem
                itmX.Text = rs.Fields("applicazione").Value
                itmX.Tag = rs.Fields("id").Value
                itmX.Checked = False
                lstUtenteGestione.Items.Add(itmX)

                rs.MoveNext()
			End While
			
			chiudiConnessione(False)
		End If
		
	End Sub
	
	''' <summary>
	''' Item text is the user id, which lstUtenti_SelectedIndexChanged, salvaUtenti and elimina pass
	''' into queries; subitems show name, password, display name and the enabled and administrator
	''' flags as SI or NO.
	''' </summary>
	Private Sub caricaListaUtenti()
		
		Dim itmX As System.Windows.Forms.ListViewItem = Nothing
        Dim sql As String

        lstUtenti.Items.Clear()

        sql = "Select * from tblUtenti order by x1"
        If Not bRsEOF(sql, False) Then
            Do While Not rs.EOF

                itmX = New ListViewItem
                itmX.Text = rs.Fields(0).Value
                itmX.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, rs.Fields(1).Value))
                itmX.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, Nullo(rs.Fields(2))))
                itmX.SubItems.Insert(3, New ListViewItem.ListViewSubItem(Nothing, Nullo(rs.Fields(6))))
                itmX.SubItems.Insert(4, New ListViewItem.ListViewSubItem(Nothing, IIf(rs.Fields(3).Value, "SI", "NO")))
                itmX.SubItems.Insert(5, New ListViewItem.ListViewSubItem(Nothing, IIf(rs.Fields(4).Value, "SI", "NO")))
                ' Field 5 marks rows shown in bold, the same field elimina checks to refuse
                ' deletion.
                If rs.Fields(5).Value Then itmX.Font = New Font(lstUtenti.Font, FontStyle.Bold)
                lstUtenti.Items.Add(itmX)

                rs.MoveNext()
            Loop

            chiudiConnessione(False)

        End If
	End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by the button's Tag text; a Tag matching no case does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button6.Click
        Select Case CType(eventSender, ToolStripItem).Tag
            Case "nuovo"
                nuovo()
            Case "salva"
                salvaUtenti()
            Case "annulla"
                annulla()
            Case "elimina"
                elimina()
            Case "regole"
                apriFiltriIngresso()

        End Select
    End Sub
	
	''' <summary>
	''' Opens the filter rules for the loaded user, or with empty id and name when none is loaded.
	''' </summary>
	Private Sub apriFiltriIngresso()
		
		If strCodiceUtente <> "" Then
			frmFiltriIngresso.visualizza(strCodiceUtente, txtNomeUtenteVisualizzato.Text, False, "")
		Else
			frmFiltriIngresso.visualizza("", "", False, "")
		End If
		
	End Sub
	
	''' <summary>
	''' A new user starts from the same blank state as cancel.
	''' </summary>
	Private Sub nuovo()
		
		annulla()
		
	End Sub
	
	Private Sub annulla()
		
		pulisciDatiUtente()
		
	End Sub
	
	''' <summary>
	''' Needs both a focused list item and a loaded user; a row whose field 5 is true is refused,
	''' otherwise the row is deleted by the focused item's id.
	''' </summary>
	Private Sub elimina()
		
		If Not lstUtenti.FocusedItem Is Nothing And strCodiceUtente <> "" Then
            If Not bRsEOF("Select * from tblUtenti where id=" & lstUtenti.FocusedItem.Text, False) Then
                If rs.Fields(5).Value Then
                    MessageBox.Show("Impossibile eliminare l'amministratore!", "TENTATIVO DI ELIMINAZIONE NON RIUSCITO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                cn.Execute("DELETE FROM tblUtenti where id=" & lstUtenti.FocusedItem.Text)
                chiudiConnessione(False)
                ' The name comes from the list item before caricaListaUtenti clears and refills
                ' the list.
                MessageBox.Show("Utente '" & lstUtenti.FocusedItem.SubItems(1).Text & "' eliminato!", "ELIMINAZIONE ESEGUITA", MessageBoxButtons.OK, MessageBoxIcon.Information)
                caricaListaUtenti()
            End If
		End If
		
	End Sub
	
	''' <summary>
	''' The chosen path is stored in _txtIntestazioneAzienda_6, so it is saved with the other header
	''' fields and reloaded as the logo.
	''' </summary>
	Private Sub cmdRicercaSfogliaLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaSfogliaLogo.Click
		
		With commdlgOpen
			.Filter = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
			
			If .ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
				_txtIntestazioneAzienda_6.Text = .FileName
                picLogo.BackgroundImage = System.Drawing.Image.FromFile(.FileName)
            End If
        End With
		
	End Sub
	
	Private Sub lstUtenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUtenti.SelectedIndexChanged
		' FocusedItem is reached through late binding on sender, and its text is converted to the
		' Short id that caricaDatiUtente expects.
		caricaDatiUtente(sender.focuseditem.text)
	End Sub
	
	Private Sub copiaImgInPersonalizzate()
		
		
	End Sub
	
	''' <summary>
	''' Needs a selected application; times are stored only when the labels parse as dates,
	''' otherwise as null, and sfondo keeps just the file name while the file itself is copied into
	''' pathImgPersonalizzate, where caricaDatiGestione looks for it.
	''' </summary>
	Private Sub salvaDatiGestione()
		
        If cmbGestioni.Text = "" Then Exit Sub
		
        Dim sql As String = getQueryOrarioApplicazioni(cmbGestioni.ItemData(cmbGestioni.SelectedIndex))
        If Not bRsEOF(sql, False) Then
            rs.Fields("dalle").Value = IIf(IsDate(lblOraDalle.Text), FormattaInOreMinuti(lblOraDalle.Text, Nothing), DBNull.Value)
            rs.Fields("alle").Value = IIf(IsDate(lblOraAlle.Text), FormattaInOreMinuti(lblOraAlle.Text, Nothing), DBNull.Value)
            rs.Fields("sfondo").Value = GetNomeFile(CStr(picSfondoMappa.Tag), False)
            CopiaFileInPathCalrara(CStr(picSfondoMappa.Tag), objConnessioni.pathImgPersonalizzate)
            rs.Update()
            chiudiConnessione(False)

            MessageBox.Show("Salvataggio effettuato!", "OPERAZIONE EFFETTUATA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
	End Sub
	
	''' <summary>
	''' Cancel reloads the stored values for the selected application.
	''' </summary>
	Private Sub annullaDatiGestione()
		
		caricaDatiGestione()
		
	End Sub
	
	Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
		Select Case e.ClickedItem.Tag
			Case "salva"
				salvaDatiGestione()
			Case "annulla"
				annullaDatiGestione()
		End Select
	End Sub
	
	''' <summary>
	''' Fills hours and background for the application selected in cmbGestioni; a null time gives an
	''' empty label.
	''' </summary>
	Private Sub caricaDatiGestione()
		
        If cmbGestioni.Text = "" Then Exit Sub

        Dim sql As String = getQueryOrarioApplicazioni(cmbGestioni.ItemData(cmbGestioni.SelectedIndex))
        If Not bRsEOF(sql, False) Then


            If Nullo(rs.Fields("dalle")) = "" Then
                lblOraDalle.Text = ""
            Else
                lblOraDalle.Text = FormattaInOreMinuti(rs.Fields("dalle").Value, Nothing)
            End If

            If Nullo(rs.Fields("alle")) = "" Then
                lblOraAlle.Text = ""
            Else
                lblOraAlle.Text = FormattaInOreMinuti(rs.Fields("alle").Value, Nothing)
            End If

            ' The image is read through a MemoryStream so the file in the custom images folder is
            ' not kept open.
            picSfondoMappa.BackgroundImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgPersonalizzate & rs.Fields("sfondo").Value)))

            ' Tag keeps the full path so saving without browsing again copies the same file and
            ' stores the same name.
            picSfondoMappa.Tag = objConnessioni.pathImgPersonalizzate & rs.Fields("sfondo").Value

            txtImgSfondo.Text = rs.Fields("sfondo").Value
            chiudiConnessione(False)
        End If

    End Sub
	
	Private Sub cmbGestioni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGestioni.SelectedIndexChanged
		caricaDatiGestione()
	End Sub
	
	''' <summary>
	''' Passes the current labels to the time picker.
	''' </summary>
	Private Sub cmdRicercaCambiaOrario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaCambiaOrario.Click
		frmSceltaOrario.visualizzaXCambioOrario(lblOraDalle.Text, lblOraAlle.Text)
	End Sub
	
	''' <summary>
	''' Browsing starts in the custom images folder; the full path chosen goes into Tag for
	''' salvaDatiGestione.
	''' </summary>
	Private Sub cmdRicercaSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaSfoglia.Click
		
		Dim dlg As New System.Windows.Forms.OpenFileDialog
		
		With dlg
			.InitialDirectory = objConnessioni.pathImgPersonalizzate
			
            .Filter = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
            
            If .ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                txtImgSfondo.Text = .FileName
                picSfondoMappa.BackgroundImage = System.Drawing.Image.FromFile(.FileName)
                picSfondoMappa.Tag = .FileName
                
            End If
        End With
		
	End Sub
	
	''' <summary>
	''' Shows this entry's panel inside panContainer and highlights its radio button; the other menu
	''' handlers follow the same pattern.
	''' </summary>
	Private Sub menuDatabase_CheckedChanged(sender As Object, e As EventArgs) Handles menuDatabase.CheckedChanged
		VisualizzaPanelSovrapposti(panDatabase1, panContainer, Me)
		ColoraMenu(menuDatabase.Name)
	End Sub
	
	Private Sub menuUtenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUtenti.CheckedChanged
		VisualizzaPanelSovrapposti(panUtenti2, panContainer, Me)
		ColoraMenu(menuUtenti.Name)
	End Sub
	
	Private Sub menuCambioPassword_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuCambioPassword.CheckedChanged
		VisualizzaPanelSovrapposti(panPassword3, panContainer, Me)
		ColoraMenu(menuCambioPassword.Name)
	End Sub
	
	
	Private Sub menuIntestazioneStampe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuIntestazioneStampe.CheckedChanged
		VisualizzaPanelSovrapposti(panIntestazioneStampe4, panContainer, Me)
		ColoraMenu(menuIntestazioneStampe.Name)
	End Sub
	
	Private Sub menuApplicazioni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuApplicazioni.CheckedChanged
		VisualizzaPanelSovrapposti(panApplicazioni5, panContainer, Me)
		ColoraMenu(menuApplicazioni.Name)
    End Sub

    ''' <summary>
    ''' Backup is only enabled for a local installation, and the network path group is only visible
    ''' for a network one.
    ''' </summary>
    Private Sub rdDatabaseLocali_CheckedChanged(sender As Object, e As EventArgs) Handles rdDatabaseLocaliNoChange.CheckedChanged
        btnBackup.Enabled = True
        grpPathDatabaseRete.Visible = False
    End Sub

    Private Sub rdDatabaseRete_CheckedChanged(sender As Object, e As EventArgs) Handles rdDatabaseReteNoChange.CheckedChanged
        btnBackup.Enabled = False
        grpPathDatabaseRete.Visible = True
    End Sub

    Private Sub btnCambiaDatabaseRete_Click(sender As Object, e As EventArgs) Handles btnCambiaDatabaseRete.Click
        CambiaCartellaDatabase("")

    End Sub

    ''' <summary>
    ''' An empty argument opens the folder chooser. The path must start with \\ and contain Data\DB:
    ''' \\host\share\App passes when \\host\share\App\Data\DB exists, while C:\App is rejected.
    ''' Returns True only when the textbox was updated.
    ''' </summary>
    Private Function CambiaCartellaDatabase(Optional ByVal newPath As String = "") As Boolean
        If String.IsNullOrEmpty(newPath) Then
            newPath = GetNetworkFolders(New FolderBrowserDialog)
        End If

        If Not String.IsNullOrEmpty(newPath) Then
            If newPath.StartsWith("\\") Then
                If isCartellaCalrara(newPath) Then
                    txtPathDatabaseRete.Text = newPath

                    Return True
                Else
                    MessageBox.Show("La cartella selezionata non fa parte di un'installazione di CALRARA." & vbNewLine &
                                    "Selezionare correttamente la cartella e riprovare.", "ERRORE PERCORSO DATABASE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                MessageBox.Show("Selezionare la cartella di CALRARA su un computer diverso da quello in uso.", "ERRORE PERCORSO DATABASE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        Return False
    End Function

    Private Function isCartellaCalrara(path As String) As Boolean
        Return DirectoryExists(path & "\Data\DB")
    End Function

    ''' <summary>
    ''' Every control in flpMenu is cast to RadioButton; the one whose name matches turns light blue
    ''' and the rest white.
    ''' </summary>
    Private Sub ColoraMenu(nomeMenuCliccato As String)

        For Each rd As System.Windows.Forms.RadioButton In flpMenu.Controls
            rd.BackColor = IIf(rd.Name = nomeMenuCliccato, System.Drawing.Color.LightBlue, System.Drawing.Color.White)
        Next

    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        AvviaBackup()

    End Sub

    Private Sub AvviaBackup()
        If MessageBox.Show("CALRARA verrà chiuso per poter eseguire operazioni con i database in tutta sicurezza." & vbNewLine &
                           "Sei sicuro di voler chiudere CALRARA?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' After confirmation the backup program is started from the startup folder and End
            ' terminates this application at once, without running the normal close sequence.
            RunFile("Backup Calrara.exe", Application.StartupPath, ProcessWindowStyle.Normal, "")
            End
        End If
    End Sub

End Class
