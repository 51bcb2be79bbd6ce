' Builds and drives the application's main window, which hosts the other screens as pages of a tab
' control and switches between the licensed applications through a dropdown on the toolbar. On
' load it adds two columns to the database if they are missing, then InizializzaForm runs a fixed
' sequence: it applies the menu layout for the user's privilege level, restores the saved personal
' settings and fills the application dropdown. Next it opens the background forms and selects the
' saved or first enabled application. The selected application is kept in nTabSelezionato and
' strTabSelezionato, which CambiaApplicazioneClick updates before it refreshes the map, bookings
' and enrolment forms. Menu handlers dispatch on the late-bound sender name, which Option Strict
' Off allows. Two timers refresh the title clock and re-check the license.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports ADODB
Imports GEST_CD


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highlight colours for the selected item in the application dropdown. The next pair of
    ''' colours is restored on every other item.
    ''' </summary>
    Private backColorSel As Color = Color.Red
    Private foreColorSel As Color = Color.White
    Private backColorNorm As Color = Color.Transparent
    Private foreColorNorm As Color = Color.Black


#Region "Gestione tab"

    ''' <summary>
    ''' Set by CambiaApplicazione around its synthetic clicks so that CambiaApplicazioneClick
    ''' refreshes even when the item's tab equals the current nTabSelezionato. This matters at
    ''' startup, where ImpostaFormPersonale has already stored the saved tab.
    ''' </summary>
    Dim bForzaCambioTab As Boolean = False
    Private Sub ImpostaFormXPrivilegi()
        ' CLIENTE hides the whole main menu, DIPENDENTE hides only four menus, and AMMINISTRATORE
        ' shows them all. Any other value leaves the menus as the designer set them.
        Select Case nPrivilegi
            Case mdlStruttureEnumerazioni.Privilegi.CLIENTE
                Me.MainMenu1.Visible = False
            Case mdlStruttureEnumerazioni.Privilegi.DIPENDENTE
                Me.mnuArchivio.Visible = False
                Me.mnuListino.Visible = False
                Me.mnuStrumenti.Visible = False
                Me.mnuInserimentoLicenza.Visible = False
            Case mdlStruttureEnumerazioni.Privilegi.AMMINISTRATORE
                Me.MainMenu1.Visible = True
                Me.mnuArchivio.Visible = True
                Me.mnuListino.Visible = True
                Me.mnuStrumenti.Visible = True
                Me.mnuInserimentoLicenza.Visible = True
        End Select
    End Sub
    Private Sub ImpostaFormPersonale()
        With objConfigPersonali
            ' A saved tab of 0 means no application was remembered. The selection is cleared and
            ' the toolbar forced visible, so that CaricaApplicazioniTabDaMain picks the first
            ' installed and enabled application.
            If .lastTab = 0 Then
                nTabSelezionato = 0
                strTabSelezionato = ""
                Me.toolMain.Visible = True
            Else
                nTabSelezionato = .lastTab
                strTabSelezionato = .lastStrTab
                Me.toolMain.Visible = .bToolMainVisible
            End If
        End With
        '--Carica le applicazioni in base al tab inizializzati in precedenza
        Call CaricaApplicazioniTabDaMain()
        ' Runs after the dropdown has been rebuilt, which also regenerates the
        ' tblApplicazioniInstallazioni rows.
        getApplicazioniInstallate(stringaApplicazioniInstallate)
    End Sub
    Private Sub ImpostaTitoloForm()
        ' Now is included, so timerOra_Tick calls this again to keep the time shown in the title
        ' current.
        Me.Text = "CALRARA - UTENTE CONNESSO: " & strNomeUtenteLoggato & " - " & strNomeUtenteVisualizzato & " - " & Now.ToString
    End Sub

    ' Funzione che carica le applicazioni in base a quanto impostato nel tabControl
    Private Sub InizializzaForm()
        ' The form stays hidden with layout suspended while the wait form is shown. It is shown
        ' again only after menus, settings and the dropdown are ready.
        Me.Hide()
        ImpostaTitoloForm()
        Me.SuspendLayout()
        VisualizzaFormAttesa(mdlStruttureEnumerazioni.tipoAttesa.Altro, "Caricamento interfaccia in corso...")
        impostaSfondo(Me)
        'imposta come consentita l'uscita dal programma
        bUscitaPermessa = True
        ' The link opened here is closed again in frmMain_FormClosing, with arguments that depend
        ' on bSonoServer.
        CollegamentoAdoX(True)
        CancellaFileBat()
        ImpostaFormXPrivilegi()
        CaricaImpostazioniChiusura()
        ImpostaFormPersonale()
        Application.DoEvents()
        caricaVettoreColori()
        Me.ResumeLayout()

        ' Inizio caricamento di tbar form utilizzati solo in background
        Me.Show()
        ' Without the ATTIVITA licence feature, a panel carrying the enrolment form's title takes
        ' its tab, so the tab exists but only shows the licence message.
        If mdlParametriDaMain.objInstallazioni.ATTIVITA Then
            AvviaForm(frmElencoIscrizioni.Name)
        Else
            Dim panel As New clsMyPanel("Caratteristica non prevista dalla licenza in uso")
            ApriPanel(panel, frmElencoIscrizioni.Text, True)
        End If
        ' These forms are opened before CambiaApplicazione because CambiaApplicazioneClick
        ' refreshes frmMappaMain, frmArchivioPrenotazioni and frmElencoIscrizioni.
        AvviaForm(frmArchivioPrenotazioni.Name)
        AvviaForm(frmMappaMain.Name)
        CambiaApplicazione(objConfigPersonali.lastTab, objConfigPersonali.lastStrTab)

        chiudiFormAttesa()

        ' Each optional management menu item is enabled only when the matching feature flag of the
        ' installation is set.
        GestioneAttivitàCorsiToolStripMenuItem.Enabled = mdlParametriDaMain.objInstallazioni.ATTIVITA
        GestioneAlloggiatiToolStripMenuItem.Enabled = mdlParametriDaMain.objInstallazioni.ALLOGGIATI
        GestioneImpronteToolStripMenuItem.Enabled = mdlParametriDaMain.objInstallazioni.IMPRONTE
        SoftCardToolStripMenuItem.Enabled = mdlParametriDaMain.objInstallazioni.SOFTCARD

        timerOra.Enabled = True

        ' The daily entries are refreshed only when no row for today and the logged user exists
        ' yet in tblIngressiGiornalieri.
        If Not IngressiGiornalieriSettati() Then AggiornaIngressi()

    End Sub

    Private Function IngressiGiornalieriSettati() As Boolean
        'verifica se nella giornata sono stati caricati gli ingressi
        Dim strSql As String
        ' The # delimiters are the Access/Jet date-literal syntax. getFormatoData supplies the
        ' date text, and the user id is concatenated unquoted.
        strSql = "Select data from tblIngressiGiornalieri " & _
                " where data=#" + getFormatoData(Now.ToShortDateString, True) + "#" + _
                " and idingresso=" + strIDUtenteLoggato
        Dim ds As New DataSet
        ' A true result from bNotDatasetEof is read as at least one matching row, so the day
        ' counts as already loaded.
        If bNotDatasetEof(ds, strSql, strConn) Then
            ds.Clear()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub AlterTableAddColumn(ByVal tabella As String, ByVal campo As String, ByVal tipo As String, ByVal conn As String)
        ' Builds the DDL by plain concatenation. For example, ("tblArticoliPrenotazione",
        ' "icoOccupato_pagato", "nvarchar(100)") gives "ALTER TABLE tblArticoliPrenotazione ADD
        ' COLUMN icoOccupato_pagato nvarchar(100)".
        EseguiQueryDataset("ALTER TABLE " & tabella & " ADD COLUMN " & campo & " " & tipo, False, conn)
    End Sub


    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With no connection string the form loads empty. The schema checks and the whole
        ' InizializzaForm sequence are skipped.
        If String.IsNullOrEmpty(strConn) Then Exit Sub

        ' The two icon columns are added before initialisation, so the code that later reads
        ' tblArticoliPrenotazione finds them.
        If Not EsisteCampoDB("tblArticoliPrenotazione", "icoOccupato_pagato", strConn) Then _
            AlterTableAddColumn("tblArticoliPrenotazione", "icoOccupato_pagato", "nvarchar(100)", strConn)

        If Not EsisteCampoDB("tblArticoliPrenotazione", "icoOccupato_nonpagato", strConn) Then _
            AlterTableAddColumn("tblArticoliPrenotazione", "icoOccupato_nonpagato", "nvarchar(100)", strConn)

        InizializzaForm()

    End Sub


    Private Sub CaricaApplicazioniTabDaMain()
        ' With no rows in tblApplicazioni the dropdown is left untouched and no application is
        ' marked as installed.
        If bRsEOF("Select * from tblApplicazioni order by nTab") Then Exit Sub

        Dim appAbilitate(0) As String
        Dim AppId As Int16
        Dim tabMenu As System.Windows.Forms.ToolStripDropDownButton = Me.toolStripDownApplicazioni

        ' The licence's list of enabled applications, separated by semicolons. Each element is
        ' compared with a row's nTab below.
        Dim gestioni = Split(infoLicenza.strGestioni, ";")

        ' Gathers the ids of the applications this user is enabled for into appAbilitate, which is
        ' sized from rs2.RecordCount. When the user has none, the one-element array declared above
        ' stays.
        If Not bRsEOF("Select * from tblAbilitazioniUtenti where idutente=" & strIDUtenteLoggato, True) Then
            'cicla sugli id delle applicazioni disponibili
            ReDim appAbilitate(rs2.RecordCount - 1)
            AppId = 0
            While Not rs2.EOF
                appAbilitate(AppId) = rs2.Fields("idapplicazione").Value
                AppId = AppId + 1
                rs2.MoveNext()
            End While
            'chiudi recordset rs2
            chiudiConnessione(True)
        End If
        ' The installation rows for installation 1 are deleted and then re-created below, one for
        ' each licensed application found.
        eseguiQuery("DELETE FROM tblApplicazioniInstallazioni WHERE idinstallazione=" & 1)
        tabMenu.DropDownItems.Clear()
        Dim nTabApplicazione As Int16 = -1
        apriConnessione("Select * from tblApplicazioniInstallazioni", True)
        While Not rs.EOF
            ' The item index follows the order of the tblApplicazioniInstallazioni rows. The first
            ' row goes to index 0.
            nTabApplicazione = nTabApplicazione + 1

            If tabMenu.DropDownItems.Count <= nTabApplicazione Then
                tabMenu.DropDownItems.Add(Trim(UCase(rs.Fields("applicazione").Value)))
            Else
                tabMenu.DropDownItems(nTabApplicazione).Text = Trim(UCase(rs.Fields("applicazione").Value))
            End If

            Dim appTrovato As Boolean = False
            ' Scans the split licence list at indices 0 to UBound - 1, so the last element of the
            ' split is not examined.
            For i As Int16 = 0 To UBound(gestioni) - 1
                If gestioni(i) = rs.Fields("nTab").Value Then
                    For AppId = 0 To UBound(appAbilitate)
                        ' The user is enabled for this application when one of the ids in
                        ' appAbilitate equals the row's first field.
                        If appAbilitate(AppId) = rs.Fields(0).Value Then
                            appTrovato = True
                            Exit For
                        End If
                    Next
                    'Genera automaticamente le abilitazioni
                    rs.Fields("bInstallato").Value = 1
                    rs.Update()

                    rs2.AddNew()
                    rs2.Fields("idapplicazione").Value = gestioni(i)
                    rs2.Fields("idinstallazione").Value = CShort(1)
                    rs2.Update()

                    Exit For
                End If
            Next

            ' An item is enabled only when the application is flagged installed and is also in the
            ' user's list of enabled applications.
            If rs.Fields("bInstallato").Value And appTrovato Then


                tabMenu.DropDownItems(nTabApplicazione).ToolTipText = rs.Fields("applicazione").Value
                ' When nothing was restored, the first enabled item becomes the selection: it is
                ' highlighted and the dropdown button takes its icon and text.
                If nTabSelezionato = 0 Then
                    nTabSelezionato = rs.Fields("nTab").Value
                    tabMenu.DropDownItems(nTabApplicazione).BackColor = Me.backColorSel
                    tabMenu.DropDownItems(nTabApplicazione).ForeColor = Me.foreColorSel

                    ' Icons are picked by position: an enabled application with nTab n uses image
                    ' n - 1.
                    tabMenu.Image = imgLstApp.Images.Item(rs.Fields("nTab").Value - 1)
                    tabMenu.Text = UCase(rs.Fields("applicazione").Value)
                End If
                If strTabSelezionato = "" Then strTabSelezionato = UCase(rs.Fields("applicazione").Value)

                tabMenu.DropDownItems(nTabApplicazione).Image = imgLstApp.Images.Item(rs.Fields("nTab").Value - 1)
                tabMenu.DropDownItems(nTabApplicazione).Enabled = True
            Else
                tabMenu.DropDownItems(nTabApplicazione).ToolTipText = "Funzione '" & rs.Fields("applicazione").Value & "' non installata o non abilitata per l'utente corrente"
                ' A disabled application uses an icon offset by the row count. With 5 rows, nTab 2
                ' uses image 6 instead of image 1.
                tabMenu.DropDownItems(nTabApplicazione).Image = imgLstApp.Images.Item((rs.Fields("nTab").Value + rs.RecordCount) - 1)
                tabMenu.DropDownItems(nTabApplicazione).Enabled = False
            End If

            ' The Tag holds nTab. CambiaApplicazione matches on it and on the upper-cased text,
            ' and CambiaApplicazioneClick reads it as the new nTabSelezionato.
            tabMenu.DropDownItems(nTabApplicazione).Tag = rs.Fields("nTab").Value
            tabMenu.DropDownItems(nTabApplicazione).ImageScaling = ToolStripItemImageScaling.None
            AddHandler tabMenu.DropDownItemClicked, AddressOf CambiaApplicazioneClick

            rs.MoveNext()

        End While
        chiudiConnessione(True)
        tabMenu = Nothing
        chiudiConnessione()
    End Sub

    Private Sub frmMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Closing goes on only while bUscitaPermessa is set: the connection is closed, the
        ' settings are saved and End stops the process. sconnetti clears the flag first, so
        ' logging out closes this form without the End.
        Cancel = bUscitaPermessa
        If bUscitaPermessa Then
            'chiude il db access utlizzato per la gestione della situazione
            If bSonoServer Then
                CollegamentoAdoX(False)
            Else
                CollegamentoAdoX(False, True)
            End If
            SalvaImpostazioniChiusura()
            End
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Public Sub mnuArchivioItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuArchivioItem_0.Click, _mnuArchivioItem_1.Click, _mnuArchivioItem_2.Click, _mnuArchivioItem_5.Click, _mnuArchivioItem_8.Click, _mnuArchivioItem_10.Click, _mnuArchivioItem_12.Click, _mnuArchivioItem_13.Click
        ' Dispatches on the sender's Name, read late-bound. One handler serves all archive menu
        ' entries.
        Select Case eventSender.name
            Case _mnuArchivioItem_0.Name
                Call frmMappaMain.apriClienti(1) 'clienti
            Case _mnuArchivioItem_1.Name
                Call frmMappaMain.apriClienti(2) 'dipendenti
            Case _mnuArchivioItem_2.Name
                frmArticoliPrenotazione.Show()

            Case _mnuArchivioItem_5.Name
                AvviaForm(frmSettori.Name)
            Case _mnuArchivioItem_8.Name
                AvviaForm(frmIngressi.Name)
            Case _mnuArchivioItem_10.Name
                apriMovimentiCliente()
            Case _mnuArchivioItem_12.Name
                'Mappa prenotazione dal al
                frmMappaPrenotazioni.visualizza(ConvertiDataOra(frmMappaMain.dtPeriodo_0.Text), ConvertiDataOra(frmMappaMain.dtPeriodo_1.Text))
            Case _mnuArchivioItem_13.Name
                AvviaForm(frmNoleggi.Name)
        End Select
    End Sub
    Public Sub mnuFileItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuFileItem_0.Click, _mnuFileItem_1.Click
        Select Case eventSender.name
            Case _mnuFileItem_0.Name
                sconnetti()
            Case _mnuFileItem_1.Name
                chiudi()
        End Select

    End Sub

    Public Sub mnuListinoItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuListinoItem_0.Click, _mnuListinoItem_2.Click

        Select Case eventSender.name
            Case _mnuListinoItem_0.Name
                frmListino.visualizza()
            Case _mnuListinoItem_2.Name
                frmAssociazioneListini.visualizza()
        End Select
    End Sub


    Public Sub mnuStrumentiItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuStrumentiItem_0.Click, _mnuStrumentiItem_1.Click
        Select Case eventSender.name
            Case _mnuStrumentiItem_0.Name
                frmDisegnaArticoli.Show()
            Case _mnuStrumentiItem_1.Name
                frmConfigurazione.Show()
        End Select
    End Sub


    '------------------codice di utilità------
    Private Sub apriMovimentiCliente()
        ' Passes the customer code of the item selected on the map, together with the current
        ' application tab.
        getMovimentiCliente(VuotoNumero(frmMappaMain.objSelezionato.CodiceCliente), nTabSelezionato)
    End Sub


    Private Sub sconnetti()
        ' Clearing the flag before Close keeps frmMain_FormClosing from ending the process, so the
        ' login form can take over. Errors from showing it or closing are ignored.
        bUscitaPermessa = False
        SalvaImpostazioniChiusura()
        On Error Resume Next
        frmLogIn.Show()
        Me.Close()
    End Sub
    Private Sub chiudi()
        bUscitaPermessa = True
        Me.Close()
    End Sub
    Private Sub impostaControlli()
        ' Re-enables every toolbar item and archive menu entry after an application change. Errors
        ' from a single entry are swallowed.
        For Each pl As ToolStripItem In Me.toolMain.Items
            pl.Enabled = True
        Next

        For Each elem As ToolStripDropDownItem In mnuArchivio.DropDownItems
            Try
                elem.Enabled = True
            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        'ogni 5 cicli verifica la licenza
        Static numControlli As Int16 = 0
        Dim vRet As String


        numControlli = numControlli + 1
        If numControlli < 5 Then Exit Sub
        numControlli = 0

        vRet = checkAndManageLicense(True, True)
        ' When the licence check returns "-1", the form is hidden, the licence dialog is shown
        ' modally, and the process then ends.
        If vRet = "-1" Then
            Timer1.Stop()
            Me.Hide()
            frmRichiestaLicenza.ShowDialog()
            Me.Close()
            End
        End If
    End Sub
    Private Sub toolMain_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _toolMain_Button4.Click, _toolMain_Button7.Click, _toolMain_Button6.Click, _toolMain_Button8.Click, _toolMain_Button11.Click, _toolMain_Button10.Click, ToolStripButton2.Click
        Dim btn As System.Windows.Forms.ToolStripItem = eventSender
        ' Toolbar buttons are told apart by their Tag string. A button whose Tag matches no case
        ' does nothing.
        Select Case btn.Tag
            Case "noleggi"
                AvviaForm(frmNoleggi.Name)
            Case "clienti"
                Call frmMappaMain.apriClienti(1)
            Case "ingresso"
                AvviaForm(frmIngressi.Name)
            Case "mappaprenotazioni"
                'Mappa prenotazione dal al
                frmMappaPrenotazioni.visualizza(ConvertiDataOra(frmMappaMain.dtPeriodo_0.Text), ConvertiDataOra(frmMappaMain.dtPeriodo_1.Text))
            Case "movimenti"
                apriMovimentiCliente()
            Case "scadenze"
                AvviaForm(frmScadenze.Name)
            Case "esci"
                chiudi()
        End Select
    End Sub
    Public Sub AvviaForm(ByVal frmName As String)
        Select Case frmName
            Case frmNoleggi.Name
                ' ApriForm returns True only when it adds a new tab, so visualizza or Show runs
                ' only on first opening. Later calls just select the existing tab.
                If ApriForm(frmNoleggi) Then
                    frmNoleggi.visualizza()
                End If
            Case frmArchivioPrenotazioni.Name
                If ApriForm(frmArchivioPrenotazioni) Then
                    frmArchivioPrenotazioni.Show()
                    ' The permanent background tabs (bookings, enrolments, map) have their close
                    ' button hidden.
                    Me.TabControl1.TabPages(frmArchivioPrenotazioni).CloseButtonVisible = False
                End If
            Case frmIngressi.Name
                If ApriForm(frmIngressi) Then
                    frmIngressi.visualizza()
                End If
            Case frmScadenze.Name
                If ApriForm(frmScadenze) Then
                    frmScadenze.visualizza()
                End If
            Case frmElencoIscrizioni.Name
                If ApriForm(frmElencoIscrizioni) Then
                    frmElencoIscrizioni.visualizza()
                    frmElencoIscrizioni._Toolbar1_Button8.Visible = False
                    Me.TabControl1.TabPages(frmElencoIscrizioni).CloseButtonVisible = False
                End If
            Case frmMappaMain.Name
                If ApriForm(frmMappaMain) Then
                    Me.TabControl1.TabPages(frmMappaMain).CloseButtonVisible = False
                End If
            Case frmSettori.Name
                ' The remaining forms are only added or selected as tabs, with no extra display
                ' call.
                ApriForm(frmSettori)
            Case frmIscrizioni.Name
                ApriForm(frmIscrizioni)
            Case frmMainAttività.Name
                ApriForm(frmMainAttività)
            Case frmSale.Name
                ApriForm(frmSale)
            Case frmAttivita.Name
                ApriForm(frmAttivita)
            Case frmCalendarioAttivita.Name
                ApriForm(frmCalendarioAttivita)
            Case frmDisegnaCalendarioAttivita.Name
                ApriForm(frmDisegnaCalendarioAttivita)

        End Select

    End Sub


    Private Sub CambiaApplicazione(ByVal nTab As Integer, ByVal strTab As String)
        ' Called with no saved tab, which is (0, ""), in the same way that ImpostaFormPersonale
        ' stores it.
        If nTab = 0 And strTab = "" Then
            bForzaCambioTab = True
            ' With no saved tab the first enabled dropdown item is used. If none is enabled,
            ' nothing is selected.
            For Each itemMenu As ToolStripItem In toolStripDownApplicazioni.DropDownItems
                If itemMenu.Enabled Then
                    CambiaApplicazioneClick(Me, New ToolStripItemClickedEventArgs(itemMenu))
                    Exit For
                End If
            Next
            bForzaCambioTab = False
        Else
            For Each itemMenu As ToolStripDropDownItem In toolStripDownApplicazioni.DropDownItems
                ' A saved selection is restored only when both the Tag (nTab) and the upper-cased
                ' text still match. Otherwise no item is clicked and the selection from
                ' CaricaApplicazioniTabDaMain stays.
                If itemMenu.Tag = nTab And itemMenu.Text = strTab Then
                    bForzaCambioTab = True
                    CambiaApplicazioneClick(Me, New ToolStripItemClickedEventArgs(itemMenu))
                    bForzaCambioTab = False
                    Exit For
                End If
            Next
        End If
    End Sub


    Private Sub CambiaApplicazioneClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)


        Dim toolDown As System.Windows.Forms.ToolStripDropDownButton = Me.toolStripDownApplicazioni


        ' Disabled applications are ignored, whether the click comes from the user or is
        ' synthetic.
        If e.ClickedItem.Enabled = False Then Exit Sub

        Dim nIdTab As Int16 = e.ClickedItem.Tag
        ' A user click on the application that is already selected does nothing. Forced calls
        ' always refresh.
        If nTabSelezionato <> nIdTab Or bForzaCambioTab Then
            Me.toolStripDownApplicazioni.Text = e.ClickedItem.Text
            Me.toolStripDownApplicazioni.Image = e.ClickedItem.Image
            Application.DoEvents()
            frmMappaMain.fraLegenda.Visible = False
            nTabSelezionato = nIdTab 'Short
            strTabSelezionato = e.ClickedItem.Text
            ' The new tab is stored in the personal settings before the dependent forms refresh,
            ' so they read the updated nTabSelezionato.
            SalvaImpostazioniInOggettoPersonale()
            impostaControlli()
            'imposta il tipo di sfondo per l'applicazione selezionata
            frmMappaMain.cambiaSfondoSituazione(nTabSelezionato)
            frmMappaMain.aggiornaSituazione()

            'aggiornamento caratteristiche arrivi e partenze
            frmArchivioPrenotazioni.inizializzaImpostazioni()
            frmArchivioPrenotazioni.msMovimenti.Rows.Clear()


            frmElencoIscrizioni.CaricaLstAttivita()
            frmElencoIscrizioni.msIscrizioni.Rows.Clear()


            nIdTab = nIdTab - 1

            ' Only the clicked item keeps the highlight colours, and all other items get the
            ' normal ones back.
            For Each elem As ToolStripItem In toolDown.DropDownItems
                If elem.Equals(e.ClickedItem) Then
                    elem.BackColor = Me.backColorSel
                    elem.ForeColor = Me.foreColorSel
                Else
                    elem.BackColor = Me.backColorNorm
                    elem.ForeColor = Me.foreColorNorm
                End If

            Next

        End If
        toolDown = Nothing

    End Sub

    Private Sub mnuInserimentoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInserimentoLicenza.Click
        ' The licence timer is paused while the modal dialog is open, so the periodic check cannot
        ' open a second dialog. Afterwards the form and the timer are restored.
        Timer1.Stop()
        Me.Hide()
        frmRichiestaLicenza.ShowDialog()
        Me.Show()
        Timer1.Start()
    End Sub

    Private Sub mnuAboutItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutItem.Click
        frmAbout.Show()

    End Sub

    Private Sub GestioneAttivitàCorsiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneAttivitàCorsiToolStripMenuItem.Click
        AvviaGestione(EnumInstallazioni.ATTIVITA)
    End Sub

    Private Sub GestioneAlloggiatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneAlloggiatiToolStripMenuItem.Click
        AvviaGestione(EnumInstallazioni.ALLOGGIATI)
    End Sub

    Private Sub GestioneImpronteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneImpronteToolStripMenuItem.Click
        AvviaGestione(EnumInstallazioni.IMPRONTE)
    End Sub

    Private Sub SoftCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoftCardToolStripMenuItem.Click
        AvviaGestione(EnumInstallazioni.SOFTCARD)
    End Sub

    Private Sub PeriodoDiValiditàDeiListiniToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PeriodoDiValiditàDeiListiniToolStripMenuItem.Click
        frmStagioni.Show()
    End Sub

    Public Function ApriForm(ByVal frm As Form) As Boolean
        ' Adds the form as a new tab page and returns True. If a form with that name is already
        ' open, its page is selected and False is returned.
        If Not isFormAperto(frm.Name) Then
            Me.TabControl1.TabPages.Add(frm)
            Return True
        Else
            Me.TabControl1.TabPages(frm).Select()
            Return False
        End If
    End Function

    Private Function ApriPanel(ByVal pan As Panel, ByVal titolo As String, bChiudiVisibile As Boolean) As Boolean
        ' A panel counts as already open when a page's menu text equals the title. In that case
        ' the existing page is selected and nothing is added.
        For Each p As TabPage In Me.TabControl1.TabPages
            If p.MenuItem.Text = titolo Then
                p.Select()
                Return False
            End If
        Next
        Me.TabControl1.TabPages.Add(pan, titolo)
        Me.TabControl1.TabPages(0).CloseButtonVisible = bChiudiVisibile
        Return True
    End Function

#End Region

    Private Sub timerOra_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerOra.Tick
        ImpostaTitoloForm()
    End Sub
End Class
