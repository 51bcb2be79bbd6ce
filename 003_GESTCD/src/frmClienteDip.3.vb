Partial Friend Class frmClienteDip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restituisce l'ultimo ID di impronta registrato. Questa funzione è necessaria perchè, nel caso l'app. host sia spenta oppure accesa in più istanze,
    ''' in un caso ricevo una notifica in cui risultato è vuoto e dato invece è popolato,
    ''' nell'altro caso risultato contiene il response da parte del db di aver ricevuto il dato correttamente.
    ''' </summary>
    ''' <param name="idnotifica">Chiave di tabella utile a capire se i record sono
    ''' stati elaborati</param>
    ''' <param name="bFonteHost">Indica se il record è nostro; viene utilizzata per compilare
    ''' bResponso nelle query delle notifiche</param>
    Private Function getUltimoIDRegistrato(ByRef idnotifica As Long, ByRef bFonteHost As Boolean) As String
        ' Returns the newest usable registration notification as "data ora: value" and, through
        ' its ByRef parameters and the shared id_segnalato, also passes back the row key, whether
        ' this instance wrote the row and the bare id; it returns "" when no row qualifies or the
        ' value is "0" or "1". For example, with dato "0123", an empty risultato and data and ora
        ' D and T, it returns "D T: 0123" and sets id_segnalato to "0123".
        Dim strSQL, strResult As String

        ' Own rows qualify only once risultato is filled, rows from other sources as soon as dato
        ' is filled; TOP 1 with idnotifica descending means only the single newest qualifying row
        ' is ever looked at, so older rows are never revisited.
        strSQL = "SELECT TOP 1 dato,risultato,data,ora,idnotifica,fonte FROM tblNotifiche " & _
                 "WHERE " & _
                 " (operazione=1 AND fonte='" & mioNome & "' AND risultato<>'') OR " & _
                    " (operazione=1 AND fonte<>'" & mioNome & "' AND dato<>'') " & _
                 " ORDER BY idnotifica desc"

        ' The rows come back in the shared rsNotifiche, which this function closes on every path
        ' before returning.
        Call mdlImpronte.ApriRecordsetNotifiche(strSQL)

        If Not rsNotifiche.EOF Then

            ' Set only when a row is found; otherwise the caller's value is left as it was.
            bFonteHost = rsNotifiche("fonte").Value = mioNome

            ' risultato takes priority over dato, so a row whose answer has already been written
            ' back is read through its answer.
            strResult = Nullo(rsNotifiche("risultato"))
            If strResult = "" Then
                strResult = Nullo(rsNotifiche("dato"))
            End If

            ' "0" and "1" are treated as values still waiting for acceptance, not as ids, so such
            ' a row ends in the "" return below with id_segnalato left empty.
            If strResult <> "" AndAlso (strResult <> "0" And strResult <> "1") Then

                ' This is the only place id_segnalato is filled; ControllaNotifiche clears it
                ' before the call and tests it afterwards to decide whether a new id arrived.
                id_segnalato = strResult

                strResult = rsNotifiche("data").Value & " " & rsNotifiche("ora").Value & ": " & strResult

                ' idnotifica is written only on this path; otherwise the caller keeps its initial
                ' 0.
                idnotifica = rsNotifiche("idnotifica").Value
                rsNotifiche.Close()

                Return strResult
            End If

        End If

        ' Also reached when the recordset is empty or the value was rejected, so rsNotifiche is
        ' never left open for the next ApriRecordsetNotifiche.
        rsNotifiche.Close()
        Return ""

    End Function

    ''' <summary>
    ''' Shows the dated label in the combo while ItemData keeps the bare id, selects the new entry,
    ''' marks the notification as processed with the prepared SQL and then ends the pending request
    ''' state.
    ''' </summary>
    Private Sub AggiungiNuovaNotificaImpronta(ByVal strsql As String, ByVal id As String)
        cmbIDRicevuti.Items.Add(id)  'aggiungo solo l'ultimo ID ricevuto alla combo
        ' ItemData of the last entry is what ControllaNotifiche compares against to avoid adding
        ' the same id twice.
        cmbIDRicevuti.ItemData(cmbIDRicevuti.Items.Count - 1) = id_segnalato

        cmbIDRicevuti.SelectedIndex = cmbIDRicevuti.Items.Count - 1

        lblNuovoIDImpronta = id_segnalato

        cnNotifiche.Execute(strsql)
        ' An empty lblIDNotifica is what lets nuovaImpronta send a new request and makes
        ' annullaImpronta report that there is nothing to cancel.
        lblIDNotifica = ""

    End Sub

    ''' <summary>
    ''' se esiste un ID non ancora elaborato lo aggiunge alla combo degli ID ricevuti
    ''' </summary>
    Private Sub ControllaNotifiche()
        ' Asks getUltimoIDRegistrato for the newest usable row and, when it carries an id that is
        ' not yet the last combo entry, builds the UPDATE for that row and hands both to
        ' AggiungiNuovaNotificaImpronta.
        Dim id, strsql As String
        Dim idnotifica As Long = 0
        Dim bFonteHost As Boolean = True

        'resetto la variabile
        id_segnalato = ""

        'tutti quelli che non hanno ancora modificato nulla non hanno alcun senso,
        'quindi identifica sempre e solo l'ultimo valore. Questo mi porta ad avere una serie di vantaggi:
        '- posso rispondere a notifiche vecchie (magari anche un mese fa)
        '- non ci sono mai più notifiche vecchie piantate su tabella
        '- il primo menu non appesantisce mai inutilmente
        '28/11/2008
        'la stessa cosa vale se c'è un dato di risposta in attesa su tabella
        'ora devo distinguere 2 casi
        ''caso app. host+client,   risultato non è vuoto valore '0' cancella l'impronta
        ''caso client senza host,  risultato è vuoto, il valore in dato è '0' cancella l'impronta
        id = getUltimoIDRegistrato(idnotifica, bFonteHost)

        'se risultato è 1 oppure 0 ignoro perchè questi valori sono solo in attesa di accettazione
        If id_segnalato <> "" And id_segnalato <> "0" Then

            ' For a row from another source the extra fields close the notification and set
            ' risultato to '1', which getUltimoIDRegistrato then rejects, so that row stops
            ' yielding an id on later checks; an own row is only flagged and keeps matching.
            strsql = "UPDATE tblNotifiche SET bElaborato=true"

            ''se io sono il cliente devo anche fare la chiusura notifica
            If Not bFonteHost Then strsql = strsql & ", bLetto=true, bResponso=true, risultato='1' "

            ' idnotifica is non-zero here, because id_segnalato is only filled on the same path
            ' that sets it.
            strsql = strsql & " WHERE idnotifica=" & idnotifica

            ''se l'id e' diverso da quello dell'ultimo elemento della combo lo aggiungo, altrimenti rimango in attesa
            If cmbIDRicevuti.Items.Count = 0 Then
                AggiungiNuovaNotificaImpronta(strsql, id)

            ElseIf id_segnalato <> cmbIDRicevuti.ItemData(cmbIDRicevuti.Items.Count - 1) Then
                AggiungiNuovaNotificaImpronta(strsql, id)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The combo text has the form "data ora: id", so its last four characters are taken as the id;
    ''' a text of four characters or fewer is ignored. For example "D T: 0123" gives "0123".
    ''' </summary>
    Private Sub cmdAssegnaNuovoIDImpronta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssegnaNuovoIDImpronta.Click
        Dim selectedID As String

        If String.IsNullOrEmpty(cmbIDRicevuti.Text) OrElse cmbIDRicevuti.Text.Length <= 4 Then
            Exit Sub
        End If

        selectedID = cmbIDRicevuti.Text.Substring(cmbIDRicevuti.Text.Length - 4)

        ' Only a numeric tail is copied, so a text that does not end in four digits leaves
        ' txtIDImpronta unchanged.
        If IsNumeric(selectedID) Then

            txtIDImpronta.Text = selectedID

        End If

    End Sub

    ''' <summary>
    ''' While waiting, the confirm button is disabled and captioned "In attesa..." and
    ''' timerNotifiche is stopped; otherwise the button reads "Conferma" and the timer runs again.
    ''' In both cases the panel is made visible.
    ''' </summary>
    Private Sub AttesaResponsoNotifica(ByVal bAttesa As Boolean)

        panNuovaImpronta.Visible = True
        cmdAssegnaNuovoIDImpronta.Text = IIf(bAttesa, "In attesa...", "Conferma")
        cmdAssegnaNuovoIDImpronta.Enabled = Not bAttesa

        If bAttesa Then
            timerNotifiche.Stop()
            timerNotifiche.Enabled = False
        Else
            timerNotifiche.Enabled = True
            timerNotifiche.Start()
        End If

    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        avanzamentoDB(False)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        avanzamentoDB(True)
    End Sub

    Private Sub nuovaImpronta()

        ' A non-empty lblIDNotifica means a registration request is still open;
        ' AggiungiNuovaNotificaImpronta and annullaImpronta are what clear it.
        If Me.lblIDNotifica <> "" Then
            MsgBox("E' già in corso una richiesta di registrazione." & vbCrLf & _
                   "Attendere il completamento dell'operazione e riprovare.", MsgBoxStyle.Exclamation, "OPERAZIONE INTERROTTA")
            Exit Sub
        End If

        Dim oFrm As New frmLettori
        Dim strDest As String


        ' frmLettori returns the chosen destination; an empty string sends no request.
        strDest = oFrm.visualizza

        If strDest <> "" Then

            ' Starts timerNotifiche before the request is sent.
            AttesaResponsoNotifica(False)

            InviaRichiestaNotifica(tipoNotifica.REGISTRAZIONE, "", strDest)
            ' Reads back the key of the request just written, so that annullaImpronta can delete
            ' that row.
            Me.lblIDNotifica = getUltimaNotificaRegistrazione(strDest)

        End If

    End Sub

    ''' <summary>
    ''' Returns the idnotifica of the newest registration notification sent by this instance to
    ''' strDest, ordered by data and ora, or "" when there is none.
    ''' </summary>
    Private Function getUltimaNotificaRegistrazione(ByVal strDest As String) As String
        Dim strSQL As String

        strSQL = "Select idnotifica from tblNotifiche " & _
                 " where fonte='" & mioNome & "' " & _
                 " and operazione=1" & _
                 " and destinazione='" & strDest & "'" & _
                 " order by data desc, ora desc"

        Call ApriRecordsetNotifiche(strSQL)
        If Not rsNotifiche.EOF Then
            getUltimaNotificaRegistrazione = rsNotifiche(0).Value
        Else
            getUltimaNotificaRegistrazione = ""
        End If

    End Function

    ''' <summary>
    ''' Deletes the open registration request identified by lblIDNotifica and clears it; without an
    ''' open request it only shows a warning.
    ''' </summary>
    Private Sub annullaImpronta()
        Dim strsql As String

        If Me.lblIDNotifica = "" Then
            MsgBox("Nessuna richiesta da annullare.", MsgBoxStyle.Exclamation, "OPERAZIONE FALLITA")
            Exit Sub
        End If

        strsql = "DELETE FROM tblNotifiche WHERE idnotifica=" & Me.lblIDNotifica
        cnNotifiche.Execute(strsql)

        lblIDNotifica = ""
        MsgBox("Richiesta di registrazione annullata correttamente.", MsgBoxStyle.Information, "OPERAZIONE ESEGUITA")

    End Sub

    ''' <summary>
    ''' Sends a deletion notification for the id in txtIDImpronta to every reader listed in
    ''' tblImpostazioni, then clears the fingerprint reference stored on the current record and ends
    ''' any open request.
    ''' </summary>
    Private Sub eliminaImpronta()
        Dim lettore, strsql As String

        If txtIDImpronta.Text = "" Then
            MsgBox("Nessuna impronta selezionata. Impossibile eseguire la cancellazione.", MsgBoxStyle.Critical, "OPERAZIONE FALLITA")
            Exit Sub
        End If

        strsql = "Select idfim from tblImpostazioni"
        ' When bRsEOF reports no rows, the jump to dopo skips the sends; otherwise rs holds one
        ' row per reader.
        If bRsEOF(strsql, False) Then GoTo dopo
        Do While Not rs.EOF

            lettore = rs("idfim").Value

            InviaRichiestaNotifica(tipoNotifica.CANCELLAZIONE, txtIDImpronta.Text, lettore)

            rs.MoveNext()
        Loop

dopo:
        txtIDImpronta.Text = ""
        ' Passing "" clears idtemplate on the current record, and for customers also on the
        ' related tables.
        aggiornaImprontaDB("")

        Me.lblIDNotifica = ""
        ' The same message is shown whether or not any reader row existed.
        MsgBox("Richiesta di cancellazione inviata correttamente.", MsgBoxStyle.Information, "OPERAZIONE ESEGUITA")
    End Sub

    ''' <summary>
    ''' Removes the customer's communications, today's entries and daily entries; bookings starting
    ''' today or later are kept but blocked, with a note giving the reason.
    ''' </summary>
    Private Sub eliminaPrenotazioniCliente(ByVal cod_cliente As String)
        Dim strsql As String

        strsql = "DELETE FROM tblComunicazioniCliente WHERE cod_cliente=" & cod_cliente
        eseguiQuery(strsql)

        strsql = "DELETE FROM tblIngressi WHERE cod_cli=" & cod_cliente
        strsql = strsql & " AND data=#" & getFormatoData(Now, True) & "#"
        eseguiQuery(strsql)

        strsql = "DELETE FROM tblIngressiGiornalieri WHERE cod_cliente=" & cod_cliente
        eseguiQuery(strsql)

        strsql = "UPDATE tblPrenotazioni SET bBloccata=true,noteBlocco='Cliente eliminato dall''archivio' WHERE cod_cli=" & cod_cliente & " AND dal>=#" & getFormatoData(Now, True) & "#"
        eseguiQuery(strsql)

    End Sub

    ''' <summary>
    ''' Writes strImpronta as the fingerprint reference of the record in txtCodice, resetting
    ''' idimpronta to 0; without a code nothing happens, and the default "" clears the reference.
    ''' </summary>
    Private Sub aggiornaImprontaDB(Optional ByVal strImpronta As String = "")
        Dim strsql As String

        If txtCodice.Text = "" Then
            Exit Sub
        End If

        ' The table name comes from tblApertura, so the same update serves whichever archive the
        ' form was opened on.
        strsql = "UPDATE " & tblApertura & " SET idtemplate='" & strImpronta & "',idimpronta=0 WHERE cod_cli=" & txtCodice.Text
        eseguiQuery(strsql)

        ' The entry table and, when the fingerprint option is active, the two daily tables are
        ' kept in step only for customers.
        If nApertura = tipoApertura.Clienti Then

            strsql = "UPDATE tblIngressi SET nID='" & strImpronta & "' WHERE cod_cli=" & txtCodice.Text
            eseguiQuery(strsql)

            If objInstallazioni.IMPRONTE Then
                'nel caso delle impronte registro le prenotazioni giornaliere in questi due campi, cosi le 
                'verifiche in fase di lettura delle impronte risultano molto più veloci
                strsql = "UPDATE tblComunicazioniCliente SET idimpronta='" & strImpronta & "' WHERE cod_cliente=" & txtCodice.Text
                eseguiQuery(strsql)

                strsql = "UPDATE tblIngressiGiornalieri SET idimpronta='" & strImpronta & "' WHERE cod_cliente=" & txtCodice.Text
                eseguiQuery(strsql)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag; tags other than "nuovo", "annulla" and "elimina" do
    ''' nothing.
    ''' </summary>
    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        Dim strTag As Object

        strTag = e.ClickedItem.Tag

        If strTag = "nuovo" Then
            Me.nuovaImpronta()

        ElseIf strTag = "annulla" Then
            Me.annullaImpronta()

        ElseIf strTag = "elimina" Then
            Me.eliminaImpronta()

        End If
    End Sub

    Private Sub cmdPulisciCodImpronta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPulisciCodImpronta.Click
        txtIDImpronta.Text = ""
    End Sub

    ''' <summary>
    ''' frmStampa returns a query string, empty when no search is to run; its rows fill the grid,
    ''' and the result count decides between a warning, loading the single match, or clearing the
    ''' form.
    ''' </summary>
    Private Sub ricercaAvanzata()
        Dim frmRic As New frmStampa, strFiltro As String
        Dim lblResult As String = ""

        ' bCert only changes the third argument passed to frmStampa.
        If bCert Then
            lblResult = frmRic.visualizza(nApertura, True, True, "")
        Else
            lblResult = frmRic.visualizza(nApertura, True, False, "")
        End If

        With Me.gridElenco
            If lblResult <> "" Then

                Call inizializzaGrigliaElenco()

                ' With True the rows come back in rs2, which feeds the grid; an empty result
                ' leaves the freshly initialised grid with zero rows.
                If Not bRsEOF(lblResult, True) Then CaricaGrigliaDaRs(gridElenco, rs2)

                If .RowCount = 0 Then
                    Me.lblTotClienti.Text = 0
                    Call pulisciForm()
                    strFiltro = ""
                    Select Case nApertura
                        Case tipoApertura.Clienti
                            strFiltro = "cliente"

                        ' The qualifica combo is reloaded only on the dipendenti path.
                        Case tipoApertura.Dipendenti
                            CaricaComboQualifica()
                            strFiltro = "dipendente"
                    End Select
                    MessageBox.Show("Nessun " & strFiltro & " trovato con i parametri inseriti." & vbCrLf & _
                                        "Ricordarsi di premere il tasto Invio prima di confermare la ricerca.", UCase(strFiltro), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                Else
                    Me.lblTotClienti.Text = .RowCount
                    ' Column 1 of the only row holds the code passed to caricaDatiCliente.
                    If Me.lblTotClienti.Text = "1" Then
                        'se c'è solo un cliente converto il codice in numero e mando a caricare i dati del cliente
                        caricaDatiCliente(CLng(.Rows(0).Cells(1).Value))

                    Else
                        pulisciForm()
                    End If
                End If

            Else
                pulisciForm()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs only when chkEliminaFoto is checked; the images are released first, then deletion of
    ''' the folder is tried up to eleven times, with i counting from 10 down to 0.
    ''' </summary>
    Private Sub eliminaUltimeFoto()
        '15/12/2006
        'elimino la cartella delle ultime foto solo se richiesto
        Dim currPathUltimeFoto As String, i As Int16 = 10, lblResult As Boolean

        If Not Me.chkEliminaFoto.Checked Then
            Exit Sub
        End If

        currPathUltimeFoto = GetPercorsoFile(pathImmaginiCam, True)

        If DirectoryExists(currPathUltimeFoto) Then
            'libero sempre le immagini prima di eliminare la cartella
            If Not imgUltimaFoto.BackgroundImage Is Nothing Then
                imgUltimaFoto.BackgroundImage = Nothing
            End If
            If Not imgFoto.BackgroundImage Is Nothing Then
                imgFoto.BackgroundImage = Nothing
            End If

            lblResult = True
            ' lblResult means "still to retry": success sets it to False and ends the loop, while
            ' an exception is swallowed and leads to another attempt until i drops below 0.
            Do While lblResult And i >= 0
                Try
                    ' DoEvents lets pending UI messages run between attempts, for example after
                    ' the images have been released.
                    Application.DoEvents()
                    If My.Computer.FileSystem.DirectoryExists(currPathUltimeFoto) Then _
                        My.Computer.FileSystem.DeleteDirectory(currPathUltimeFoto, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    lblResult = False
                Catch ex As Exception
                    lblResult = True
                End Try
                i = i - 1
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file, starting in the folder derived from strPathUltimaFoto when
    ''' that path is set, and passes the chosen file to ImpostaPicFoto.
    ''' </summary>
    Private Sub SfogliaUltimeFoto()
        Dim odlg As New System.Windows.Forms.OpenFileDialog

        With odlg
            .Title = "Seleziona la foto da importare"

            .Filter = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"

            If Not String.IsNullOrEmpty(strPathUltimaFoto) Then
                .InitialDirectory = GetPercorsoFile(strPathUltimaFoto, True)
            End If

            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                Call ImpostaPicFoto(.FileName)
            End If
        End With

        odlg.Dispose()

    End Sub

    Private Sub ScattaNuovaFoto()
        ' Process.Start does not wait for the program to finish, so the snapshot is not available
        ' yet when this method returns.
        Dim startInfo As New System.Diagnostics.ProcessStartInfo

        startInfo.Arguments = "/auto"
        ' The full path: Mono does not look for a bare name in WorkingDirectory.
        startInfo.FileName = IO.Path.Combine(Application.StartupPath(), "TelleLix.exe")
        startInfo.WorkingDirectory = Application.StartupPath()

        System.Diagnostics.Process.Start(startInfo)
        ' The timer picks up the snapshot that TelleLix leaves in pathImmaginiCam.
        timerNotifiche.Start()
    End Sub

    Private Sub btnAggiornaLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaLista.Click
        RicercaEPrecarica(False)
    End Sub

    Private Sub StampaEsportaClientiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaEsportaClientiToolStripMenuItem.Click
        stampaCliente(False)
    End Sub

    Private Sub StampaSchedaClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaSchedaClienteToolStripMenuItem.Click
        stampaCliente(True)
    End Sub

    ''' <summary>
    ''' Both captions are built from getStringaOperazione for Operazione.ORDINE, so their wording
    ''' follows what that function returns.
    ''' </summary>
    Private Sub impostaCaptionOggetti()

        Me._Toolbar1_Button6.Text = "Storico " & LCase(getStringaOperazione(Operazione.ORDINE, False))
        Me._Toolbar1_Button7.Text = "Nuovo " & getStringaOperazione(Operazione.ORDINE, True)

    End Sub

    Private Sub gridElenco_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridElenco.KeyUp
        With Me.gridElenco
            ' Guards against an empty grid and a blank selected cell before reading the code.
            If .RowCount = 0 OrElse .SelectedCells(0).Value.ToString = "" Then Exit Sub

            'sostituito la procedura in modo da avere sempre il codice del cliente
            caricaDatiCliente(.Rows(.SelectedCells(0).RowIndex).Cells(1).Value)

        End With
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ricercaAvanzata()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RicercaEPrecarica(True)
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolWebcam.Click
        ScattaNuovaFoto()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        ' Applies the last captured image and its path to the main photo.
        Me.ImpostaPicFoto(Me.imgUltimaFoto.BackgroundImage, strPathUltimaFoto)

    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Me.SfogliaUltimeFoto()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.SfogliaFoto()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' An empty path is passed to ImpostaPicFoto.
        Me.ImpostaPicFoto("")
    End Sub

    Private Sub _cmdSceltaAggiorna_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdSceltaAggiorna_1.Click
        Call CaricaComboQualifica()
    End Sub

    Private Sub _cmdRicercaNuovo_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdRicercaNuovo_1.Click
        Dim oFrm As New frmQualifiche

        oFrm.visualizza("")

    End Sub

    Private Sub _cmdRicercaModifica_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdRicercaModifica_1.Click
        Dim oFrm As frmQualifiche

        If String.IsNullOrEmpty(cmbQualifica.Text) Then Exit Sub

        oFrm = New frmQualifiche
        ' ItemData of the selected entry is passed to frmQualifiche, while a new qualifica opens
        ' it with "".
        oFrm.visualizza(cmbQualifica.ItemData(cmbQualifica.SelectedIndex))
    End Sub

    Private Sub btnSelezionaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaSelezionaCliente.Click
        Me.seleziona()
    End Sub

    Private Sub btnApriGestioneCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApriGestioneCampi.Click
        Me.MostraNascondiGestioneCampi()
    End Sub

    Private Sub lstCampiPersonali_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lstCampiPersonali.BeforeLabelEdit
        ' Labels in the list are never edited in place; renaming goes through
        ' txtNuovoCampoPersonale and SalvaCampoPersonale.
        e.CancelEdit = True
    End Sub

    Private Sub lstCampiPersonali_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lstCampiPersonali.ItemSelectionChanged
        ' The Tag copied below is the stored column name, which SalvaCampoPersonale uses as the
        ' old column to copy from and drop.
        txtCampoPersonale.Text = e.Item.Text
        txtValoreCampoPersonale.Text = e.Item.SubItems(1).Text

        txtNuovoCampoPersonale.Text = e.Item.Text
        txtNuovoCampoPersonale.Tag = e.Item.Tag
    End Sub

    Private Sub btnConfermaCampoPersonale_Click(sender As Object, e As EventArgs) Handles btnConfermaCampoPersonale.Click
        Call Me.ConfermaCampoPersonale()
    End Sub

    ''' <summary>
    ''' Writes the trimmed value into the selected list item only, leaving the database untouched;
    ''' it needs both a field name and a selected item.
    ''' </summary>
    Private Sub ConfermaCampoPersonale()
        If String.IsNullOrEmpty(txtCampoPersonale.Text.Trim) Then
            Exit Sub
        End If

        If lstCampiPersonali.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        lstCampiPersonali.SelectedItems(0).SubItems(1).Text = txtValoreCampoPersonale.Text.Trim
        txtCampoPersonale.Text = String.Empty
        txtValoreCampoPersonale.Text = String.Empty

    End Sub

    Private Sub MostraNascondiGestioneCampi()
        ' Toggles between Fill and Bottom; any other Dock value becomes Fill.
        panCampiPersonali.Dock = IIf(panCampiPersonali.Dock = Windows.Forms.DockStyle.Fill, DockStyle.Bottom, DockStyle.Fill)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.NuovoCampoPersonale()
    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        Me.SalvaCampoPersonale()
    End Sub

    Private Sub ToolStripButton10_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' Restores the original name kept in Tag, discarding the unsaved edit.
        txtNuovoCampoPersonale.Text = txtNuovoCampoPersonale.Tag
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Me.EliminaCampoPersonale()
    End Sub

    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        Me.MostraNascondiGestioneCampi()
    End Sub

    Private Sub NuovoCampoPersonale()
        Me.txtNuovoCampoPersonale.Text = String.Empty
        ' An empty Tag tells SalvaCampoPersonale that this is a new field, so it only adds a
        ' column.
        Me.txtNuovoCampoPersonale.Tag = String.Empty
    End Sub

    Private Sub SalvaCampoPersonale()
        Dim newDescCampo As String
        Dim vecchioDescCampo As String
        Dim strSql As String

        newDescCampo = txtNuovoCampoPersonale.Text
        If String.IsNullOrEmpty(newDescCampo) Then
            MessageBox.Show("Inserire una descrizione del campo.", "ESITO SALVATAGGIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The column name is "p_" plus the text in lower case with spaces turned into underscores,
        ' so "Taglia Scarpe" becomes "p_taglia_scarpe".
        newDescCampo = "p_" & newDescCampo.Replace(Space(1), "_").ToLower

        vecchioDescCampo = txtNuovoCampoPersonale.Tag.ToString
        ' The comparison is case-insensitive, so a change that only affects letter case is not
        ' saved.
        If newDescCampo.ToLower = vecchioDescCampo.ToLower Then
            'la descrizione non è cambiata
            Exit Sub
        End If

        strSql = "Select * from " & strTblCampiPersonali
        If bEsisteCampoInDB(strSql, newDescCampo) Then
            MessageBox.Show("Esiste già un campo con il nome scelto, modificarlo e riprovare.", "ESITO SALVATAGGIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The new column is always created first; for a rename, the old column is copied and
        ' dropped afterwards.
        strSql = "ALTER TABLE " & strTblCampiPersonali & " ADD COLUMN " & NomeColonnaSQL(newDescCampo) & " varchar(255)"
        eseguiQuery(strSql)

        If Not String.IsNullOrEmpty(txtNuovoCampoPersonale.Tag) Then
            If Not bRsEOF("Select * from " & strTblCampiPersonali, False) Then
                Do While Not rs.EOF
                    ' Values are copied row by row from the old column before it is dropped;
                    ' dropping it first would lose them.
                    rs.Fields(newDescCampo).Value = rs.Fields(txtNuovoCampoPersonale.Tag).Value
                    rs.MoveNext()
                Loop
                chiudiConnessione(False)
            End If
            strSql = "ALTER TABLE " & strTblCampiPersonali & " DROP COLUMN " & NomeColonnaSQL(txtNuovoCampoPersonale.Tag.ToString)
            eseguiQuery(strSql)
        End If

        MessageBox.Show("Salvataggio effettuato!", "ESITO SALVATAGGIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Reloads the fields for the current code so the list shows the new structure.
        Call Me.CaricaCampiPersonali(txtCodice.Text)
    End Sub

    Private Sub EliminaCampoPersonale()
        Dim descCampo, strSql As String

        descCampo = txtNuovoCampoPersonale.Text
        If String.IsNullOrEmpty(descCampo) Then
            MessageBox.Show("Selezionare un campo da eliminare.", "ESITO ELIMINAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Sicuro di voler eliminare il campo '" & descCampo & "'?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("Eliminazione annullata.", "ESITO ELIMINAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Builds the column name with the "p_" prefix and underscores but, unlike
        ' SalvaCampoPersonale, keeps the letter case of the text.
        descCampo = "p_" & descCampo.Replace(Space(1), "_")
        strSql = "ALTER TABLE " & strTblCampiPersonali & " DROP COLUMN " & NomeColonnaSQL(descCampo)
        eseguiQuery(strSql)

        MessageBox.Show("Campo eliminato!", "ESITO ELIMINAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Call Me.CaricaCampiPersonali(txtCodice.Text)

    End Sub

    Private Function NomeColonnaSQL(ByVal nome As String) As String
        ' Wraps the name in brackets and doubles any closing bracket, so "p_a]b" becomes
        ' "[p_a]]b]".
        Return "[" & nome.Replace("]", "]]") & "]"
    End Function

End Class
