Imports fgen
Imports System.Windows.Forms.DataGridView

''' <summary>
''' Main map form. Each refresh rebuilds occupancy in tblSituazioneAccessori for the selected tab
''' (nTabSelezionato) and the chosen period. It then places one clsOggettoMappa control per grid
''' cell on panOggettiMappa. A click on a cell fills the detail frame (fraStato) and the yearly
''' calendar grid. The toolbar toggles numbering, occupants, sectors, the legend and the calendar.
''' When the IMPRONTE or SOFTCARD installation flag is on, a one-second timer polls for entry
''' notifications.
''' </summary>
Public Class frmMappaMain

#Region "Costanti"
    ''' <summary>
    ''' Begins with a space and AND, so it can only be appended after a query that already has a
    ''' WHERE clause. It keeps bookings marked terminata out of the counts and out of the calendar.
    ''' </summary>
    Const strQueryTerminata As String = " AND tblPrenotazioni.terminata = false"
#End Region

#Region "Public"
    ''' <summary>
    ''' Replaced by the clicked map object in ClickArticolo. CaricaCalendarioPrenotazioni writes
    ''' CodicePrenotazione and CodiceCliente back into it. The quick-operation buttons (details,
    ''' deposit, receipt, client card, book) all read their booking and client from here.
    ''' </summary>
    Public objSelezionato As New clsOggettoMappa
    ''' <summary>
    ''' Per-article data keyed by the idaccessorio text: name, numbering flag, disabled flag and up
    ''' to four state icons. caricaLstAccessori refills it only on a forced refresh. The legend, the
    ''' map drawing and the click handler read it, and aggiornaSituazione checks its state counts
    ''' before drawing.
    ''' </summary>
    Private articoliMappa As New clsArticoliMappa
    ''' <summary>
    ''' Gate checked on every timer tick. It is cleared while a modal prompt or the client form is
    ''' open and while ControllaNotifiche runs, so a tick cannot start a second notification check
    ''' during that work.
    ''' </summary>
    Friend bControllaNotifiche As Boolean
#End Region

#Region "Private"
    ''' <summary>
    ''' Toolbar toggle states. The button handlers keep bMostraNumerazione and bMostraOccupazioni
    ''' from both being True, because each of those views hides the other's labels.
    ''' </summary>
    Private bMostraSettori As Boolean = False
    Private bMostraCalendario As Boolean = False
    Private bMostraNumerazione As Boolean = False
    Private bMostraOccupazioni As Boolean = False
    ''' <summary>
    ''' Rebuilt by caricaLegendaArticoli. Its image keys are the article id plus a state suffix, and
    ''' lstLegendaArticoli uses it as its small image list.
    ''' </summary>
    Private imgArticoli As New ImageList()
    ''' <summary>
    ''' Pixel margins left on each side of the map grid. disegnaSituazioneAccessori subtracts them
    ''' twice from the panel size before dividing it into cells, then adds them once to each cell
    ''' position.
    ''' </summary>
    Const MARGINE_X As Integer = 10
    Const MARGINE_Y As Integer = 10
    ''' <summary>
    ''' Started in Load only when IMPRONTE or SOFTCARD is enabled. Its tick handler does nothing
    ''' while bControllaNotifiche is False.
    ''' </summary>
    Private timerNotifiche As New Timer()
#End Region

    ''' <summary>
    ''' Order matters here. The forced-redraw flag is set before CaricaCombo. Setting each combo's
    ''' SelectedIndex raises SelectedIndexChanged, whose handlers call aggiornaSituazione. The
    ''' period and the layout are set afterwards, by ImpostaValoriInizialiTempo and
    ''' PosizionaOggettiMenu.
    ''' </summary>
    Private Sub frmMappaMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mdlGrafica.impostaSfondo(Me, "")
        ' A new map (e.g. after "Cambia utente") has no articles loaded: its first update reloads them.
        bForzaRidisegnoMappaMain = True
        ' The search button lives inside the client-search user control, so its click is wired by
        ' hand to the map search instead of through a Handles clause.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cmbNominativo_Click
        fraPrenotazioni.BackColor = Color.Transparent
        panOggettiMappa.BackColor = Color.Transparent

        ' Panel1 stretches with the form. PosizionaOggettiMenu then sets its Top and Height below
        ' the calendar frame, and the map panel fills it.
        Panel1.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Panel1.Width = Me.Width
        panOggettiMappa.Dock = DockStyle.Fill

        CaricaCombo()
        ImpostaValoriInizialiTempo()
        PosizionaOggettiMenu()

        ' The = binds tighter than Or, so the test reads IMPRONTE Or (SOFTCARD = True). If both
        ' flags are on, only the IMPRONTE module is started, because of the If/ElseIf below.
        If objInstallazioni.IMPRONTE Or objInstallazioni.SOFTCARD = True Then
            If objInstallazioni.IMPRONTE Then
                avviaGestioneImpronte()
            ElseIf objInstallazioni.SOFTCARD Then
                avviaSoftcard()
            End If

            ' One tick per 1000 ms. Setting Enabled and calling Start have the same effect on a
            ' WinForms timer.
            timerNotifiche.Interval = 1000
            AddHandler timerNotifiche.Tick, AddressOf timerControlloNotifiche
            timerNotifiche.Enabled = True
            timerNotifiche.Start()

            Me.panNotifiche.Visible = True
        Else
            Me.panNotifiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Marks map cells occupied from the booking rows returned by sql. The day count f includes
    ''' both ends; for example, a period from the 1st to the 3rd gives DateDiff 2 + 1 = 3. Empty
    ''' time labels fall back to the current time. Each row that isArticoloOccupato accepts sets the
    ''' cell with the same article type and displayed seat in the current tab to occupied, and
    ''' stores the booking id on it. An error on one row is shown in a message box, and the loop
    ''' moves on to the next row.
    ''' </summary>
    Private Sub aggiornaOccupazioni(ByVal sql As String)
        Dim rs As New DataSet
        Dim f As Long
        Dim strPosti As String

        If mdlParametriConnessioni.bNotDatasetEof(rs, sql, mdlGenericFunction.strConn, Nothing) = True Then
            f = DateDiff(DateInterval.Day, mdlGenericFunction.ConvertiDataOra(dtPeriodo_0.Text), mdlGenericFunction.ConvertiDataOra(dtPeriodo_1.Text)) + 1
            strPosti = ""
            For Each r As DataRow In rs.Tables(0).Rows
                Try
                    If isArticoloOccupato(CDate(dtPeriodo_0.Text), CDate(dtPeriodo_1.Text),
                                          IIf(lblDalle.Text = "", Now, lblDalle.Text),
                                          IIf(lblAlle.Text = "", Now, lblAlle.Text),
                                          f, r) = True Then
                        ' Rows without a seat are not tied to a map cell, so they update nothing.
                        If r("posto").ToString <> "" Then
                            strPosti = r("posto").ToString
                            ' Semicolons and hyphens are removed and apostrophes doubled before
                            ' the seat goes into the SQL literal. A seat "A-1" is therefore
                            ' matched against visualizzato = 'A1'.
                            strPosti = strPosti.Replace(";", "").Replace("-", "").Replace("'", "''")
                            eseguiQuery("UPDATE tblSituazioneAccessori SET occupato=true,idpren=" & r("idpren").ToString & " where tipo=" & r("idarticolo").ToString & " and visualizzato='" & strPosti & "' and nTab=" & nTabSelezionato)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
            rs.Clear()
        End If
    End Sub

    ''' <summary>
    ''' When bAggiorna is True, all occupancy flags of the tab are cleared first and then set again
    ''' from the filtered bookings. Without the reset, cells freed since the last refresh would stay
    ''' marked. The per-article count list is rebuilt in every case, so passing False only recounts
    ''' the flags already stored.
    ''' </summary>
    Private Sub verificaOccupazioni(ByVal bAggiorna As Boolean, ByVal dataDa As Date, ByVal dataA As Date)
        Dim sql As String
        Dim strWhere As String
        Dim strWhereTipo As String

        If bAggiorna = True Then
            strWhere = strWhereTempo(cmbStagionale.SelectedIndex, "tblPrenotazioni")
            ' The index is shifted by one, so "Tutte" (index 0) is passed as -1, "Solo offerte" as
            ' 0 and "Solo prenotazioni" as 1.
            strWhereTipo = strWhereTipoPrenotazione(cmbTipoPrenotazione.SelectedIndex - 1, "tblPrenotazioni")
            ' The season filter and the type filter are joined with AND when both exist. Otherwise
            ' whichever one is present is used on its own.
            If strWhere <> "" Then
                If strWhereTipo <> "" Then
                    strWhere = strWhere & " AND " & strWhereTipo
                End If
            Else
                strWhere = strWhereTipo
            End If

            If strWhere = "" Then
                sql = getQueryOccupazioni(dataDa, dataA, "", "", "", "", False, "", "", ";")
            Else
                sql = getQueryOccupazioni(dataDa, dataA, "", "", strWhere, "", False, "", "", ";")
            End If

            ' Clears every cell of the tab and its booking id before aggiornaOccupazioni marks the
            ' occupied cells again.
            eseguiQuery("UPDATE tblSituazioneAccessori SET occupato=false,idpren=0 WHERE nTab=" & nTabSelezionato)
            aggiornaOccupazioni(sql)
        End If
        contaOccupazioniAccessori()
    End Sub

    ''' <summary>
    ''' Fills lstOccupazioni with one row per article of the tab. Column 1 holds the count, and
    ''' column 2 holds the article id. Numbered articles (bNumero) count their occupied map cells
    ''' that belong to non-terminated bookings. Other articles sum the quantities booked through the
    ''' price list within the period. A non-zero stock quantity is appended, giving text such as "3
    ''' di 10".
    ''' </summary>
    Private Sub contaOccupazioniAccessori()
        Dim lst As ListView = lstOccupazioni
        Dim sql As String = "Select * from tblArticoliPrenotazione where nTab=" & nTabSelezionato & " order by descrizione"
        Dim rs As New DataSet
        Dim sqlTot As String
        Dim sqlParz As String
        Dim itmX As ListViewItem
        Dim dataDa As Date, dataA As Date

        If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
            lst.Items.Clear()
            ' Base query for numbered articles. It counts occupied cells of the tab joined to
            ' non-terminated bookings and is completed per article with the type filter and GROUP
            ' BY.
            sqlParz = "SELECT tblSituazioneAccessori.tipo, Count(*) AS conteggio FROM tblSituazioneAccessori INNER JOIN tblPrenotazioni ON tblSituazioneAccessori.idpren = tblPrenotazioni.idpren WHERE tblPrenotazioni.terminata = False " &
                "And tblSituazioneAccessori.occupato = True And tblSituazioneAccessori.nTab=" & nTabSelezionato
            dataDa = ConvertiDataOra(dtPeriodo_0.Text)
            dataA = ConvertiDataOra(dtPeriodo_1.Text)
            ' Base query for articles without numbering. getQueryDate supplies the date condition
            ' for the period, and the tab and non-terminated conditions are appended after it.
            sqlTot = "SELECT Sum(tblPrenotazioniArticoli.nquant) AS conteggio, tblListino.idarticolo " &
                "FROM (tblPrenotazioni INNER JOIN tblPrenotazioniArticoli ON tblPrenotazioni.idpren = tblPrenotazioniArticoli.idpren) INNER JOIN tblListino " &
                "ON tblPrenotazioniArticoli.idlistino = tblListino.idlistino " &
                getQueryDate(dataDa, dataA) &
                " AND tblPrenotazioni.nTab = " & nTabSelezionato & strQueryTerminata

            For Each r As DataRow In rs.Tables(0).Rows
                itmX = New ListViewItem
                itmX.Text = r("descrizione").ToString
                itmX.SubItems.Add("") '0-conteggio
                If CBool(r("bNumero")) = True Then
                    sql = sqlParz & " AND tblSituazioneAccessori.tipo=" & r("idaccessorio").ToString & " GROUP BY tblSituazioneAccessori.tipo;"
                Else
                    ' Matches price-list rows whose idarticolo text contains the token "-<id>;".
                    ' For article 5, the token is '-5;'.
                    sql = sqlTot & " AND " & getStrInStr("tblListino.idarticolo", "'-" & r("idaccessorio").ToString & ";'") & " GROUP BY tblListino.idarticolo;"
                End If

                Dim rsTmp As New DataSet
                If bNotDatasetEof(rsTmp, sql, strConn, Nothing) Then
                    For Each rTmp As DataRow In rsTmp.Tables(0).Rows
                        ' Adds each returned conteggio to the running total kept as text in the
                        ' subitem.
                        itmX.SubItems.Item(1).Text = CDbl(VuotoNumero(itmX.SubItems.Item(1).Text)) + CDbl(rTmp("conteggio"))
                    Next
                    rsTmp.Clear()
                Else
                    ' No matching rows means nothing of this article is in use, so the count is
                    ' shown as 0.
                    itmX.SubItems.Item(1).Text = "0"
                End If
                ' A stock quantity of 0 shows the bare count, without the " di N" suffix.
                If r("quantita").ToString <> "0" Then
                    itmX.SubItems.Item(1).Text = itmX.SubItems.Item(1).Text & " di " & r("quantita").ToString
                End If
                ' Hidden column carrying the article id for the row.
                itmX.SubItems.Add(r("idaccessorio").ToString) '2-id articolo
                lstOccupazioni.Items.Add(itmX)
            Next
            rs.Clear()
        End If
        lst = Nothing
    End Sub

    ''' <summary>
    ''' Applies one sector-visibility value to every map object on the panel. Other controls are
    ''' skipped.
    ''' </summary>
    Private Sub caricaSettori(bMostra As Boolean)
        For Each ctl As Windows.Forms.Control In panOggettiMappa.Controls
            If TypeOf ctl Is clsOggettoMappa Then
                CType(ctl, clsOggettoMappa).SettoreVisibile = bMostra
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the search in the client-search control and, only when it reports a hit, highlights
    ''' that client's cells on the map.
    ''' </summary>
    Private Sub cercaCliente()
        Dim h As Boolean

        h = ObjCercaCliente1.RicercaCliente()
        If h = True Then RicercaSuMappa()
    End Sub

    ''' <summary>
    ''' The panel is hidden while its controls are removed, so it is not repainted after each
    ''' removal, and it is shown again empty.
    ''' </summary>
    Private Sub AzzeraOggettiMappa()
        With panOggettiMappa
            .Visible = False
            .SuspendLayout()
            .Controls.Clear()
            .ResumeLayout()
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Main refresh. A forced call, or a pending forced redraw, first reloads the article data and
    ''' both legends. If no article has a count in any of the four states, the map is emptied and a
    ''' message is shown. If the tab has no rows in tblSituazioneAccessori, a different message is
    ''' shown. Otherwise occupancy is recomputed for the period and the map is drawn. The wait form
    ''' is closed on each of these paths.
    ''' </summary>
    Public Sub aggiornaSituazione(Optional ByVal bForzato As Boolean = False)
        If bForzato = True Then
            bForzaRidisegnoMappaMain = True
        Else
            ' The module flag is cleared only inside disegnaSituazioneAccessori. A plain call
            ' therefore keeps upgrading to a forced one until a draw has actually rebuilt the map.
            If bForzaRidisegnoMappaMain = True Then bForzato = True
        End If

        VisualizzaFormAttesa(tipoAttesa.Altro, "Aggiornamento mappa in corso...")
        ' Passing True also redraws the empty calendar grid for the current period, so no old
        ' selection stays visible after the refresh.
        nascondiDettagli(True)

        If bForzato = True Then
            caricaLstAccessori()
            caricaLegendaSettori()
            caricaLegendaArticoli()

            ' Moves the legend frame back to the top-left corner after the legend contents are
            ' rebuilt.
            fraLegenda.Location = Point.Empty
        End If

        If articoliMappa.GetCountLiberi = 0 And
            articoliMappa.GetCountOccupati = 0 And
            articoliMappa.GetCountOccupatiPagati = 0 And
            articoliMappa.GetCountOccupatiNonPagati = 0 Then
            'nessun articolo disponibile

            AzzeraOggettiMappa()
            scriviMessaggioInLabel("NON ESISTONO ARTICOLI DISPONIBILI PER LA MAPPA")

            ChiudiFormAttesa()
            Exit Sub
        End If

        Dim rs As New DataSet
        Dim sql As String = "Select * from tblSituazioneAccessori where nTab=" & nTabSelezionato

        ' The result is only checked for existence; the rows themselves are not used.
        If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
            rs.Clear()
            verificaOccupazioni(True, ConvertiDataOra(dtPeriodo_0.Text), ConvertiDataOra(dtPeriodo_1.Text))
            disegnaSituazioneAccessori(False, bMostraSettori)
        Else
            AzzeraOggettiMappa()
            scriviMessaggioInLabel("LA MAPPA NON E' STATA DISEGNATA")
        End If

        ChiudiFormAttesa()
    End Sub

    ''' <summary>
    ''' The label is docked to fill its container, so the message takes the place of the empty map.
    ''' </summary>
    Public Sub scriviMessaggioInLabel(strMes As String)
        lblMappaNonCreata.BackColor = Color.Transparent
        lblMappaNonCreata.Text = strMes
        lblMappaNonCreata.Dock = DockStyle.Fill
        lblMappaNonCreata.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds articoliMappa from tblArticoliPrenotazione for the tab. usaIcona selects which icon
    ''' files are loaded. A negative value loads no icons. Values 0 to 3 all load the free and
    ''' occupied icons. Value 1 adds the paid icon, value 2 adds the unpaid icon, and value 3 adds
    ''' both. Each file is read into memory before the image is built, so the file itself is not
    ''' kept open.
    ''' </summary>
    Private Sub caricaLstAccessori()
        Dim sql As String = "Select * from tblArticoliPrenotazione where nTab=" & nTabSelezionato
        Dim rs As New DataSet
        Dim idArticolo As String
        Dim lstImmagine As Integer

        articoliMappa.Reset()

        If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
            idArticolo = String.Empty
            Try
                For Each r As DataRow In rs.Tables(0).Rows
                    'dall'oggetto prenotato recupero idarticolo e nome dell'articolo
                    idArticolo = r("idaccessorio").ToString
                    With articoliMappa
                        .NomeArticolo(idArticolo) = r("descrizione").ToString
                        .NumerazioneArticolo(idArticolo) = CBool(r("bnumero"))
                        .ArticoloDisattivato(idArticolo) = CBool(r("bdisattivato"))
                        ' A non-numeric usaIcona throws here, outside the inner Try. That ends the
                        ' loop, the Finally still clears the dataset, and the exception reaches
                        ' the caller.
                        lstImmagine = CInt(r("usaIcona").ToString)

                        If lstImmagine >= 0 Then
                            Try
                                ' A missing or unreadable file ends the icon loading for this
                                ' article only. Icons already assigned in that case stay, and the
                                ' following icons are left unset.
                                Select Case CInt(r("usaIcona"))
                                    Case 0
                                        .IconaOccupato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato").ToString)))
                                        .IconaLibero(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icolibero").ToString)))
                                    Case 1
                                        .IconaOccupato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato").ToString)))
                                        .IconaLibero(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icolibero").ToString)))
                                        .IconaOccupatoPagato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato_pagato").ToString)))
                                    Case 2
                                        .IconaOccupato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato").ToString)))
                                        .IconaLibero(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icolibero").ToString)))
                                        .IconaOccupatoNonPagato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato_nonpagato").ToString)))
                                    Case 3
                                        .IconaOccupato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato").ToString)))
                                        .IconaLibero(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icolibero").ToString)))
                                        .IconaOccupatoPagato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato_pagato").ToString)))
                                        .IconaOccupatoNonPagato(idArticolo) = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & r("icooccupato_nonpagato").ToString)))
                                End Select
                            Catch ex As Exception

                            End Try
                        End If
                    End With
                Next
            Finally
                ' Runs even when a conversion above throws, so the dataset is always cleared.
                rs.Clear()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Flips the calendar flag and visibility together. The frame title uses the year of the period
    ''' start.
    ''' </summary>
    Private Sub MostraNascondiCalendario()
        bMostraCalendario = Not bMostraCalendario
        fraPrenotazioni.Text = getStringaOperazione(Operazione.ORDINE, False) & " articolo selezionato per l'anno " & Year(ConvertiDataOra(dtPeriodo_0.Text)) & ":"
        fraPrenotazioni.Visible = bMostraCalendario
    End Sub

    Private Sub mostraSchedaCliente()
        ' Without a numeric client code, the client form opens with no client selected.
        If IsNumeric(Me.objSelezionato.CodiceCliente) = False Then
            apriClienti(1)
        Else
            apriClienti(1, Me.objSelezionato.CodiceCliente)
        End If
    End Sub

    ''' <summary>
    ''' Needs both a status text and a booking code, which CaricaCalendarioPrenotazioni or a click
    ''' on an occupied cell provide. An open booking form is closed first so that it reopens on the
    ''' selected booking.
    ''' </summary>
    Private Sub dettagliPrenotazione()
        If Me.txtStatoAccessorio.Text <> "" And objSelezionato.CodicePrenotazione <> "" Then
            If isFormAperto(frmPrenotazione.Name) = True Then
                frmPrenotazione.Close()
            End If
            frmPrenotazione.visualizza(objSelezionato.CodicePrenotazione, Nothing, False)
        End If
    End Sub

    ''' <summary>
    ''' All five quick buttons share this handler and are told apart by the late-bound sender name.
    ''' </summary>
    Private Sub cmdRicercaOpRapida_Click(sender As Object, e As EventArgs) Handles cmdRicercaOpRapida_0.Click, cmdRicercaOpRapida_1.Click, cmdRicercaOpRapida_2.Click, cmdRicercaOpRapida_3.Click, cmdRicercaOpRapida_4.Click
        Select Case sender.name
            Case Me.cmdRicercaOpRapida_0.Name
                dettagliPrenotazione()
            Case Me.cmdRicercaOpRapida_1.Name
                versaAccontoPrenotazione()
            Case Me.cmdRicercaOpRapida_2.Name
                stampaRicevuta()
            Case Me.cmdRicercaOpRapida_3.Name
                mostraSchedaCliente()
            Case Me.cmdRicercaOpRapida_4.Name
                prenota()
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing until a booking is selected. The deposit is recorded against that booking, its
    ''' client and the current tab.
    ''' </summary>
    Private Sub versaAccontoPrenotazione()
        If Me.objSelezionato.CodicePrenotazione <> "" Then
            getAccontiCliente(Me.objSelezionato.CodicePrenotazione, Me.objSelezionato.CodiceCliente, tipoMovimenti.PRENOTAZIONE, nTabSelezionato)
        End If
    End Sub

    ''' <summary>
    ''' Stops when there is no booking or the booking code is zero. The title reads "RICEVUTA
    ''' '&lt;movement name&gt;' DEL &lt;today&gt;", and option 0 is passed as the header choice.
    ''' </summary>
    Private Sub stampaRicevuta()
        Dim st As String
        Dim idpren As Integer
        Dim opz As Short

        If Me.objSelezionato.CodicePrenotazione = "" OrElse CDbl(Me.objSelezionato.CodicePrenotazione) = 0 Then Exit Sub
        st = "RICEVUTA '" & vtStrMovimenti(0, tipoMovimenti.PRENOTAZIONE) & "' DEL " & getFormatoData(Now, Nothing)
        idpren = CInt(Me.objSelezionato.CodicePrenotazione)
        opz = 0 'secondo intestazione
        stampaReportRicevuta(st, idpren, opz)
    End Sub

    ''' <summary>
    ''' A numeric, non-zero client code in the label's Tag is used directly. Otherwise, if a client
    ''' was chosen, the code is looked up in tblClienti by matching the label text against first or
    ''' last name, and the search runs only when that lookup returns a number.
    ''' </summary>
    Private Sub RicercaSuMappa()
        If IsNumeric(ObjCercaCliente1.lblNome.Tag) = True Then
            If ObjCercaCliente1.lblNome.Tag <> 0 Then CercaClienteSuMappa(ObjCercaCliente1.lblNome.Tag)
        Else
            'nomi non compositi
            If ObjCercaCliente1.isClienteSelezionato = True Then
                Dim strNome As String = ObjCercaCliente1.lblNome.Text.Replace("'", "''")
                ObjCercaCliente1.lblNome.Tag = getCampoDaRs("tblClienti", "nome like '%" & strNome & "%' or cognome like '%" & strNome & "%'", "cod_cli", Nothing, Nothing)
                'se ho trovato il codice del cliente eseguo la ricerca sulla mappa
                If IsNumeric(ObjCercaCliente1.lblNome.Tag) = True Then CercaClienteSuMappa(ObjCercaCliente1.lblNome.Tag)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brought to the front because the map objects share the same area.
    ''' </summary>
    Private Sub mostraDettagli()
        fraStato.Visible = True
        fraStato.BringToFront()
    End Sub

    ''' <summary>
    ''' Clearing txtStatoAccessorio also resets the condition that prenota and dettagliPrenotazione
    ''' test before treating the selection as an existing booking.
    ''' </summary>
    Private Sub nascondiDettagli(Optional ByVal bAnnullaCalendario As Boolean = False)
        txtStatoAccessorio.Text = ""
        If bAnnullaCalendario = True Then
            mdlCalendario.DisegnaGrigliaCalendario(dgvCalendario, ConvertiDataOra(dtPeriodo_0.Text), ConvertiDataOra(dtPeriodo_1.Text), 80, 25, 25)
        End If
        fraStato.Visible = False
    End Sub


    ''' <summary>
    ''' Key code 116 is F5, which refreshes the map without forcing a reload of the article data.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 116 Then
            aggiornaSituazione()
        End If
    End Sub

    ''' <summary>
    ''' The item order is significant. The season filter receives the index as is, and the
    ''' booking-type filter receives the index minus one.
    ''' </summary>
    Private Sub CaricaCombo()
        With cmbStagionale
            .Items.Clear()
            .Items.Add("Tutte")
            .Items.Add("Solo giornaliere")
            .Items.Add("Solo periodiche")
            .Items.Add("Solo stagionali")
            .SelectedIndex = 0
        End With

        With cmbTipoPrenotazione
            .Items.Clear()
            .Items.Add("Tutte")
            .Items.Add("Solo offerte")
            .Items.Add("Solo prenotazioni")
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Notifications are paused while the question box and the module start are running, and are
    ''' re-enabled afterwards whatever the answer. The notification combo is enabled only when one
    ''' of the two entry modes is installed.
    ''' </summary>
    Private Sub avviaGestioneImpronte()
        If objInstallazioni.IMPRONTE = True Then
            bControllaNotifiche = False
            setNomePC()
            If MessageBox.Show("Avviare il modulo di gestione dell'ingresso?", "GESTIONE INGRESSO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                VisualizzaFormAttesa(tipoAttesa.Altro, "Caricamento gestione ingresso in corso...")
                AvviaGestione(EnumInstallazioni.IMPRONTE)
                ChiudiFormAttesa()
            End If
            bControllaNotifiche = True
        End If
        cmbNotifica.Enabled = objInstallazioni.IMPRONTE Or objInstallazioni.SOFTCARD
    End Sub

    ''' <summary>
    ''' Same sequence as avviaGestioneImpronte, but it starts the SOFTCARD entry module.
    ''' </summary>
    Private Sub avviaSoftcard()
        If objInstallazioni.SOFTCARD = True Then
            bControllaNotifiche = False
            setNomePC()
            If MessageBox.Show("Avviare il modulo di gestione dell'ingresso?", "GESTIONE INGRESSO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                VisualizzaFormAttesa(tipoAttesa.Altro, "Caricamento gestione ingresso in corso...")
                AvviaGestione(EnumInstallazioni.SOFTCARD)
                ChiudiFormAttesa()
            End If
            bControllaNotifiche = True
        End If
        cmbNotifica.Enabled = objInstallazioni.IMPRONTE Or objInstallazioni.SOFTCARD
    End Sub

    ''' <summary>
    ''' Both ends of the period start at today, and both time labels start at the current hour and
    ''' minute.
    ''' </summary>
    Private Sub ImpostaValoriInizialiTempo()
        dtPeriodo_0.Text = Today.ToShortDateString
        dtPeriodo_1.Text = Today.ToShortDateString

        lblDalle.Text = FormattaInOreMinuti(Now, Nothing)
        lblAlle.Text = FormattaInOreMinuti(Now, Nothing)
    End Sub

    ''' <summary>
    ''' Loads the background stored for the current application from the custom image folder,
    ''' stretched to the panel. When no file name is stored or loading fails, the previous
    ''' background stays.
    ''' </summary>
    Public Sub cambiaSfondoSituazione(ByVal Index As Short)
        Dim strImg As String = getCampoDaRs("tblApplicazioni", "applicazione='" & strTabSelezionato & "'", "sfondo", Nothing, Nothing)

        If strImg <> "" Then
            Try
                panOggettiMappa.BackgroundImageLayout = ImageLayout.Stretch
                panOggettiMappa.BackgroundImage = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgPersonalizzate & strImg)))
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Operation codes: 0 and 5 refresh, 2 applies numbering, 3 applies sectors, 4 books, and 7
    ''' applies occupants. Code 6 and any other code do nothing.
    ''' </summary>
    Private Sub eseguiOperazione(ByVal Index As Short)
        Select Case Index
            Case 0
                aggiornaSituazione()
            Case 2
                mostraNumerazione()
            Case 3
                mostraSettori()
            Case 4
                prenota()
            Case 5
                aggiornaSituazione()
            Case 6
            Case 7
                mostraOccupazioni()
        End Select
    End Sub

#Region "BLOCCO RICERCA CLIENTE"
    ''' <summary>
    ''' Turns off sector colouring, then shows the numbering on a light-grey background for every
    ''' cell of the client and clears both on all other cells. cod must be numeric, because CInt
    ''' throws otherwise; both callers check IsNumeric first.
    ''' </summary>
    Private Sub CercaClienteSuMappa(ByVal cod As String)
        'ROUTINE PRINCIPALE

        Call VisualizzaFormAttesa(tipoAttesa.Ricerca, "")

        caricaSettori(False)

        For Each ctl As Windows.Forms.Control In panOggettiMappa.Controls
            If TypeOf ctl Is clsOggettoMappa Then
                If CType(ctl, clsOggettoMappa).CodiceCliente = CInt(cod) Then
                    CType(ctl, clsOggettoMappa).NumerazioneVisibile = True
                    CType(ctl, clsOggettoMappa).BackColor = Color.LightGray
                Else
                    CType(ctl, clsOggettoMappa).NumerazioneVisibile = False
                    CType(ctl, clsOggettoMappa).BackColor = Color.Transparent
                End If
            End If
        Next

        Call ChiudiFormAttesa()
    End Sub

    Private Sub lblChiudiLegenda_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lblChiudiLegenda.Click
        fraLegenda.Visible = False
    End Sub


    ''' <summary>
    ''' Handles a click on a day cell of the yearly calendar. White, holiday-pink and
    ''' background-coloured cells only hide the details. For other cells, the booking of the
    ''' selected seat that covers that day is loaded into the detail frame and into objSelezionato.
    ''' If there is no such booking, the selection and the client-search label are cleared.
    ''' </summary>
    Private Sub CaricaCalendarioPrenotazioni()
        With dgvCalendario
            Dim rs As DataSet
            Dim sql As String
            Dim dataTruccata As String
            Dim idPren As Long
            Dim nomeCliente As String
            Dim idCliente As Integer


            If .CurrentCell.Style.BackColor = Color.White Or .CurrentCell.Style.BackColor = mdlPublic.colRosaFestivo Or .CurrentCell.Style.BackColor = .BackgroundColor Then
                nascondiDettagli()
                Exit Sub
            End If

            Call VisualizzaFormAttesa(tipoAttesa.Caricamento, "")

            ' Each year spans 12 rows: the row index modulo 12 plus 1 gives the month, the cell
            ' text gives the day, and column 0 gives the year. For example, row 13 with cell "5"
            ' gives day 5 of month 2.
            dataTruccata = getFormatoData(.CurrentCell.Value & "/" & (.CurrentRow.Index Mod 12) + 1 & "/" & Val(.CurrentRow.Cells(0).Value), Nothing)
            sql = "SELECT DISTINCT tblPrenotazioni.idpren, tblPrenotazioni.dal, tblPrenotazioni.al " &
                " FROM (tblPrenotazioni INNER JOIN tblPrenotazioniPosti ON tblPrenotazioni.idpren = tblPrenotazioniPosti.idpren) INNER JOIN tblPrenotazioniDate ON tblPrenotazioni.idpren = tblPrenotazioniDate.idpren " &
                " WHERE " & getQueryDateSelezionateIDInterno(dataTruccata, dataTruccata) &
                " AND tblPrenotazioni.nTab=" & nTabSelezionato &
                " AND tblPrenotazioniPosti.idarticolo=" & objSelezionato.Tipo_Oggetto &
                " AND tblPrenotazioniPosti.posto='" & objSelezionato.Descrizione.ToString.Replace("'", "''") & "'"
            rs = New DataSet
            If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
                ' When several bookings match the day, only the first returned is shown.
                idPren = rs.Tables(0).Rows(0)("idpren").ToString
                rs.Clear()
                ' Starting from 0 makes getDatiPrenotazione fill the client code from the booking
                ' itself.
                idCliente = 0
                dataTruccata = getDatiPrenotazione(objSelezionato.CodiceOggetto, objSelezionato.Tipo_Oggetto, idPren, idCliente, "", False)
                txtStatoAccessorio.Text = objSelezionato.NomeArticolo & Space(1) & objSelezionato.Descrizione & " - OCCUPATO" & vbNewLine & dataTruccata
                objSelezionato.CodicePrenotazione = idPren
                objSelezionato.CodiceCliente = idCliente
                mostraDettagli()
                DisegnaECaricaGrigliaSelezionePosti(msSelezionePosti, objSelezionato.CodicePrenotazione, 0)
            Else
                nascondiDettagli()
                objSelezionato.CodicePrenotazione = ""
                objSelezionato.CodiceCliente = 0
                ObjCercaCliente1.lblNome.Text = ""
                ObjCercaCliente1.lblNome.Tag = ""
            End If

            Call ChiudiFormAttesa()
        End With
    End Sub

    ''' <summary>
    ''' Click handler, attached only to cells that are not passages or the bar. The selection is
    ''' replaced before the checks, so clicking a disabled or unnumbered article changes
    ''' objSelezionato but shows nothing. Only a free cell (TipoStato 0) shows the book button. The
    ''' calendar, the status summary, the seat grid and the picture are then filled for the clicked
    ''' cell.
    ''' </summary>
    Private Sub ClickArticolo(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim g As clsOggettoMappa

        g = eventSender
        objSelezionato = eventSender

        With g
            If articoliMappa.ArticoloDisattivato(.Tipo_Oggetto) = True Then Exit Sub
            If articoliMappa.NumerazioneArticolo(.Tipo_Oggetto) = False Then Exit Sub

            Call VisualizzaFormAttesa(tipoAttesa.Caricamento, "")

            'BLOCCO VISUALIZZAZIONE BOTTONE
            Select Case .TipoStato
                Case 0
                    'libero
                    With cmdRicercaOpRapida_4
                        .BringToFront()
                        .Visible = True
                    End With
                Case Else
                    cmdRicercaOpRapida_4.Visible = False
            End Select

            'RICERCA CLIENTE SELEZIONATO
            ObjCercaCliente1.lblNome.Text = .Cliente
            ObjCercaCliente1.lblNome.Tag = .CodiceCliente

            'CALENDARIO
            getCalendarioGrigliaPrenotazioni(.Descrizione, .Tipo_Oggetto)
            txtStatoAccessorio.Text = .GetRiepilogoStato

            DisegnaECaricaGrigliaSelezionePosti(msSelezionePosti, .CodicePrenotazione, 40)

            picImgSel.BackgroundImage = g.Immagine
            picImgSel.SizeMode = PictureBoxSizeMode.Zoom

            mostraDettagli()
        End With

        Call ChiudiFormAttesa()
    End Sub

    ''' <summary>
    ''' Redraws the empty grid for the period and marks the days of every non-terminated booking of
    ''' this seat and type in the tab. It returns the number of distinct bookings found.
    ''' </summary>
    Private Function getCalendarioGrigliaPrenotazioni(ByVal cod As String, ByVal tipo As String) As Integer
        Dim sql As String
        Dim rs As DataSet
        Dim nPren As Integer

        nPren = 0
        sql = "SELECT DISTINCT tblPrenotazioni.idpren FROM tblPrenotazioni INNER JOIN tblPrenotazioniPosti ON tblPrenotazioni.idpren = tblPrenotazioniPosti.idpren WHERE tblPrenotazioniPosti.posto='" & cod.Replace("'", "''") & "' AND tblPrenotazioniPosti.idarticolo=" & tipo & strQueryTerminata & " AND tblPrenotazioni.nTab=" & nTabSelezionato

        'pulisce la griglia
        mdlCalendario.DisegnaGrigliaCalendario(dgvCalendario, ConvertiDataOra(Me.dtPeriodo_0.Text), ConvertiDataOra(Me.dtPeriodo_1.Text), 80, 25, 25)
        rs = New DataSet
        If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
            'controllo se abbiamo delle prenotazioni in corso
            nPren = rs.Tables(0).Rows.Count
            For Each r As DataRow In rs.Tables(0).Rows
                getGiorniPrenotati(r("idpren").ToString, New ArrayList, dgvCalendario, True, True)
            Next
            rs.Clear()
        End If
        Return nPren
    End Function

    ''' <summary>
    ''' Builds the detail text: "Cliente: &lt;name&gt; (codice: &lt;id&gt;)", then the date line,
    ''' times and notes. A single day is shown as "Il &lt;date&gt;" and a range as "Dal ... al ...".
    ''' Times come from the first article row and appear only when both are present. bSoloAccessori
    ''' leaves out the date line. The name and code are also copied into the client-search control.
    ''' It returns an empty string when the booking has no article rows or does not belong to the
    ''' current tab.
    ''' </summary>
    Private Function getDatiPrenotazione(ByVal idacc As Short, ByVal tipo As String, ByVal id As Integer, ByRef idcli As Integer, ByVal nomeCliente As String, ByVal bSoloAccessori As Boolean) As String
        ' dati starts as a line break so that the date line begins on a new line. It is then
        ' reused for the final text.
        Dim dati As String = vbNewLine
        Dim rs As DataSet
        Dim sql As String

        'dati prenotazione
        sql = "SELECT DISTINCT descrizione, nquant, dalle, alle " &
            "FROM tblPrenotazioniArticoli WHERE idpren=" & id
        rs = New DataSet
        If bNotDatasetEof(rs, sql, strConn, Nothing) = True Then
            Dim srq As New DataSet
            sql = "Select * from tblPrenotazioni where idpren=" & id & " and nTab=" & nTabSelezionato
            If bNotDatasetEof(srq, sql, strConn, Nothing) = True Then
                Dim r As DataRow = srq.Tables(0).Rows(0)

                'aggiungo il cliente
                If idcli = 0 Then idcli = r("cod_cli").ToString

                'aggiungo la data della prenotazione
                Dim strData As String = ""
                If Not bSoloAccessori Then
                    If r("dal").ToString <> r("al").ToString Then
                        strData &= dati & "Dal " & ConvertiDataOra(r("dal").ToString).ToShortDateString & " al " & ConvertiDataOra(r("al").ToString).ToShortDateString
                    Else
                        strData &= dati & "Il " & ConvertiDataOra(r("dal").ToString).ToShortDateString
                    End If
                End If
                If rs.Tables(0).Rows(0)("dalle").ToString <> "" And rs.Tables(0).Rows(0)("alle").ToString <> "" Then
                    strData &= " - Dalle " & ConvertiDataOra(rs.Tables(0).Rows(0)("dalle").ToString) & " alle " & ConvertiDataOra(rs.Tables(0).Rows(0)("alle").ToString)
                End If

                'aggiungo le note della prenotazione se esistono
                If r("note").ToString <> "" Then
                    strData &= " - Note: " & r("note").ToString
                End If

                'completo il nome del cliente.... lo imposto anche nell'oggetto cerca cliente
                If nomeCliente = "" Then nomeCliente = getNominativoCliente(idcli, Nothing)

                dati = "Cliente: " & nomeCliente & " (codice: " & idcli & ")" & strData
                ObjCercaCliente1.lblNome.Text = nomeCliente
                ObjCercaCliente1.lblNome.Tag = idcli
                srq.Clear()
                Return dati
            End If

            rs.Clear()
        End If
        Return String.Empty
    End Function
#End Region

    ''' <summary>
    ''' Toggles the calendar regardless of bVisible, moves Panel1 below or up to the frame, and
    ''' stores bVisible as the personal preference. The toolbar passes the inverse of the current
    ''' visibility, so the stored value matches the new state.
    ''' </summary>
    Private Sub ImpostaPanelCalendario(bVisible As Boolean)
        With fraPrenotazioni
            MostraNascondiCalendario()
            PosizionaOggettiMenu()
            objConfigPersonali.bCalendarioAnnuale = bVisible
        End With
    End Sub

    Private Sub caricaLegendaSettori()
        mdlGriglie.CaricaGrigliaSettori(Me.dgvSettori)
    End Sub

    ''' <summary>
    ''' Numbered articles get four legend rows (free, occupied, paid, unpaid), each with its icon
    ''' when one was loaded. Other articles get one row with just their name. Image keys add a
    ''' suffix to the id; article 7 gives "7l", "7o", "7o_p" and "7o_np". The item text stays empty,
    ''' with the name in subitem 1 and the state in subitem 2.
    ''' </summary>
    Private Sub caricaLegendaArticoli()
        lstLegendaArticoli.Items.Clear()
        Dim itmX As ListViewItem
        With articoliMappa
            imgArticoli.Images.Clear()
            ' Every icon is scaled to 28x28 at 32-bit depth when it is added to the list.
            imgArticoli.ImageSize = New Size(28, 28)
            imgArticoli.ColorDepth = ColorDepth.Depth32Bit

            lstLegendaArticoli.SmallImageList = imgArticoli
            Dim n As Integer = 0
            Dim nomeArticolo As String
            For Each idArticolo As String In .GetIDArticoli()
                If .NumerazioneArticolo(idArticolo) = True Then
                    'stampo tutte le icone
                    itmX = New ListViewItem
                    If .IconaLibero(idArticolo) IsNot Nothing Then
                        nomeArticolo = idArticolo & "l"
                        imgArticoli.Images.Add(nomeArticolo, .IconaLibero(idArticolo))
                        itmX.ImageKey = nomeArticolo
                    End If
                    itmX.SubItems.Add(.NomeArticolo(idArticolo))
                    itmX.SubItems.Add("Libero")
                    lstLegendaArticoli.Items.Add(itmX)

                    itmX = New ListViewItem
                    If .IconaOccupato(idArticolo) IsNot Nothing Then
                        nomeArticolo = idArticolo & "o"
                        imgArticoli.Images.Add(nomeArticolo, .IconaOccupato(idArticolo))
                        itmX.ImageKey = nomeArticolo
                    End If
                    itmX.SubItems.Add(.NomeArticolo(idArticolo))
                    itmX.SubItems.Add("Occupato")
                    lstLegendaArticoli.Items.Add(itmX)

                    itmX = New ListViewItem
                    If .IconaOccupatoPagato(idArticolo) IsNot Nothing Then
                        nomeArticolo = idArticolo & "o_p"
                        imgArticoli.Images.Add(nomeArticolo, .IconaOccupatoPagato(idArticolo))
                        itmX.ImageKey = nomeArticolo
                    End If
                    itmX.SubItems.Add(.NomeArticolo(idArticolo))
                    itmX.SubItems.Add("OccupatoPagato")
                    lstLegendaArticoli.Items.Add(itmX)

                    itmX = New ListViewItem
                    If .IconaOccupatoNonPagato(idArticolo) IsNot Nothing Then
                        nomeArticolo = idArticolo & "o_np"
                        imgArticoli.Images.Add(nomeArticolo, .IconaOccupatoNonPagato(idArticolo))
                        itmX.ImageKey = nomeArticolo
                    End If
                    itmX.SubItems.Add(.NomeArticolo(idArticolo))
                    itmX.SubItems.Add("OccupatoNonPagato")
                    lstLegendaArticoli.Items.Add(itmX)
                Else
                    itmX = New ListViewItem
                    itmX.SubItems.Add(.NomeArticolo(idArticolo))
                    lstLegendaArticoli.Items.Add(itmX)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' The gate is saved and cleared so that no tick starts another check while this one runs. It
    ''' is set back afterwards only if it was set on entry. The latest notification is added to the
    ''' combo only when it is non-empty and not already listed. Its id is kept in ItemData and in
    ''' the client-card button's Tag.
    ''' </summary>
    Private Sub ControllaNotifiche()
        If objInstallazioni.IMPRONTE Or objInstallazioni.SOFTCARD = True Then
            Dim bTmp As Boolean = bControllaNotifiche

            If bControllaNotifiche Then bControllaNotifiche = False

            Dim strMess As String = ""
            Dim idNotifica As Long = 0
            Dim importo As Double = 0
            Dim ref1 As String = ""
            Dim ref2 As String = ""
            Dim nTab As Short = 0

            'ricavo ultima notifiva non letta inviata da questo pc
            'e poi la imposto come prima notifica da elaborare
            ControllaNotificheImpronte(0, "")
            strMess = getUltimaNotifica(idNotifica, 0, "")

            ' FindStringExact keeps the combo from growing every second when the same message is
            ' returned again.
            If strMess <> "" And cmbNotifica.FindStringExact(strMess) = -1 Then
                cmbNotifica.Items.Add(strMess)
                cmbNotifica.ItemData(cmbNotifica.Items.Count - 1) = idNotifica
                cmbNotifica.Text = strMess
                cmdRicercaSchedaClienteNotifica.Tag = idNotifica
            End If
            ControllaNotificheSuServer()

            If bTmp Then bControllaNotifiche = True
        End If
    End Sub

    Private Sub timerControlloNotifiche(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        If bControllaNotifiche = True Then
            ControllaNotifiche()
        End If
    End Sub

    Private Sub impostaOraCorrente()
        lblDalle.Text = FormattaInOreMinuti(Now, Nothing)
        lblAlle.Text = FormattaInOreMinuti(Now, Nothing)
    End Sub

    ''' <summary>
    ''' Turning numbering on also hides the occupant labels, because the two views share the cell.
    ''' Turning it off only hides the numbering. Layout is suspended while all cells change, and the
    ''' detail frame is kept above the map.
    ''' </summary>
    Private Sub mostraNumerazione()
        panOggettiMappa.SuspendLayout()
        If bMostraNumerazione = True Then
            For Each ctl As Control In panOggettiMappa.Controls
                If TypeOf ctl Is clsOggettoMappa Then
                    CType(ctl, clsOggettoMappa).OccupantiVisibili = False
                    CType(ctl, clsOggettoMappa).NumerazioneVisibile = True
                End If
            Next
        Else
            For Each ctl As Control In panOggettiMappa.Controls
                If TypeOf ctl Is clsOggettoMappa Then
                    CType(ctl, clsOggettoMappa).NumerazioneVisibile = False
                End If
            Next
        End If
        fraStato.BringToFront()
        panOggettiMappa.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Mirror of mostraNumerazione: showing occupants hides the numbering, and turning occupants
    ''' off hides only the occupants.
    ''' </summary>
    Private Sub mostraOccupazioni()
        panOggettiMappa.SuspendLayout()
        If bMostraOccupazioni = True Then
            For Each ctl As Control In panOggettiMappa.Controls
                If TypeOf ctl Is clsOggettoMappa Then
                    CType(ctl, clsOggettoMappa).NumerazioneVisibile = False
                    CType(ctl, clsOggettoMappa).OccupantiVisibili = True
                End If
            Next
        Else
            For Each ctl As Control In panOggettiMappa.Controls
                If TypeOf ctl Is clsOggettoMappa Then
                    CType(ctl, clsOggettoMappa).OccupantiVisibili = False
                End If
            Next
        End If
        fraStato.BringToFront()
        panOggettiMappa.ResumeLayout()
    End Sub

    Private Sub mostraSettori()
        If bMostraSettori = True Then
            caricaSettori(True)
        Else
            caricaSettori(False)
        End If
    End Sub

    ''' <summary>
    ''' With a selected existing booking, the client code is passed on to the new booking for the
    ''' period. Otherwise the booking starts without a client. Both use the article type of the
    ''' selected cell.
    ''' </summary>
    Private Sub prenota()
        If txtStatoAccessorio.Text <> "" And objSelezionato.CodicePrenotazione <> "" Then
            'prenotazione già esistente
            PrenotaInPeriodoSel(ConvertiDataOra(Me.dtPeriodo_0.Text), ConvertiDataOra(Me.dtPeriodo_1.Text), objSelezionato.Tipo_Oggetto, Nothing, objSelezionato.CodiceCliente)
        Else
            'nuova prenotazione
            PrenotaInPeriodoSel(ConvertiDataOra(Me.dtPeriodo_0.Text), ConvertiDataOra(Me.dtPeriodo_1.Text), objSelezionato.Tipo_Oggetto, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Draws the map for the tab. A pending forced redraw disposes of every cell first. Cells are
    ''' named by their grid point and reused on later refreshes, so only their properties are
    ''' updated. The grid has max(riga)+1 rows and max(colonna)+1 columns, fitted inside the
    ''' margins. For example, a 1020 px wide panel with 20 columns gives Cx = (1020 - 20) / 20 = 50,
    ''' so column 3 starts at 3 * 50 + 10 = 160.
    ''' </summary>
    Private Sub disegnaSituazioneAccessori(bNumerazione As Boolean, bSettore As Boolean)
        'MOSTRA GLI ACCESSORI OCCUPATI E LI COLORA
        panOggettiMappa.Visible = False
        Dim posizionegriglia As Point
        Dim pagati As Hashtable
        Dim rs As DataSet
        Dim SQLstring As String

        If bForzaRidisegnoMappaMain = True Then
            ' Disposing of a child control removes it from the parent's collection, so the loop
            ' walks a copy of the collection.
            For Each ctl As Control In New ArrayList(panOggettiMappa.Controls)
                ctl.Dispose()
            Next
            panOggettiMappa.Controls.Clear()
            bForzaRidisegnoMappaMain = False
        End If
        ' Lets pending messages, such as paints, run before the queries below.
        Application.DoEvents()

        'carico tutte le prenotazioni pagate
        pagati = New Hashtable
        rs = New DataSet
        SQLstring = "SELECT idpren,saldato FROM tblPrenotazioni " &
            " WHERE nTab = " & nTabSelezionato
        If bNotDatasetEof(rs, SQLstring, strConn, Nothing) = True Then
            For Each dr As DataRow In rs.Tables(0).Rows
                pagati.Add(dr(0), dr(1))
            Next
        Else
        End If
        rs.Dispose()

        'carico tutti gli articoli che vanno visualizzati in modo diverso (con immagine o numerati)
        Dim tabellaTmp6 As New Hashtable
        rs = New DataSet
        SQLstring = "SELECT idaccessorio,usaIcona FROM tblArticoliPrenotazione " &
            " WHERE nTab = " & nTabSelezionato
        If bNotDatasetEof(rs, SQLstring, strConn, Nothing) = True Then
            For Each dr As DataRow In rs.Tables(0).Rows
                tabellaTmp6.Add(dr(0), dr(1).ToString)
            Next
        Else
        End If
        rs.Dispose()

        'carico tutte le prenotazioni che occupano un accessorio (ho solo l'id pren e il posto) e l'accessorio
        Dim sql As String = "Select * from queryPrenotazioniSettori " &
            " WHERE nTab = " & nTabSelezionato
        Dim rsSA2 As New DataSet
        ' Without any rows, no cells can be placed, so the map is emptied and the method ends.
        If bNotDatasetEof(rsSA2, sql, strConn, Nothing) = True Then
            lblMappaNonCreata.Visible = False
        Else
            'non è stata creata la mappa... si esce.... e si inviano avvisi
            AzzeraOggettiMappa()
            scriviMessaggioInLabel("NON E' STATA CREATA LA LISTA DEGLI ARTICOLI")
            Exit Sub
        End If
        Dim rs1 As New DataSet
        sql = "Select max(riga),max(colonna),max(tipo) from tblSituazioneAccessori where nTab=" & nTabSelezionato
        If bNotDatasetEof(rs1, sql, strConn, Nothing) = True Then
            ' Counts come from the highest index plus one; a highest riga of 9 gives 10 rows.
            nRigheMappa = rs1.Tables(0).Rows(0).Item(0).ToString + 1
            nColonneMappa = rs1.Tables(0).Rows(0).Item(1).ToString + 1
            ' Drawing stops when no cell of the tab has a type of at least 1.
            If rs1.Tables(0).Rows(0).Item(2).ToString < 1 Then Exit Sub
            rs1.Clear()
        End If

        Dim p, r As Long
        Dim Cx, Cy As Double
        Cx = (panOggettiMappa.Width - MARGINE_X * 2) / nColonneMappa
        Cy = (panOggettiMappa.Height - MARGINE_Y * 2) / nRigheMappa
        Dim op As clsOggettoMappa = Nothing
        Dim stringa As String = ""
        Dim descrizione As String = ""
        Dim bAggiungi As Boolean = False

        For Each r1 As DataRow In rsSA2.Tables(0).Rows
            ' X is the column and Y is the row. Point.ToString of this value is also the control's
            ' name, which is how a cell is found again on the next refresh.
            posizionegriglia = New Point(r1.Item("colonna"), r1.Item("riga"))
            ' The Double pixel values are rounded into the Long variables p and r.
            p = Cx * r1("colonna") + MARGINE_X
            r = Cy * r1("riga") + MARGINE_Y
            'CREA L'OGGETTO
            'imposto la punta del codice cliente
            descrizione = articoliMappa.NomeArticolo(r1("tipo"))

            Select Case r1("tipo")
                ' Empty cells get no control. A cell that changes to empty keeps any control
                ' already on the panel under that name, because nothing is removed here.
                Case tipoAccessori.VUOTO
                    bAggiungi = False
                ' Passages and the bar use a fixed icon and no booking data. No click handler is
                ' attached, so clicking them does nothing.
                Case tipoAccessori.PASSAGGIO, tipoAccessori.BAR_CASSA
                    If panOggettiMappa.Controls.ContainsKey(posizionegriglia.ToString) Then
                        op = panOggettiMappa.Controls(posizionegriglia.ToString)
                        bAggiungi = False
                    Else
                        op = New clsOggettoMappa
                        op.Name = posizionegriglia.ToString
                        bAggiungi = True
                    End If
                    With op
                        .Tipo_Oggetto = r1("tipo")
                        ' IIf evaluates both icon getters before choosing one of them.
                        .Immagine = IIf(r1("tipo") = tipoAccessori.PASSAGGIO, mdlGrafica.getIconaPassaggio(), mdlGrafica.getIconaCassa())
                        .Posizione = New Point(p, r)
                        .Dimensione = New Size(Cx, Cy)
                        .Stato = ""
                        .TipoStato = 0
                        .Cliente = ""
                        .CodiceCliente = 0
                        .Descrizione = ""
                        .CodiceOggetto = ""

                        .OccupatoDal = Nothing
                        .OccupatoAl = Nothing

                        .ImmagineLibero = Nothing
                        .ImmagineOccupato = Nothing
                        .ImmagineOccupatoPagato = Nothing
                        .ImmagineOccupatoNonPagato = Nothing
                        .ColoreSettore = Color.Transparent

                        .CodicePrenotazione = 0

                        .NotePrenotazione = ""
                        .SettoreVisibile = bSettore

                        .NomeArticolo = descrizione

                        .MostraRiepilogo = False
                        .PosizioneGriglia = posizionegriglia

                        .CodiciOccupanti = ""
                        .OccupantiVisibili = False
                    End With
                Case Else
                    'imposto la punta del nome
                    stringa = r1("nome").ToString & Space(1) & r1("cognome").ToString

                    If panOggettiMappa.Controls.ContainsKey(posizionegriglia.ToString) Then
                        op = panOggettiMappa.Controls(posizionegriglia.ToString)
                        bAggiungi = False
                    Else
                        op = New clsOggettoMappa
                        op.Name = posizionegriglia.ToString
                        ' The handler is attached only when the control is created, so a reused
                        ' cell is not wired twice.
                        AddHandler op.Click, AddressOf ClickArticolo
                        bAggiungi = True
                    End If
                    With op
                        .Tipo_Oggetto = r1("tipo").ToString
                        .Immagine = Nothing
                        .Posizione = New Point(p, r)
                        .Dimensione = New Size(Cx, Cy)
                        .Stato = ""
                        .TipoStato = 0
                        .Cliente = stringa
                        ' An empty client code becomes a number, keeping the comparison in
                        ' CercaClienteSuMappa numeric.
                        .CodiceCliente = VuotoNumero(r1("cod_cli").ToString)
                        .Descrizione = r1("visualizzato").ToString
                        .CodiceOggetto = r1("cod_accessorio").ToString

                        .OccupatoDal = IIf(String.IsNullOrEmpty(r1("dal").ToString), Nothing, r1("dal").ToString)
                        .OccupatoAl = IIf(String.IsNullOrEmpty(r1("al").ToString), Nothing, r1("al").ToString)

                        .ImmagineLibero = articoliMappa.IconaLibero(r1("tipo").ToString)
                        .ImmagineOccupato = articoliMappa.IconaOccupato(r1("tipo").ToString)
                        .ImmagineOccupatoPagato = articoliMappa.IconaOccupatoPagato(r1("tipo").ToString)
                        .ImmagineOccupatoNonPagato = articoliMappa.IconaOccupatoNonPagato(r1("tipo").ToString)
                        .ColoreSettore = Color.Transparent

                        .CodicePrenotazione = r1("idpren").ToString

                        .NotePrenotazione = r1("note").ToString

                        .SettoreVisibile = bSettore

                        .NomeArticolo = descrizione

                        .MostraRiepilogo = True
                        .PosizioneGriglia = posizionegriglia

                        .CodiciOccupanti = r1("idoccupanti").ToString
                        .OccupantiVisibili = False

                        ' An occupied cell is OccupatoPagato (2) only when the article's usaIcona
                        ' entry and the booking's saldato flag both evaluate as true and a paid
                        ' icon was loaded. It is OccupatoNonPagato (3) when usaIcona is true,
                        ' saldato is false and an unpaid icon exists. Any other occupied cell is
                        ' plain Occupato (1), and a free cell is Libero (0). ClickArticolo shows
                        ' the book button only for 0.
                        If CBool(r1("occupato")) Then
                            If CBool(tabellaTmp6(r1("tipo")) And pagati(r1("idpren")) AndAlso .ImmagineOccupatoPagato IsNot Nothing) Then
                                .Stato = "OccupatoPagato"
                                .TipoStato = 2
                            ElseIf CBool(tabellaTmp6(r1("tipo")) And Not pagati(r1("idpren")) AndAlso .ImmagineOccupatoNonPagato IsNot Nothing) Then
                                .Stato = "OccupatoNonPagato"
                                .TipoStato = 3
                            Else
                                .Stato = "Occupato"
                                .TipoStato = 1
                            End If
                        Else
                            .Stato = "Libero"
                            .TipoStato = 0
                        End If

                        If Not String.IsNullOrEmpty(r1("colore").ToString) Then
                            ' The colour is stored as an OLE colour number and converted to a .NET
                            ' colour.
                            .ColoreSettore = ColorTranslator.FromOle(r1("colore").ToString)
                        End If

                        .SettoreVisibile = bSettore
                        .NumerazioneVisibile = bNumerazione
                    End With
            End Select
            ' Only newly created cells are added; reused ones are already on the panel.
            If bAggiungi = True Then
                panOggettiMappa.Controls.Add(op)
            End If
        Next
        rsSA2.Clear()
        panOggettiMappa.Visible = True
    End Sub

    Private Sub ClickCalendario()
        With dgvCalendario
            ' Column 0 holds the year and empty cells have no day, so neither loads a booking.
            If Trim(.CurrentCell.Value) = "" Or .CurrentCell.ColumnIndex = 0 Then Exit Sub
            CaricaCalendarioPrenotazioni()
        End With
    End Sub

    Private Sub cmdSchedaClienteNotifica_Click(sender As Object, e As EventArgs) Handles cmdRicercaSchedaClienteNotifica.Click
        ' The notification's ItemData is passed to the client card when it is non-zero. With no
        ' selection or a zero value, the card opens empty.
        If cmbNotifica.SelectedIndex > -1 Then
            If VuotoNumero(cmbNotifica.ItemData(Me.cmbNotifica.SelectedIndex)) <> 0 Then
                frmSchedaCliente.visualizza(cmbNotifica.ItemData(Me.cmbNotifica.SelectedIndex))
            Else
                frmSchedaCliente.visualizza("")
            End If

        Else
            frmSchedaCliente.visualizza("")
        End If
    End Sub

    Private Sub dgvCalendario_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCalendario.CellClick
        ClickCalendario()
    End Sub

    Private Sub btnRiduciStato_Click(sender As Object, e As EventArgs) Handles btnRiduciStato.Click
        ' Shrinks the frame to end where the seat grid begins, which hides the grid.
        Me.fraStato.Height = Me.msSelezionePosti.Top
        btnRiduciStato.Visible = False
        btnIngrandisciStato.Visible = True
    End Sub

    Private Sub btnIngrandisciStato_Click(sender As Object, e As EventArgs) Handles btnIngrandisciStato.Click
        ' Restores the full frame height of 246 px, bringing the seat grid back into view.
        Me.fraStato.Height = 246
        btnRiduciStato.Visible = True
        btnIngrandisciStato.Visible = False
    End Sub

    ''' <summary>
    ''' Panel1 starts under the calendar frame when it is visible, and at the frame's top otherwise,
    ''' and takes the rest of the form height. For example, a frame at Top 40 with Height 200 puts
    ''' Panel1 at 240, which gives a height of 560 on an 800 px form.
    ''' </summary>
    Private Sub PosizionaOggettiMenu()
        Dim nTt As Integer
        nTt = fraPrenotazioni.Top
        If fraPrenotazioni.Visible = True Then
            nTt = fraPrenotazioni.Top + fraPrenotazioni.Height
        End If
        Panel1.Top = nTt

        Panel1.Height = Me.Height - Panel1.Top
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnRicercaCambioPeriodo.Click
        Dim rit As Boolean
        Dim dataDA As Date, dataA As Date

        dataDA = CDate(dtPeriodo_0.Text)
        dataA = CDate(dtPeriodo_1.Text)
        ' Only a confirmed dialog changes anything. The local dates are then written back to the
        ' period fields and the map is refreshed.
        rit = frmCambioPeriodo.Visualizza(dataDA, dataA, lblDalle.Text, lblAlle.Text, True, True)

        If rit = True Then
            dtPeriodo_0.Text = dataDA
            dtPeriodo_1.Text = dataA
            eseguiOperazione(0)
        End If
    End Sub

    ''' <summary>
    ''' Any change of filter recomputes occupancy through a refresh that is not forced.
    ''' </summary>
    Private Sub cmbStagionale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStagionale.SelectedIndexChanged
        aggiornaSituazione()
    End Sub

    Private Sub cmbTipoPrenotazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoPrenotazione.SelectedIndexChanged
        aggiornaSituazione()
    End Sub

    Private Sub cmdArchivioNotifiche_Click(sender As Object, e As EventArgs) Handles cmdRicercaArchivioNotifiche.Click
        frmNotifiche.Show()
    End Sub

    ''' <summary>
    ''' Notifications are paused while the client form is open. Type 1 passes the returned text to
    ''' RicavaParametriFrmClienti, type 2 returns without doing so, and any other type passes an
    ''' empty string to it. A Long can never be Nothing, so only id = 0 chooses the call without an
    ''' id.
    ''' </summary>
    Public Sub apriClienti(ByVal tipo As Short, Optional ByVal id As Long = 0)
        Dim S As String = ""

        Select Case tipo
            Case 1
                bControllaNotifiche = False
                If IsNothing(id) = True Or id = 0 Then
                    S = mdlRichiamoDll.getFrmClienti(tipo, Nothing)
                Else
                    S = mdlRichiamoDll.getFrmClienti(tipo, id)
                End If
                bControllaNotifiche = True
            Case 2
                bControllaNotifiche = False
                If IsNothing(id) = True Or id = 0 Then
                    S = mdlRichiamoDll.getFrmClienti(tipo, Nothing)
                Else
                    S = mdlRichiamoDll.getFrmClienti(tipo, id)
                End If
                bControllaNotifiche = True
                Exit Sub
        End Select
        mdlPublic.RicavaParametriFrmClienti(S)
    End Sub

    Private Sub cmbNominativo_Click(sender As Object, e As EventArgs)
        cercaCliente()
    End Sub

    Private Sub btnChiudiStato_Click(sender As Object, e As EventArgs) Handles btnChiudiStato.Click
        nascondiDettagli()
    End Sub

    Private Sub _Toolbar1_Button2_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button2.Click
        ' Turning numbering on switches occupants off, both in the flag and on its button, before
        ' the change is applied to the cells.
        Me.bMostraNumerazione = Not Me.bMostraNumerazione
        _Toolbar1_Button2.Checked = Me.bMostraNumerazione
        If Me.bMostraNumerazione = True And Me.bMostraOccupazioni = True Then
            _Toolbar1_Button3.Checked = False
            Me.bMostraOccupazioni = False
        End If
        eseguiOperazione(2)
    End Sub

    Private Sub _Toolbar1_Button4_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button4.Click
        ' The new flag is applied to every cell through mostraSettori.
        Me.bMostraSettori = Not Me.bMostraSettori
        eseguiOperazione(3)
    End Sub

    Private Sub _Toolbar1_Button3_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button3.Click
        ' Turning occupants on switches numbering off, both in the flag and on its button, before
        ' the change is applied to the cells.
        Me.bMostraOccupazioni = Not Me.bMostraOccupazioni
        _Toolbar1_Button3.Checked = Me.bMostraOccupazioni
        If Me.bMostraNumerazione = True And Me.bMostraOccupazioni = True Then
            _Toolbar1_Button2.Checked = False
            Me.bMostraNumerazione = False
        End If
        eseguiOperazione(7)
    End Sub

    Private Sub _Toolbar1_Button6_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button6.Click
        ' Passes the inverse of the current visibility, so the stored preference matches the state
        ' after the toggle.
        ImpostaPanelCalendario(Not Me.fraPrenotazioni.Visible)
    End Sub

    Private Sub _Toolbar1_Button5_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button5.Click
        ' Brought to the front so the legend is not hidden behind the map cells.
        fraLegenda.Visible = Not fraLegenda.Visible
        fraLegenda.BringToFront()
    End Sub

    Private Sub _Toolbar1_Button1_Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click
        eseguiOperazione(4)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Refresh without forcing. Article data and legends are reloaded only if a forced redraw
        ' is still pending.
        aggiornaSituazione()
    End Sub
End Class
