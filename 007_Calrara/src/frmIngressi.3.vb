' Handles the entries part of the client-entries form: registering a single entry or exit,
' browsing an archive of entries filtered by date, state, type and room, and a daily list of
' booked entries. The methods share form-level state: strCodice holds the current client code,
' tmpidingresso the id of the loaded entry (empty when none is loaded or the entry is unsaved),
' and bNew and bSaldato drive which buttons are enabled. Picking an archive row goes through
' CaricaSelezionato to caricaDatiIngresso, which fills the fields and this state; toolbar handlers
' then read it to save, record the exit, delete, print or book. Every query is built by string
' concatenation, and the tblIngressi and tblTotali ones are limited to the table number in
' nTabSelezionato.
Imports System.Data.SqlClient
Imports Microsoft
Imports System.net.Mail
Imports System.String
Imports System.Threading.Thread
Imports ADODB
Imports System.Drawing.Point
Imports fgen

Partial Friend Class frmIngressi
	Inherits System.Windows.Forms.Form



#Region "Eventi"


    ''' <summary>
    ''' Runs the search on the registration search control first, because the chosen client code is
    ''' only in lblNome.Tag once the search has finished. The photo and, when the client has
    ''' messages, the client card are then loaded for that code.
    ''' </summary>
    Private Sub cercaClienteArchivio()
        ObjCercaCliente1.RicercaCliente()
        strCodice = ObjCercaCliente1.lblNome.Tag
        CaricaFotoCliente(strCodice, imgFoto)
        If getCountMessaggiSchedaCliente(strCodice) > 0 Then
            apriSchedaCorrente()
        End If

    End Sub

    ''' <summary>
    ''' Payments are looked up by entry id, so an entry that was never saved cannot be paid here and
    ''' only gets the warning.
    ''' </summary>
    Private Sub cmdRicercaAcconto_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdRicercaAcconto.Click
        If tmpidingresso <> "" Then
            getAccontiCliente(tmpidingresso, strCodice, tipoMovimenti.INGRESSO, nTabSelezionato)
        Else
            MessageBox.Show("Nessun ingresso corrente. " & vbCrLf & "Selezionare un ingresso dalla lista e riprovare." & vbCrLf & "Se si sta registrando un ingresso salvarlo e riprovare.", "INGRESSO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Column 0 is the selection checkbox (rows are added with False there), so it is hidden only
    ''' while the grid is printed and shown again afterwards.
    ''' </summary>
    Private Sub stampaVisualizzatiArchivio()
        Dim tit As String = "Archivio ingressi dal " & getFormatoData(dtPeriodo_0.Text) & " al " & getFormatoData(dtPeriodo_1.Text)
        dgvIngressi.Columns.Item(0).Visible = False
        StampaGriglia(dgvIngressi, tit, componiStrFiltri)
        dgvIngressi.Columns.Item(0).Visible = True
    End Sub

    ''' <summary>
    ''' Builds the filter line printed under the title, for example "Movimento: &lt;state text&gt; -
    ''' Tipo ingresso: &lt;type text&gt;".
    ''' </summary>
    Private Function componiStrFiltri() As String
        Return "Movimento: " & cmbStatoIngresso.Text & " - Tipo ingresso: " & cmbTipoIngresso.Text
    End Function

#End Region


    ''' <summary>
    ''' Sets up the form: each of the three search controls feeds its own panel (registration, daily
    ''' list, archive), so each button gets a different handler.
    ''' </summary>
    Private Sub frmIngressi_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)

        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cmbCognome_Click

        AddHandler ObjCercaCliente2.btnCerca.Click, AddressOf txtCliente_Click
        AddHandler ObjCercaCliente3.btnCerca.Click, AddressOf cercaClienteArchivioIngresso_Click

        ' The manual gate-opening button is only offered on installations with fingerprint
        ' readers.
        toolApriVarco.Visible = objInstallazioni.IMPRONTE

        MostraNascondiRegistrazione(True)

        ' Index 2 of the daily state combo adds no state filter, so the first daily list shows
        ' every booking.
        cmbStatoIngressoGiornaliero.SelectedIndex = 2
        CaricaIngressiGiornalieri()

    End Sub

    ''' <summary>
    ''' With bIngresso True only the entry button shows; with False the exit button and
    ''' ToolStripButton12 show instead. bNascondiTutti hides all three whatever bIngresso is, which
    ''' is used for entries that are already closed.
    ''' </summary>
    Private Sub MostraNascondiRegistrazione(bIngresso As Boolean, Optional bNascondiTutti As Boolean = False)
        If bNascondiTutti Then
            toolRegIngresso.Visible = False
            toolRegUscita.Visible = False
            ToolStripButton12.Visible = False
        Else
            toolRegIngresso.Visible = bIngresso
            toolRegUscita.Visible = Not bIngresso
            ToolStripButton12.Visible = Not bIngresso

            If objInstallazioni.IMPRONTE Then
            End If
        End If
    End Sub


    ''' <summary>
    ''' When the bill is settled the payment button becomes a disabled label, so a paid entry cannot
    ''' be charged again from here.
    ''' </summary>
    Private Sub ImpostaPulsantePagamento()
        If bSaldato = True Then
            cmdRicercaAcconto.Text = "Il conto è stato saldato"
            cmdRicercaAcconto.Enabled = False
        Else
            cmdRicercaAcconto.Text = "Pagamento"
            cmdRicercaAcconto.Enabled = True
        End If
    End Sub


#Region "Registrazione"

    ''' <summary>
    ''' Loads one entry by id within the current table number. If no row matches, the fields and
    ''' state keep their previous values and only the exit-time button is refreshed.
    ''' </summary>
    Private Sub caricaDatiIngresso(id As Integer)
        Dim rs As New DataSet

        If bNotDatasetEof(rs, "Select * from tblIngressi where idingresso=" & id & " and nTab=" & nTabSelezionato, strConn) Then

            With rs.Tables(0).Rows(0)
                strCodice = .Item("cod_cli").ToString
                ObjCercaCliente1.lblNome.Tag = strCodice
                ObjCercaCliente1.lblNome.Text = getNominativoCliente(strCodice)
                dtDataIngresso.Value = getFormatoData(.Item("data").ToString)
                txtOraIngresso.Text = FormattaInOreMinuti(.Item("oraIn").ToString)

                ' An entry that already has an exit time is closed, so all registration buttons
                ' are hidden; an open entry shows the exit buttons.
                If Not String.IsNullOrEmpty(.Item("oraOut").ToString) Then
                    txtOraUscita.Text = FormattaInOreMinuti(.Item("oraOut").ToString)
                    MostraNascondiRegistrazione(True, True)
                Else
                    txtOraUscita.Text = ""
                    MostraNascondiRegistrazione(False)
                End If

                txtPrezzoIngresso.Text = FormattaInEuro(.Item("prezzo").ToString)
                txtNote.Text = .Item("note").ToString
                ' The column is read as text, and VB converts text such as "True" or "False" to
                ' Boolean when it is assigned.
                bSaldato = .Item("saldato").ToString
                tmpidingresso = .Item("idingresso").ToString

                ImpostaPulsantePagamento()

                ' Marking the entry as not new is what enables the exit-time button in
                ' AbilitaDisabilitaPulsantiCambiaOrario below.
                bNew = False

                CaricaFotoCliente(strCodice, imgFoto)
            End With

            rs.Clear()
        End If

        AbilitaDisabilitaPulsantiCambiaOrario()

    End Sub

    ''' <summary>
    ''' Shared handler for the registration toolbar, dispatching on each button's Tag; "ingresso"
    ''' and "salva" both save, and a tag not listed does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(eventSender As System.Object, eventArgs As System.EventArgs) Handles _Toolbar1_Button5.Click, _Toolbar1_Button3.Click, toolRegUscita.Click, ToolStripButton12.Click, toolRegIngresso.Click, ToolStripButton11.Click

        Dim Button As ToolStripItem = eventSender
        Select Case Button.Tag
            Case "ingresso", "salva"
                salva()
            Case "uscita"
                uscita()
            Case "elimina"
                elimina()
            Case "scheda"
                apriSchedaCorrente()
            Case "prenota"
                prenota()
        End Select
    End Sub

    ''' <summary>
    ''' Decides which fingerprint id is sent when opening the gate by hand: the client's own id if
    ''' there is one, otherwise the manual-entry constant.
    ''' </summary>
    Private Sub ApriManualmenteVarco()
        If strCodice = "" Then
            ' ID_IMPRONTA_INGRESSO_MANUALE is passed both when no client is loaded and when the client has no fingerprint
            ' id.
            AttivaIngressoUscitaManuale(ID_IMPRONTA_INGRESSO_MANUALE)
        Else
            Dim id As String = getIdImprontaFromCliente(strCodice)
            If String.IsNullOrEmpty(id) Then
                AttivaIngressoUscitaManuale(ID_IMPRONTA_INGRESSO_MANUALE)
            Else
                AttivaIngressoUscitaManuale(id)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the registration panel to a blank entry dated today at the current time. The code "0"
    ''' passed for the photo is the same "no client" code that other methods skip. bNew is not
    ''' changed here; callers set it.
    ''' </summary>
    Private Sub pulisciCampi()
        strCodice = ""
        ObjCercaCliente1.lblNome.Text = ""
        dtDataIngresso.Value = Date.Today
        txtOraIngresso.Text = Now().ToShortTimeString
        txtOraUscita.Text = ""
        txtPrezzoIngresso.Text = ""
        txtNote.Text = ""
        tmpidingresso = ""
        CaricaFotoCliente("0", imgFoto)
        bSaldato = False

        MostraNascondiRegistrazione(True)

        ImpostaPulsantePagamento()

    End Sub

    ''' <summary>
    ''' Choosing an exit time only makes sense for an entry already saved, so the button follows
    ''' bNew.
    ''' </summary>
    Private Sub AbilitaDisabilitaPulsantiCambiaOrario()

        cmdSceltaOraUscita.Enabled = Not bNew
    End Sub

    ''' <summary>
    ''' The fields are cleared before bNew is set, and the button refresh comes last so it sees the
    ''' new flag.
    ''' </summary>
    Private Sub nuovo()
        pulisciCampi()
        bNew = True

        AbilitaDisabilitaPulsantiCambiaOrario()
    End Sub

    ''' <summary>
    ''' Needs a loaded entry and asks for confirmation with the client's name. After deleting it
    ''' clears the form and reloads the archive so the deleted row disappears. The button refresh
    ''' runs even when the user answers No.
    ''' </summary>
    Private Sub elimina()

        If tmpidingresso = "" Then
            MessageBox.Show("Selezionare l'ingresso da eliminare", "INGRESSO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("Sei sicuro di voler eliminare l'entrata del cliente '" & ObjCercaCliente1.lblNome.Text & "' ?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
            eliminaIngressoDaID(tmpidingresso)
            MessageBox.Show("Ingresso eliminato!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            pulisciCampi()
            CaricaIngressiArchivio()
        End If

        AbilitaDisabilitaPulsantiCambiaOrario()
    End Sub

    ''' <summary>
    ''' Removes the entry together with its totals rows (type INGRESSO) and its daily-list rows. The
    ''' daily-list delete is not limited by nTabSelezionato. Callers pass the id as text, which VB
    ''' converts to Integer.
    ''' </summary>
    Private Sub eliminaIngressoDaID(idIngresso As Integer)
        eseguiQuery("DELETE FROM tblIngressi WHERE idingresso=" & idIngresso & " and nTab=" & nTabSelezionato)
        eseguiQuery("DELETE FROM tblTotali WHERE idpren=" & idIngresso & " and ntipo=" & tipoMovimenti.INGRESSO & " and nTab=" & nTabSelezionato)
        eseguiQuery("DELETE FROM tblIngressiGiornalieri WHERE idpren=" & idIngresso & " and tipopren=" & tipoMovimenti.INGRESSO)
    End Sub

    ''' <summary>
    ''' The receipt title carries today's date, not the entry date. The report is asked for with
    ''' type 2 as Int16.
    ''' </summary>
    Private Sub stampaRicevuta()
        If tmpidingresso = "" Then
            MessageBox.Show("Selezionare l'ingresso di cui si vuole stampare la ricevuta", "INGRESSO NON SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim strTile As String = "RICEVUTA 'INGRESSO' DEL " & getFormatoData(Now)
            stampaReportRicevuta(strTile, tmpidingresso, CType(2, Int16))
        End If
    End Sub

    ''' <summary>
    ''' Opens the booking form with the current client already chosen when one is loaded, otherwise
    ''' empty.
    ''' </summary>
    Private Sub prenota()
        If strCodice <> "" Then
            Call frmPrenotazione.visualizza("", strCodice)
        Else
            Call frmPrenotazione.visualizza()
        End If
    End Sub

    ''' <summary>
    ''' Records the exit at the current time for the loaded entry, opens the gate on fingerprint
    ''' installations, and reloads the archive. With no loaded entry only the button refresh runs.
    ''' txtOraUscita is not updated here.
    ''' </summary>
    Private Sub uscita()
        If tmpidingresso <> "" Then
            salvaUscita(tmpidingresso, FormattaInOreMinuti(Now()), strCodice, dtDataIngresso.Value)
            MessageBox.Show("Uscita registrata", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If objInstallazioni.IMPRONTE Then
                ApriManualmenteVarco()
            End If
            CaricaIngressiArchivio()
        End If

        AbilitaDisabilitaPulsantiCambiaOrario()
    End Sub

#End Region

#Region "Archivio Ingressi"

    ''' <summary>
    ''' Rebuilds the archive grid from a WHERE clause assembled from the filters. For example,
    ''' client 15, state index 0 and type index 2 add " and tblIngressi.cod_cli=15 and oraOut is
    ''' null and bTessera=true " after the date range.
    ''' </summary>
    Private Sub CaricaIngressiArchivio()
        Dim strFiltroCli As String = ""

        ' An empty Tag or "0" means no client is chosen, so no client filter is added.
        If CStr(ObjCercaCliente3.lblNome.Tag) <> "" AndAlso CStr(ObjCercaCliente3.lblNome.Tag) <> "0" Then
            strFiltroCli = strFiltroCli & " and tblIngressi.cod_cli=" & CStr(ObjCercaCliente3.lblNome.Tag)
        End If


        ' Index 0 keeps entries still inside (no exit time), index 1 keeps those that left, and
        ' any other index adds no filter.
        Select Case cmbStatoIngresso.SelectedIndex
            Case 0
                strFiltroCli = strFiltroCli & " and oraOut is null"
            Case 1
                ' solo ingressi usciti
                strFiltroCli = strFiltroCli & " and not oraOut is null"
        End Select


        ' Type indexes: 0 all, 1 cash only (neither fingerprint nor card), 2 card holders, 3
        ' fingerprint.
        Select Case cmbTipoIngresso.SelectedIndex
            Case 0
                'tutti

            Case 1
                'solo ingressi via cassa 
                strFiltroCli = strFiltroCli & " and bImpronta=false and btessera=false "
            Case 3
                'solo ingressi con impronta 
                strFiltroCli = strFiltroCli & " and bImpronta=true "
            Case 2
                'tesserati 
                strFiltroCli = strFiltroCli & " and bTessera=true "
        End Select

        ' The room filter applies only when rooms are enabled and their panel is visible; index 0
        ' adds no filter. The room id comes from ItemData.
        If objInstallazioni.ATTIVITA And panSaleArchivio.Visible Then

            If cmbSaleArchivio.SelectedIndex > 0 Then
                strFiltroCli = strFiltroCli & " AND idsala=" & cmbSaleArchivio.ItemData(cmbSaleArchivio.SelectedIndex) & " "
            End If

        End If

        Dim dt0 As String = getFormatoData(dtPeriodo_0.Text, True)
        Dim dt1 As String = getFormatoData(dtPeriodo_1.Text, True)

        ' Both dates are wrapped in # as date literals and BETWEEN includes both ends of the
        ' period.
        Dim filtroDate As String = "(tblIngressi.data BETWEEN #" & dt0 & "# AND #" & dt1 & "#)"


        With dgvIngressi

            .Rows.Clear()
            .RowTemplate.Height = 40
            .SuspendLayout()

            Dim rs As New DataSet
            Dim strTipoIngresso As String

            If bNotDatasetEof(rs, "Select * from tblIngressi where " & filtroDate & strFiltroCli & " and nTab=" & nTabSelezionato & " order by data,oraIn", strConn) Then

                Dim row As ListViewItem = Nothing

                For Each rw As DataRow In rs.Tables(0).Rows

                    strTipoIngresso = ""

                    ' The card flag wins over the fingerprint flag, so a row with both set shows
                    ' as a card entry; a row with neither shows as cash.
                    If rw.Item("bTessera") Then
                        strTipoIngresso = getTipoIngresso(tipoIngresso.TESSERA)
                    Else
                        If rw.Item("bImpronta") Then
                            strTipoIngresso = getTipoIngresso(tipoIngresso.IMPRONTA)
                        Else
                            strTipoIngresso = getTipoIngresso(tipoIngresso.CASSA)
                        End If
                    End If

                    ' Column order: checkbox (False), client name, price with €, date, time in,
                    ' time out (blank when null), entry type, client code.
                    .Rows.Add(False, getNominativoCliente(rw.Item("cod_cli").ToString), FormattaInEuro(rw.Item("prezzo").ToString) & " €", getFormatoData(rw.Item("data").ToString), FormattaInOreMinuti(rw.Item("oraIn").ToString), IIf(String.IsNullOrEmpty(rw.Item("oraOut").ToString), "", FormattaInOreMinuti(rw.Item("oraOut").ToString)), strTipoIngresso, rw.Item("cod_cli").ToString)
                    ' The row Tag keeps idingresso, which CaricaSelezionato and the bulk delete
                    ' read back.
                    .Rows.Item(.RowCount - 1).Tag = rw.Item("idingresso").ToString

                Next

                rs.Clear()

            End If

            ' The second-to-last column (entry type) fills the remaining width.
            .Columns.Item(.ColumnCount - 2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .ResumeLayout()

        End With


    End Sub

    ''' <summary>
    ''' -1 means no row is chosen. The Tag text is passed to the Integer parameter of
    ''' caricaDatiIngresso.
    ''' </summary>
    Private Sub CaricaSelezionato(nR As Integer)
        If nR = -1 Then Exit Sub

        caricaDatiIngresso(dgvIngressi.Rows(nR).Tag)

    End Sub

    ''' <summary>
    ''' After one confirmation, deletes every row whose checkbox in column 0 is ticked, then reloads
    ''' the grid once at the end.
    ''' </summary>
    Private Sub eliminaIngressiSelezionati()
        If MessageBox.Show("Sei sicuro di voler eliminare gli ingressi dei clienti selezionati?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
            For Each ro As DataGridViewRow In dgvIngressi.Rows
                If ro.Cells(0).Value Then
                    eliminaIngressoDaID(ro.Tag)
                End If
            Next
            CaricaIngressiArchivio()
            MessageBox.Show("Ingressi eliminati!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmbStatoIngresso_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbStatoIngresso.SelectedIndexChanged
        CaricaIngressiArchivio()
    End Sub

    Private Sub cmbTipoIngresso_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        CaricaIngressiArchivio()
    End Sub

    Private Sub cmbSaleArchivio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSaleArchivio.SelectedIndexChanged
        CaricaIngressiArchivio()
    End Sub

    ''' <summary>
    ''' Shared handler for the archive toolbar, dispatching on each button's Tag.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click, ToolStripButton4.Click, ToolStripButton5.Click

        Dim Button As ToolStripItem = sender
        Select Case Button.Tag
            Case "aggiorna" : CaricaIngressiArchivio()
            Case "ricerca" : apriMovimentiCliente(0)
            Case "elimina" : eliminaIngressiSelezionati()
        End Select

    End Sub

    ''' <summary>
    ''' Loads the row and switches to the registration panel only for a real row. With -1 the
    ''' client-card check still runs on whatever strCodice held before.
    ''' </summary>
    Private Sub ModificaIngressoCliente(nR As Integer)
        CaricaSelezionato(nR)
        If nR > -1 Then
            ScambiaPanel(OpIngressi.REGISTRAZIONE)
        End If
        If getCountMessaggiSchedaCliente(strCodice) > 0 Then
            apriSchedaCorrente()
        End If
    End Sub

    ''' <summary>
    ''' A KeyAscii of 0 after the euro check marks the key as handled, so the character is dropped;
    ''' otherwise the possibly changed character is written back.
    ''' </summary>
    Private Sub txtPrezzoIngresso_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrezzoIngresso.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ControllaInserimentoEuro(KeyAscii, txtPrezzoIngresso)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the whole amount again when the field loses focus, since key filtering alone does not
    ''' cover pasted or partial values.
    ''' </summary>
    Private Sub txtPrezzoIngresso_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtPrezzoIngresso.Leave
        ControllaEuroInserito(txtPrezzoIngresso)
    End Sub


#End Region

#Region "Archivio prenotazioni giornaliero"

    ''' <summary>
    ''' Shared handler for the daily-list toolbar. Tags are compared as strings, and an unknown tag
    ''' does nothing.
    ''' </summary>
    Private Sub ToolStrip2_ButtonClick(eventSender As System.Object, eventArgs As System.EventArgs) Handles ToolStripButton6.Click, ToolStripButton10.Click, ToolStripButton9.Click, ToolStripButton8.Click, ToolStripButton7.Click, ToolStripButton1.Click

        Dim Button As ToolStripItem = eventSender
        Select Case CStr(Button.Tag)
            Case "aggiorna" : CaricaIngressiGiornalieri()
            Case "crea" : aggiornaLista()
            Case "ricerca" : cercaClienteGiornaliero()
            Case "scheda" : apriScheda()
            Case "modifica" : dettagliPrenotazione()
            Case "stampavisualizzati" : stampaVisualizzatiGiornaliero()
            Case "ingressomanuale" : ingressoManuale()
        End Select

    End Sub

    ''' <summary>
    ''' Column 5 holds the state text and column 1 the client code. Only rows with a blank state
    ''' (neither entered nor exited) start a manual entry.
    ''' </summary>
    Private Sub ingressoManuale()
        With dgvIngressiGiornaliero
            If .SelectedRows.Count() = 0 Then Exit Sub

            Dim nR As Integer = .SelectedRows(0).Index
            If .Item(5, nR).Value = "" Then
                visualizzaPerIngressoManuale(.Item(1, nR).Value, 0)
                If getCountMessaggiSchedaCliente(strCodice) > 0 Then
                    apriSchedaCorrente()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the client card for the client code in column 1 of the first selected row; nothing
    ''' happens without a selection.
    ''' </summary>
    Private Sub apriScheda()
        With dgvIngressiGiornaliero

            If .SelectedRows.Count() = 0 Then Exit Sub

            Dim nR As Integer = .SelectedRows(0).Index

            frmSchedaCliente.visualizza(.Item(1, nR).Value)

        End With
    End Sub

    ''' <summary>
    ''' Skips an empty code and the "0" placeholder, so no card opens when no client is loaded.
    ''' </summary>
    Private Sub apriSchedaCorrente()
        If (Not String.IsNullOrEmpty(strCodice)) And strCodice <> "0" Then

            frmSchedaCliente.visualizza(strCodice)

        End If
    End Sub

    ''' <summary>
    ''' Shows the movements of the selected row's client within the current table number.
    ''' </summary>
    Private Sub dettagliPrenotazione()
        With dgvIngressiGiornaliero
            If .SelectedRows.Count() = 0 Then Exit Sub
            Dim nR As Integer = .SelectedRows(0).Index

            getMovimentiCliente(.Item(1, nR).Value, nTabSelezionato)

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the daily list only after confirmation, because the rebuild commits any pending
    ''' changes.
    ''' </summary>
    Private Sub aggiornaLista()
        If MessageBox.Show("Attenzione! La lista degli ingressi verrà ricreata confermando tutti gli eventuali cambiamenti effettuati." & vbCrLf & "Confermare l'operazione?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = MsgBoxResult.Yes Then
            AggiornaIngressi()
            MessageBox.Show("Lista creata correttamente!", "OPERAZIONE ESEGUITA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The title combines a field of the logged-in user's record with today's date. The checkbox
    ''' column is hidden while the grid prints.
    ''' </summary>
    Private Sub stampaVisualizzatiGiornaliero()
        Dim tit As String = getCampoDaRs("tblUtenti", "id=" & strIDUtenteLoggato, "x6") & " - Ingressi prenotati per il giorno " & getFormatoData(Now)
        dgvIngressiGiornaliero.Columns.Item(0).Visible = False
        StampaGriglia(dgvIngressiGiornaliero, tit, , True, True)
        dgvIngressiGiornaliero.Columns.Item(0).Visible = True
    End Sub

    ''' <summary>
    ''' Fills the daily grid from tblIngressiGiornalieri joined to tblClienti for the names. Rows
    ''' are matched on idingresso equal to the logged-in user id and sorted by start time, then
    ''' name, then surname.
    ''' </summary>
    Private Sub CaricaIngressiGiornalieri()

        ' The block note is cleared on every reload so it never shows text for a row that is no
        ' longer selected.
        txtNoteBlocco.Text = String.Empty

        Dim strSQL As String = "Select * from tblIngressiGiornalieri inner join tblClienti  on tblIngressiGiornalieri.cod_cliente=tblClienti.cod_cli  where idingresso=" & strIDUtenteLoggato

        If CStr(ObjCercaCliente2.lblNome.Tag) <> "" AndAlso CStr(ObjCercaCliente2.lblNome.Tag) <> "0" Then
            strSQL = strSQL & " and cod_cliente=" & CStr(ObjCercaCliente2.lblNome.Tag)
        End If


        ' Index 0 keeps clients inside (entered, not exited), index 1 those who exited, and index
        ' 2 adds no filter.
        Select Case cmbStatoIngressoGiornaliero.SelectedIndex
            Case 0
                strSQL = strSQL & " and bEntrato=true and bUscito=false"
            Case 1
                'solo prenotazioni usciti
                strSQL = strSQL & " and bEntrato=true and bUscito=true"
            Case 2
                'tutti
        End Select

        strSQL = strSQL & " order by dalle, nome, cognome"


        With dgvIngressiGiornaliero
            .Rows.Clear()
            .RowTemplate.Height = 40

            Dim rs As New DataSet
            Dim sDalle As String
            Dim sAlle As String

            If bNotDatasetEof(rs, strSQL, strConn) Then

                For Each rw As DataRow In rs.Tables(0).Rows

                    Dim sStato As String = ""

                    ' The exited state wins over entered; a booking that has neither stays blank,
                    ' which is the case ingressoManuale looks for.
                    If rw.Item("bUscito") Then
                        sStato = "USCITO"
                    Else
                        If rw.Item("bEntrato") Then
                            sStato = "ENTRATO"
                        End If
                    End If

                    ' Null times show as blank cells instead of being passed to the time
                    ' formatter.
                    If String.IsNullOrEmpty(rw.Item("dalle").ToString) Then
                        sDalle = ""
                    Else
                        sDalle = FormattaInOreMinuti(rw.Item("dalle").ToString)
                    End If

                    If String.IsNullOrEmpty(rw.Item("alle").ToString) Then
                        sAlle = ""
                    Else
                        sAlle = FormattaInOreMinuti(rw.Item("alle").ToString)
                    End If

                    ' Columns: checkbox, client code, full name, from, to, state; the row Tag
                    ' holds idpren.
                    .Rows.Add(False, rw.Item("cod_cliente").ToString, rw.Item("nome").ToString & Space(1) & rw.Item("cognome").ToString, sDalle, sAlle, sStato)
                    .Rows.Item(.RowCount - 1).Tag = rw.Item("idpren").ToString

                Next
                rs.Clear()

            End If

            ' The last column (state) fills the remaining width.
            .Columns.Item(.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

    End Sub

    ''' <summary>
    ''' Wired in Load to the daily-list search button.
    ''' </summary>
    Private Sub txtCliente_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        cercaClienteGiornaliero()
    End Sub

    ''' <summary>
    ''' Reloads right after the search so the list is limited to the client just chosen.
    ''' </summary>
    Private Sub cercaClienteGiornaliero()

        ObjCercaCliente2.RicercaCliente()

        CaricaIngressiGiornalieri()

    End Sub

#End Region

End Class
