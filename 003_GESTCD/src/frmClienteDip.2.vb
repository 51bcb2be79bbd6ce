' Manages one client or employee record, chosen by nApertura, behind a toolbar whose buttons
' dispatch on their Tag to new, edit, save, cancel, soft-delete, navigation and close actions.
' Edits share the bNew, bMod and bInModifica flags, and saving writes through the shared rs
' recordset that apriConnessione opens and chiudiConnessione closes, so each open must be paired
' with a close before the next query. Navigation actions put a command string or a code in
' nIdSelezionato and close the form for the caller to act on. A search panel fills gridElenco from
' rs2, and a timer polls for fingerprint notifications and new camera images.
Partial Friend Class frmClienteDip
    Inherits System.Windows.Forms.Form

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click, _Toolbar1_Button8.Click, _Toolbar1_Button9.Click


        Dim Button As ToolStripItem = eventSender

        ' The Tag strings set on the toolbar items choose the action; a clicked button whose Tag
        ' matches no case does nothing.
        Select Case Button.Tag

            Case "nuovo"
                Call nuovo()
            Case "modifica"
                Call modifica()
            Case "salva"
                Call salva()
            Case "annulla"
                Call annulla()
            Case "elimina"
                Call elimina()
            Case "movimenti"
                Call movimenti()
            Case "prenota"
                Call prenota()
            Case "scheda"
                Call scheda()
            Case "chiudi"
                Call chiudi()

        End Select
    End Sub

    'T1
    Private Sub nuovo()

        ' Buttons 3 and 4 are revealed only when the form shows its select-client button.
        If Me.btnRicercaSelezionaCliente.Visible = True Then
            Me.Toolbar1.Items(_Toolbar1_Button3.Name).Visible = True
            Me.Toolbar1.Items(_Toolbar1_Button4.Name).Visible = True
        End If

        ' The code box is locked because a new record's code is read back from the table after
        ' saving.
        txtCodice.ReadOnly = True
        fraRicerca.Enabled = False
        lblEliminato.Visible = False
        pulisciForm()
        ' Passing an empty code loads the personal fields with no stored values.
        Call CaricaCampiPersonali("")
        bNew = True
        bMod = False
        lblID = ""
        dtIscrizione.Value = Today
    End Sub

    'T2
    Private Sub modifica()
        ' Only the flags change here; the search panel stays enabled and the fields stay as
        ' loaded.
        txtCodice.ReadOnly = True

        bNew = False
        bMod = True

    End Sub

    ''' <summary>
    ''' Controlla che l'inserimento sia corretto
    ''' </summary>
    ''' <returns>Ritorna booleana</returns>
    Private Function bControllaInserimento() As Boolean
        ' Only the first-name combo is checked; any non-empty text there passes, whatever the
        ' surname holds.
        If cmbNome.Text = "" Then
            bControllaInserimento = False
            Exit Function
        End If
        bControllaInserimento = True
    End Function

    Private Function bImprontaNuova(ByVal cod_cliente As String, ByVal idimpronta As String) As Boolean
        Dim strsql As String
        Dim bTrovato As Boolean
        ' Single quotes are doubled so an id like A'1 becomes 'A''1' in the SQL literal.
        strsql = "Select * from " & tblApertura & " where idtemplate='" & Replace(idimpronta, "'", "''") & "'"
        ' Excluding the record's own code lets an existing record be saved again with its own
        ' fingerprint id without matching itself.
        If cod_cliente <> "" Then strsql = strsql & " and cod_cli <> " & Val(cod_cliente)
        ' The function returns whatever bRsEOF reports for this query; ControllaImprontaInserita
        ' reads False as the id being held by another record.
        bTrovato = bRsEOF(strsql, False)
        bImprontaNuova = bTrovato

    End Function

    Private Function ControllaImprontaInserita() As Boolean
        ' An empty id or "0" means no fingerprint, so the duplicate check is skipped and the save
        ' goes on.
        If txtIDImpronta.Text <> "" And txtIDImpronta.Text <> "0" Then
            If bImprontaNuova(txtCodice.Text, txtIDImpronta.Text) = False Then
                MsgBox("Il codice impronta è già stato assegnato ad un altro nominativo." & vbCrLf & _
                       "Verificare che l'impronta corrisponda al nominativo selezionato.", MsgBoxStyle.Exclamation, "OPERAZIONE FALLITA")
                Return False
            End If
        End If

        Return True
    End Function

    'T3
    Private Sub salva()

        If bControllaInserimento() = False Then
            MsgBox("Inserire correttamente nome e cognome", MsgBoxStyle.Exclamation, "NOME E/O COGNOME NON INSERITI")
            Exit Sub
        End If

        ' The wait cursor and DoEvents let the form repaint before the database work starts.
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        ' An empty code is handled like a new record, so a record that was never saved is added as
        ' a new row.
        If bNew = True Or txtCodice.Text = "" Then

            If ControllaImprontaInserita() = False Then
                Exit Sub
            End If

            ' The whole table is opened so AddNew can append; the enrolment date is taken from
            ' today, not from dtIscrizione.
            apriConnessione("Select * from " & tblApertura, False)

            rs.AddNew()
            rs.Fields("dataiscrizione").Value = FormatDateTime(Now, DateFormat.ShortDate)
            rs.Fields("data_prima_iscrizione").Value = getFormatoData(Now, Nothing)    'data prima iscrizione

        Else

            If ControllaImprontaInserita() = False Then
                Exit Sub
            End If

            ' For an update the row is found by numeric code, and the enrolment date comes from
            ' the date picker.
            apriConnessione("Select * from " & tblApertura & " where cod_cli = " & Val(txtCodice.Text), False)
            rs.Fields("dataiscrizione").Value = getFormatoData(dtIscrizione.Value, Nothing)

        End If

        rs.Fields("cognome").Value = cmbCognome.Text
        rs.Fields("nome").Value = cmbNome.Text
        rs.Fields("telefono").Value = txttel.Text
        rs.Fields("cellulare").Value = txtcell.Text
        rs.Fields("fax").Value = txtfax.Text
        rs.Fields("codfis").Value = txtCodFisc.Text

        ' Clients store a VAT number, while the other record type stores a role from cmbQualifica
        ' instead.
        If nApertura = tipoApertura.Clienti Then
            rs.Fields("piva").Value = txtPIva.Text
        Else
            rs.Fields("qualifica").Value = cmbQualifica.Text
        End If

        rs.Fields("idtemplate").Value = VuotoNumero(Me.txtIDImpronta.Text)

        ' The fingerprint text goes into idtemplate and the value kept in the box's Tag goes into
        ' idimpronta.
        rs.Fields("idimpronta").Value = VuotoNumero(Me.txtIDImpronta.Tag) 'contenente il parametro multistar se disponibile (necessario per il DB)

        rs.Fields("ndoc").Value = txtDocumento.Text
        rs.Fields("email").Value = txtemail.Text
        rs.Fields("indirizzo").Value = txtIndirizzo.Text
        rs.Fields("citta").Value = txtcitta.Text
        rs.Fields("provincia").Value = txtprov.Text
        rs.Fields("cap").Value = txtcap.Text
        rs.Fields("note").Value = txtnote.Text
        ' The deleted flag is written from the label's visibility, which elimina and annulla keep
        ' in step.
        rs.Fields("cancellato").Value = lblEliminato.Visible


        Dim strName As String = ""
        Dim strPath As String = ""
        Dim strEstensione As String = ""
        Dim strNomeFileFoto As String = ""
        Dim bPrimaVolta As Boolean = True
        Dim nCount As Int16 = 0

        ' Clients and employees keep their photos in separate folders taken from objConnessioni.
        strPath = IIf(nApertura = tipoApertura.Clienti, objConnessioni.pathFotoClienti, objConnessioni.pathFotoDipendenti)

        ' Files are touched only when a photo path is set and differs from the stored value; when
        ' no path is set, or it equals the stored value, the field is written empty.
        If lblPathFoto <> "" And Nullo(rs.Fields("foto")) <> lblPathFoto Then '<-- CONTROLLO SE FOTO ESISTE,IN CASO DI "NUOVO" potrebbe essere vuoto , e confronta se le foto sono differenti
            strName = GetNomeFile(txtPathFoto, True)
            strEstensione = GetEstensioneFile(txtPathFoto)
            strNomeFileFoto = strName & strEstensione

            ' A photo picked from outside the photo folder, compared without case, is copied into
            ' it; one already inside only has its file name stored.
            If GetPercorsoFile(lblPathFoto, True).ToUpper <> strPath.ToUpper Then

                If FileExists(lblPathFoto) Then

                    'copio la foto da dove è selezionata alla cartella della foto nell'ap
                    While bPrimaVolta = True

                        If FileExists(strPath & strNomeFileFoto) Then
                            strNomeFileFoto = strName & "_" & nCount & strEstensione
                            nCount += 1
                        Else
                            bPrimaVolta = False
                        End If

                    End While

                    ' The copy overwrites, though the loop above has already chosen a name not in
                    ' use.
                    My.Computer.FileSystem.CopyFile(lblPathFoto, strPath & strNomeFileFoto, True)

                    rs.Fields("foto").Value = strNomeFileFoto

                Else

                    ' A path whose file no longer exists leaves the record with no photo.
                    rs.Fields("foto").Value = ""
                End If
            Else
                rs.Fields("foto").Value = GetNomeFile(txtPathFoto, False)
            End If
        Else
            rs.Fields("foto").Value = ""
        End If

        rs.Update()
        ' The table was opened in full, so the last row after Update is taken as the new record
        ' and its generated code is shown.
        If bNew = True Or txtCodice.Text = "" Then
            rs.MoveLast()
            txtCodice.Text = CStr(rs.Fields("cod_cli").Value)
        End If

        chiudiConnessione(False)

        'inserisco i dati per il certificato medico sul DB

        Dim strsql As String

        ' Certificates are saved only when the certificate picker is shown; clearing its check
        ' deletes every certificate row for this code.
        If dtDataCert.Visible = True Then
            If dtDataCert.Checked = False Then
                eseguiQuery("Delete from tblCertificati where cod_cli=" & Val(txtCodice.Text))
            Else
                ' Sorting newest first makes the current row the most recent certificate.
                strsql = "Select * from tblCertificati where cod_cli=" & Val(txtCodice.Text) & " order by data_presentazione desc,ora_presentazione desc"
                apriConnessione(strsql, False)
                ' A new certificate row gets the current date and time. The most recent existing
                ' row, the one the card shows, is restamped only when the certificate date changes.
                If rs.EOF = True Then
                    rs.AddNew()
                    rs.Fields("data_presentazione").Value = getFormatoData(CStr(Now), Nothing)
                    rs.Fields("ora_presentazione").Value = FormattaInOreMinuti(CStr(Now), Nothing)
                    rs.Fields("cod_cli").Value = txtCodice.Text
                Else
                    If rs.Fields("data_cert").Value <> getFormatoData(dtDataCert.Value, Nothing) Then
                        rs.Fields("data_presentazione").Value = getFormatoData(CStr(Now), Nothing)
                        rs.Fields("ora_presentazione").Value = FormattaInOreMinuti(CStr(Now), Nothing)
                    End If
                End If
                ' The expiry field receives the same date as the certificate date.
                rs.Fields("data_cert").Value = getFormatoData(dtDataCert.Value, Nothing)
                rs.Fields("scadenza_certificato").Value = getFormatoData(dtDataCert.Value, Nothing)
                rs.Update()
                chiudiConnessione(False)
            End If
        End If

        ' Personal fields and the fingerprint link are saved after the code is known, so a new
        ' record already has its code.
        SalvaValoriPersonali()

        Call aggiornaImprontaDB(txtIDImpronta.Text)
        ' Clearing bInModifica stops chiudi from asking to save again.
        bInModifica = False
        bNew = False
        Cursor.Current = Cursors.Default
        MsgBox("Salvataggio effettuato!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        ' The combos are reloaded so a newly saved name appears in them.
        caricaCombo()

        ' Re-enables the search panel that nuovo disabled.
        fraRicerca.Enabled = True
    End Sub

    'T4
    Private Sub annulla()
        ' Clears the fields without writing anything; a half-entered new record is discarded.
        pulisciForm()
        bNew = False
        bMod = False
        lblID = ""
        fraRicerca.Enabled = True
        If dtDataCert.Visible = True Then dtDataCert.Checked = False
        lblEliminato.Visible = False
    End Sub

    'T5
    Private Sub elimina()

        Dim strsql As String

        ' Without a code there is no row to flag.
        If txtCodice.Text = "" Then
            MsgBox("Selezionare un nominativo da eliminare", vbExclamation, "NESSUN NOMINATIVO SELEZIONATO")
            Exit Sub
        End If

        'mi accerto che il nominativo non sia eliminato
        If lblEliminato.Visible = False Then
            If nApertura = tipoApertura.Clienti Then
                ' Only clients get the warning about their movements; other records get a plain
                ' confirmation.
                strsql = "Eliminando '" & cmbCognome.Text & " " & cmbNome.Text & "' verranno eliminati tutti i riferimenti ai movimenti del cliente." & vbCrLf & _
                                                     "Sei sicuro di voler proseguire con l'eliminazione?"
            Else
                strsql = "Sei sicuro di voler eliminare '" & cmbCognome.Text & " " & cmbNome.Text & "'?"
            End If

            If MsgBox(strsql, vbQuestion + MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
                eseguiQuery("UPDATE " & tblApertura & " SET cancellato=true WHERE cod_cli=" & Val(txtCodice.Text))
                ' On deletion the current fingerprint id is passed to aggiornaImprontaDB, on
                ' restore an empty string.
                aggiornaImprontaDB(txtIDImpronta.Text)
                MsgBox("Eliminazione effettuata!", vbInformation + MsgBoxStyle.OkOnly, "")
                lblEliminato.Visible = True
            End If
        Else
            If MsgBox("Sei sicuro di voler ripristinare '" & cmbCognome.Text & " " & cmbNome.Text & "'?", vbQuestion + MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
                eseguiQuery("UPDATE " & tblApertura & " SET cancellato=false WHERE cod_cli=" & Val(txtCodice.Text))
                aggiornaImprontaDB("")
                MsgBox("Ripristino effettuato!", vbInformation + MsgBoxStyle.OkOnly, "")
                lblEliminato.Visible = False
            End If
        End If

    End Sub

    'T6
    Private Sub movimenti()
        ' The caller reads this string after the form closes; with no record, code 0 is sent.
        If txtCodice.Text <> "" Then
            nIdSelezionato = "frmMovimentiCliente.visualizza(" & txtCodice.Text & ")"
        Else
            nIdSelezionato = "frmMovimentiCliente.visualizza(0)"
        End If
        Close()
    End Sub

    'T6
    Private Sub prenota()
        ' Without a numeric code nothing is set and the form stays open.
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then
            nIdSelezionato = "frmPrenotazione.visualizza , " & txtCodice.Text
            Close()
        End If
    End Sub

    'T7
    Private Sub seleziona()
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then

            ' A deleted record can still be chosen, but only after confirmation.
            If lblEliminato.Visible = True Then
                If MsgBox("Sei sicuro di voler selezionare un nominativo eliminato?", vbQuestion + MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            nIdSelezionato = txtCodice.Text
            Close()
        End If
    End Sub

    'T7
    Private Sub scheda()
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then
            ' The command string carries the code after a comma, matching the form used by
            ' prenota.
            nIdSelezionato = "frmSchedaCliente.visualizza , " & txtCodice.Text
            Close()
        End If
    End Sub

    'T8
    Private Sub chiudi()
        ' The prompt appears only for an edited record that has a code; an unsaved new record
        ' closes with no prompt.
        If bInModifica = True And txtCodice.Text <> "" Then
            If MsgBox("Salvare le modifiche apportate alla scheda?", vbQuestion + MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
                salva()
            End If
        End If

        Close()

    End Sub

    Private Sub stampaCliente(ByVal bScheda As Boolean)

        Dim strcod As String
        Dim f As frmStampa

        ' A card print needs a selected code; otherwise an empty code is passed to frmStampa.
        If bScheda Then 'devo stampare la scheda
            If Trim(txtCodice.Text) = "" Then

                MsgBox("Selezionare un nominativo per poterne stampare la relativa scheda!", MsgBoxStyle.Exclamation, "NESSUN NOMINATIVO SELEZIONATO")
                Exit Sub

            End If
            strcod = txtCodice.Text
        Else
            strcod = ""
        End If

        f = New frmStampa

        ' bCert only switches the third argument passed to frmStampa.visualizza.
        If bCert Then
            f.visualizza(nApertura, False, True, strcod)
        Else
            f.visualizza(nApertura, False, False, strcod)
        End If

    End Sub

    Private Sub txtCodFisc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodFisc.KeyPress
        ' Upper may turn the key into 0, which marks the keystroke as swallowed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = Upper(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCodFisc_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtCodFisc.Leave
        ' Uppercases again on leaving, which also covers text pasted in without key presses.
        txtCodFisc.Text = UCase(txtCodFisc.Text)
    End Sub

    Private Sub pulisciOggettiInPanel(ByRef pan As Panel)
        ' Only direct children of the panel are visited; controls nested in inner containers keep
        ' their values.
        For Each obj As Control In pan.Controls

            ' Controls are matched by name prefix; any txt or cmb whose name contains "ricerca",
            ' in any case, keeps the user's search text.
            If (obj.Name.StartsWith("txt") Or obj.Name.StartsWith("cmb")) And InStr(1, obj.Name, "ricerca", CompareMethod.Text) = 0 Then
                obj.Text = ""
            End If

            ' Every dt-named child must be a DateTimePicker, or the cast throws.
            If obj.Name.StartsWith("dt") Then
                CType(obj, System.Windows.Forms.DateTimePicker).Value = Today
            End If

            If obj.Name.StartsWith("img") Then
                ' imgTool keeps its image; every other img control gets the no-image icon.
                If obj.Name <> "imgTool" Then
                    CType(obj, PictureBox).BackgroundImage = fgen.mdlGrafica.getIconaNoImmagine
                End If
            End If

        Next
    End Sub


    Private Sub pulisciForm()
        Call pulisciOggettiInPanel(Me.Frame1)
        Call pulisciOggettiInPanel(Me.Frame2)
        Call pulisciOggettiInPanel(Me.panIngresso)

        ' These are reset here because they are not children of the three cleared panels.
        lblEliminato.Visible = False
        dtDataCert.Checked = False
        txtIDImpronta.Text = ""
    End Sub

    Private Sub txtCodice_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodice.KeyPress


        ' The key is turned into a code and back unchanged; only the null character is swallowed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub inizializzaGrigliaElenco()

        With gridElenco
            .Rows.Clear()
            .RowCount = 0

            ' The three columns match the query's name, cod_cli and citta fields in that order.
            .ColumnCount = 3

            .Columns(0).HeaderText = "Nominativo"
            .Columns(1).HeaderText = "ID"
            .Columns(2).HeaderText = "Città"


            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .RowTemplate.Height = 30

            .Columns(0).Width = 150

            ' The ID column is created second but displayed first.
            .Columns(1).DisplayIndex = 0
            .Columns(1).Width = 30

            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

        End With

    End Sub


    Private Sub RicercaEPrecarica(Optional ByVal bTutti As Boolean = False)
        Dim strsql As String
        Dim strRicerca As String

        If bTutti Then
            ' Listing all passes the two-character length check, and the LIKE filter below is
            ' skipped when bTutti is set.
            strRicerca = "%%"
        Else
            strRicerca = txtRicerca.Text
        End If


        inizializzaGrigliaElenco()

        If strRicerca = "" Then

            ' State 1 is the ADO open state, so rs2 is closed before the form is cleared.
            If rs2 IsNot Nothing Then
                If rs2.State = 1 Then chiudiConnessione(True)
            End If

            Me.lblTotClienti.Text = CStr(0)
            pulisciForm()
            Exit Sub
        End If

        ' A single-character search leaves the grid empty and the total unchanged.
        If Len(strRicerca) > 1 Then

            strsql = "SELECT " & tblApertura & ".nome + ' ' + " & tblApertura & ".cognome as Nominativo," & _
                    tblApertura & ".cod_cli,citta " & _
                    " FROM " & tblApertura & _
                    " LEFT JOIN " & strTblCampiPersonali & _
                    " ON " & tblApertura & ".cod_cli = " & strTblCampiPersonali & ".cod_cli " & _
                    " WHERE 1=1 "

            If bTutti = False Then

                'la prima voce del combo sono io , se ho selezionato me,quindi qualcosa nel campo ricerca il valore del
                'filtro sarà "" altrimenti avrà dei valori
                If cmbFiltroCampi.ItemData(cmbFiltroCampi.SelectedIndex + 1) = String.Empty Then
                    strsql = strsql & " AND " & getStrCampoDaUtente(cmbFiltroCampi.Text)
                Else
                    strsql = strsql & " AND " & cmbFiltroCampi.ItemData(cmbFiltroCampi.SelectedIndex + 1)
                End If
                ' Matches values starting with the text, e.g. "Ros" becomes LIKE 'Ros%', with
                ' quotes doubled.
                strsql = strsql & " LIKE '" & Replace(strRicerca, "'", "''") & "%'"

            End If


            ' Index 0 lists all records, 1 only those not deleted, 2 only deleted ones.
            Select Case cmbFiltroRicerca.SelectedIndex
                Case 0
                    strsql = strsql & ""
                Case 1
                    strsql = strsql & " and cancellato=false"
                Case 2
                    strsql = strsql & " and cancellato=true"
            End Select

            strsql = strsql & " order by " & tblApertura & ".nome"


            ' bRsEOF with True loads rs2, which is then copied into the grid when it has rows.
            If bRsEOF(strsql, True) = False Then
                CaricaGrigliaDaRs(gridElenco, rs2)
            End If

            lblTotClienti.Text = CStr(gridElenco.RowCount)

        End If

    End Sub

    ''' <summary>
    ''' Carica la griglia con i dati mandatigli
    ''' </summary>
    Private Sub CaricaGrigliaDaRs(ByRef grid As DataGridView, ByRef rec As ADODB.Recordset)
        Dim i As Integer
        Dim w As Integer
        Dim t As Integer

        t = 0

        With grid

            .Rows.Clear()


            ' The loop runs RecordCount times, so it adds nothing if the cursor reports -1, as ADO
            ' does when the count is unknown.
            For i = 1 To rec.RecordCount
                t = .Rows.Add
                ' Every recordset field goes to the cell of the same index, so the grid needs at
                ' least as many columns as fields.
                For w = 0 To rec.Fields.Count - 1
                    .Rows(t).Cells(w).Value = Trim(Nullo(rec.Fields(w)))
                Next
                rec.MoveNext()
            Next
        End With

    End Sub

    Private Sub ControllaNuovaImmagine()


        ' The camera buttons are enabled only while the camera image folder exists.
        If Not DirectoryExists(GetPercorsoFile(pathImmaginiCam, True)) Then
            ToolStripButton11.Enabled = False
            ToolStripButton12.Enabled = False
        Else
            ToolStripButton11.Enabled = True
            ToolStripButton12.Enabled = True
        End If

        If FileExists(pathImmaginiCam) Then

            'qua lavoro stranamente anche con le date

            Dim nomeFile As String = String.Copy(pathImmaginiCam)
            Dim percorso As String = GetPercorsoFile(nomeFile, True)
            Dim estensione As String = GetEstensioneFile(nomeFile)
            Dim nome As String = GetNomeFile(nomeFile, True)

            ' The copy gets the name plus a timestamp before the extension; hh is the 12-hour
            ' clock, so morning and afternoon hours give the same digits.
            nomeFile = percorso & nome & Format(Now, "yyyyMMddhhmmss") & estensione

            ' strPathUltimaFoto keeps the copy's path for later use as the last photo.
            strPathUltimaFoto = nomeFile

            My.Computer.FileSystem.CopyFile(pathImmaginiCam, nomeFile, True)

            ' The copy is shown and the original deleted. The image is read through a stream, as
            ' the imaging library cannot open a path written with backslashes under Mono.
            imgUltimaFoto.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(nomeFile)))

            ' Deleting the original stops the next tick from picking up the same image again.
            My.Computer.FileSystem.DeleteFile(pathImmaginiCam)


        End If

    End Sub

    Private Sub timerNotifiche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerNotifiche.Tick

        ' On each tick notifications are checked only when fingerprint support is installed, and
        ' camera polling only while bControllaUltimaImmagine is set.
        If objInstallazioni.IMPRONTE Then
            Call ControllaNotifiche()
        End If

        If bControllaUltimaImmagine Then
            ControllaNuovaImmagine()
        End If


    End Sub


End Class
