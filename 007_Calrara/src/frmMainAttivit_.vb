' Shows, for the room picked in cmbSale and the day in DateTimePicker1, that day's activity
' schedule in msOrario, highlights the slot running now, and lists in dgvIscritti who is enrolled
' or has entered the room. Load fills the room combo and htSale, then selects the first room,
' which starts the chain aggiornaCalendario → CaricaAttivitaDelGiorno → disegnaGriglia,
' caricaOrario and CaricaIscrittiAttivita. caricaOrario stores the running slot's id in
' idAttivitaCorrente, and CaricaIscrittiAttivita reads it right after. When that id is 0 the list
' shows who entered the room today instead of enrolled clients. Toolbar buttons and the lower
' buttons open other forms through frmMain.
Option Strict Off
Option Explicit On

Imports <xmlns:ns="SchedaOptions.xsd">
Imports ADODB
Imports System.ComponentModel

Friend Class frmMainAttività

    ''' <summary>
    ''' Maps each room's ItemData to its description, filled once in Load and read when room names
    ''' are shown in the entries list.
    ''' </summary>
    Private htSale As Hashtable = New Hashtable
    ''' <summary>
    ''' Id of the activity whose time range contains the current time. 0 means none, which switches
    ''' CaricaIscrittiAttivita to the room-presence list.
    ''' </summary>
    Private idAttivitaCorrente As Integer = 0

    ''' <summary>
    ''' Shared by the room, date and refresh handlers. With no room selected only the empty grid is
    ''' redrawn.
    ''' </summary>
    Private Sub aggiornaCalendario()

        If cmbSale.Text = "" Then
            disegnaGriglia()
        Else
            ' Reset so a slot found for an earlier room or date is not reused when no row of the
            ' new schedule covers the current time.
            idAttivitaCorrente = 0
            CaricaAttivitaDelGiorno()
        End If

    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' A result of "-1" closes the form before any control is filled.
        Dim locSQL As String = mdlDemo.ImpostaAvvioIniziale("INFO_G_ATT")
        If locSQL = "-1" Then
            Me.Close()
            Exit Sub
        End If

        bUscitaPermessa = True 'TRUE:  COMPORTA LA CHIUSURA DI TUTTI I FORM CON IL CLICK SULLA X D GRIGLIA DEL FORM

        'aggiorno la data sul picker
        DateTimePicker1.Value = Now

        'COLORA LO SFONDO DEL FORM
        impostaSfondo(Me, "")

        'CARICo I COLORI X I MESI
        caricaVettoreColori()


        ' Rooms are limited to the current nTabSelezionato and sorted by description.
        Call VisualizzaInCombo(cmbSale, "Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione", "descrizione", Nothing, "")
        'carico tutte le sale in un hash
        htSale = New Hashtable
        For intI = 0 To cmbSale.Items.Count - 1
            ' Hashtable.Add throws if two combo items share the same ItemData.
            htSale.Add(cmbSale.ItemData(intI), cmbSale.Items(intI).ToString)
        Next

        If cmbSale.Items.Count > 0 Then
            ' Setting SelectedIndex raises SelectedIndexChanged, which loads the first room's
            ' calendar. With no rooms nothing is loaded beyond the grid layout.
            cmbSale.SelectedIndex = 0
        End If

        Me.Show()
        Me.BringToFront()


    End Sub

    ''' <summary>
    ''' Dispatches on each button's Tag. A tag matching no case does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _Toolbar1_Button6.Click, _Toolbar1_Button5.Click, _Toolbar1_Button4.Click, _Toolbar1_Button3.Click, _Toolbar1_Button2.Click, _Toolbar1_Button1.Click, _Toolbar1_Button8.Click, _Toolbar1_Button7.Click

        Dim btnToolBtn As ToolStripItem = eventSender
        Select Case btnToolBtn.Tag
            Case "sale"
                frmMain.AvviaForm(frmSale.Name)
            Case "attivita"
                frmMain.AvviaForm(frmAttivita.Name)
            Case "dettagliattivita"
                frmMain.AvviaForm(frmCalendarioAttivita.Name)
                frmCalendarioAttivita.visualizza(0)
            Case "disegnacalendario"
                frmMain.AvviaForm(frmDisegnaCalendarioAttivita.Name)
            Case "iscrizioni"
                frmMain.AvviaForm(frmIscrizioni.Name)
            Case "elencoiscrizioni"
                frmMain.AvviaForm(frmElencoIscrizioni.Name)
            Case "movimenti"
                apriMovimentiCliente()
            Case "chiudi"
                Me.Close()
        End Select

    End Sub
    Private Sub apriMovimentiCliente()
        getMovimentiCliente(0, nTabSelezionato)
    End Sub

    Private Sub CaricaAttivitaDelGiorno()

        VisualizzaFormAttesa(tipoAttesa.Aggiornamento, "")

        ' Order matters: the grid is reset first, caricaOrario then fills it and sets
        ' idAttivitaCorrente, and only then can the enrolled list use that id.
        disegnaGriglia()
        caricaOrario()

        'CARICA I NOMI DEGLI ISCRITTI ALL'ATTIVITÀ
        CaricaIscrittiAttivita(idAttivitaCorrente)

        'chiudo il form di attesa
        ChiudiFormAttesa()

    End Sub

    ''' <summary>
    ''' Clears all rows and rebuilds three columns: time range, activity (headed by the picked date
    ''' in long upper-case form) and responsible persons.
    ''' </summary>
    Private Sub disegnaGriglia()

        'carica la griglia da visualizzare

        With msOrario

            .SuspendLayout()
            .Rows.Clear()

            ' RowTemplate height applies only to rows created after this point.
            .RowTemplate.Height = 40
            .ColumnCount = 3

            .Columns(0).Width = 100
            .Columns(1).Width = 300
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(0).HeaderText = "ORARIO"
            .Columns(1).HeaderText = UCase(FormatDateTime(DateTimePicker1.Value, DateFormat.LongDate))
            .Columns(2).HeaderText = "Responsabili"

            'imposto i permessi su questa griglia
            Call ImpostaPermessiUtenteGriglia(msOrario, False, False, False, True, False, False, True)

            .ResumeLayout()
        End With


    End Sub

    Private Sub caricaOrario()

        'carica l'orario nella griglia

        Dim sSql As String

        If cmbSale.Text = "" Then Exit Sub

        'imposto la query da eseguire
        sSql = getQueryAttivitaCorrente(cmbSale.ItemData(cmbSale.SelectedIndex), DateTimePicker1.Value, String.Empty)

        With msOrario

            .SuspendLayout()

            'pulisce la griglia e la riempie di nuovo
            lblCalendarioAttivo.Text = "-"

            Dim rs As New DataSet
            ' The code reads Rows(0) right after a True result, so True is taken to mean the query
            ' returned rows into rs.
            If bNotDatasetEof(rs, sSql, strConn, Nothing) Then

                'leggo l'ora attuale e riduco la stringa in minuti
                Dim sOraAttuale As String = Replace(FormattaInOreMinuti(TimeOfDay, Nothing), SEPARATORE_ORARIO, "")

                ' The calendar name comes from the first row only.
                lblCalendarioAttivo.Text = rs.Tables(0).Rows(0).Item("calendario").ToString

                .Rows.Clear()
                ' Setting RowCount creates every row at once, so cells can be addressed by column
                ' and row index in the loop.
                .RowCount = rs.Tables(0).Rows.Count
                .RowTemplate.Height = 40


                Dim bTrovato As Boolean = False
                Dim nStato As Short = -1
                Dim sSecondo As String = ""
                Dim col As Color = Color.White

                ' For each slot, cells are filled and the row is coloured if the current time
                ' falls in its range. Times are compared as strings with the separator removed,
                ' e.g. "0930" lies between "0900" and "1000". This orders correctly only when all
                ' three strings have the same fixed width.
                For i As Integer = 0 To rs.Tables(0).Rows.Count - 1

                    With rs.Tables(0).Rows(i)

                        'orario
                        msOrario.Item(0, i).Value = .Item("daora").ToString & " - " & .Item("aora").ToString

                        ' nMax 0 shows the bare activity name. Any other value adds the
                        ' participant limit.
                        If CInt(.Item("nMax").ToString) = 0 Then
                            'attività
                            msOrario.Item(1, i).Value = .Item("attivita").ToString
                        Else
                            'attività - inserisco il numero di partecipanti
                            msOrario.Item(1, i).Value = .Item("attivita").ToString & " (max " & .Item("nMax").ToString & " partecipanti)"
                        End If

                        'responsabili
                        sSecondo = ""
                        ' Each non-empty responsible person is appended followed by " - ", e.g. "A
                        ' - B - ". The 3 passed at 200 matches the length of that trailing
                        ' separator.
                        If Not String.IsNullOrEmpty(.Item("responsabile1").ToString) Then
                            sSecondo = sSecondo & .Item("responsabile1").ToString & " - "
                        End If
                        If Not String.IsNullOrEmpty(.Item("responsabile2").ToString) Then
                            sSecondo = sSecondo & .Item("responsabile2").ToString & " - "
                        End If
                        If Not String.IsNullOrEmpty(.Item("responsabile3").ToString) Then
                            sSecondo = sSecondo & .Item("responsabile3").ToString & " - "
                        End If
                        msOrario.Item(2, i).Value = getStringaSenzaFinale(sSecondo, 3)

                        'colore
                        If sOraAttuale >= Replace(.Item("daora").ToString, SEPARATORE_ORARIO, "") _
                            And sOraAttuale <= Replace(.Item("aora").ToString, SEPARATORE_ORARIO, "") Then
                            ' Every overlapping row is highlighted, but the last matching row's id
                            ' is the one kept in idAttivitaCorrente.
                            col = colSelezionato
                            bTrovato = True
                            nStato = 0

                            'segnalo l'indice dell'attività in corso
                            idAttivitaCorrente = CInt(.Item("id").ToString)

                        Else
                            ' nStato is -1 while no slot has matched, 0 once one matches, and 1
                            ' when a non-matching row follows the matching one.
                            If bTrovato And nStato = 0 Then
                                bTrovato = False
                                nStato = 1
                            End If
                            col = Color.White
                        End If

                        ' All three cells get the same colour so the whole row reads as one slot.
                        msOrario.Item(0, i).Style.BackColor = col
                        msOrario.Item(1, i).Style.BackColor = col
                        msOrario.Item(2, i).Style.BackColor = col

                        'conservo l'id della riga corrente
                        msOrario.Rows(i).Tag = .Item("id").ToString

                    End With

                Next

                ' The same DataSet is reused for the follow-up query, so its data is cleared
                ' first.
                rs.Clear()
                ' Only when no slot covers the current time, a second query looks for slots
                ' starting at or after now. It only updates the flags and leaves the grid as
                ' filled above.
                If nStato = -1 Then

                    'oltrepassata la fine dell'orario - imposto in vext di aggiungere la condizione oraIn>'orario corrente'
                    Dim sSQ2 As String = getQueryAttivitaCorrente(cmbSale.ItemData(cmbSale.SelectedIndex), DateTimePicker1.Value, " AND daora >= '" & FormattaInOreMinuti(TimeOfDay, Nothing) & "'")
                    If bNotDatasetEof(rs, sSQ2, strConn, Nothing) Then
                        bTrovato = False
                        nStato = 1
                        rs.Clear()
                    End If
                End If
            End If

            ' With no selected row, the highlight colour of the current slot stays visible.
            msOrario.ClearSelection()

            .ResumeLayout()

        End With


    End Sub

    Private Sub cmbSale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSale.SelectedIndexChanged
        aggiornaCalendario()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        aggiornaCalendario()
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        aggiornaCalendario()
    End Sub

    Private Sub msOrario_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msOrario.CellClick
        'carica la lista degli utenti iscritti all'attività
        If e.RowIndex = -1 Then Exit Sub 'click su intestazione
        ' Tag holds the activity id stored per row in caricaOrario. Rows without data have no Tag,
        ' which gives an empty id and the room-presence view.
        CaricaIscrittiAttivita(msOrario.Rows(e.RowIndex).Tag)
    End Sub

    ''' <summary>
    ''' With a positive id, lists clients enrolled today in that activity with their entry state.
    ''' Otherwise lists today's entries into the selected room. The label shows people currently
    ''' inside, plus the activity limit when there is one.
    ''' </summary>
    Private Sub CaricaIscrittiAttivita(id As String)

        'carica la lista degli utenti iscritti all'attività

        'controllo inserimento sala
        If cmbSale.Text = "" Then Exit Sub

        'pulisco la griglia
        dgvIscritti.DataSource = Nothing
        ' Option Strict Off lets the numeric 0 be assigned to the Text property.
        lblStatoIngressi.Text = 0
        lblIngressiPrevisti.Text = 0
        Label6.Visible = False
        lblIngressiPrevisti.Visible = False

        'imposto la griglia
        Call ImpostaPermessiUtenteGriglia(dgvIscritti, False, False, False, True, False, False, True)
        dgvIscritti.RowTemplate.Height = 40


        'carico gli iscritti
        Dim sSQL As String = String.Empty
        Dim nMAx As Integer = 0

        Dim rs As New DataSet
        ' AndAlso keeps CInt from running on an empty id.
        If Not String.IsNullOrEmpty(id) AndAlso CInt(id) > 0 Then

            'carica chi è iscritto che non è ancora entrato
            sSQL = "Select nmax from tblAttivita where id=" & CInt(id)
            If bNotDatasetEof(rs, sSQL, strConn, Nothing) Then
                ' nMAx stays 0 when the activity row is not found, so no limit is shown later.
                nMAx = CInt(rs.Tables(0).Rows(0).Item(0).ToString)
                rs.Clear()
            End If

            ' idattivita holds ids each written as "-id;". Searching "-5;" matches "-5;-12;" but
            ' not "-15;-7;", because the leading dash stops partial matches.
            sSQL = "SELECT DISTINCT tblClienti.cod_cli, tblClienti.cognome + ' ' + tblClienti.nome AS Iscritti,'' AS Stato, '' AS Sala " &
                           " FROM tblIscrizioni INNER JOIN tblClienti ON tblIscrizioni.cod_cli = tblClienti.cod_cli " &
                           getQueryDate(Now.ToShortDateString, Now.ToShortDateString) &
                           " AND InStr(1,tblIscrizioni.idattivita,'-" & CInt(id) & ";')<>0  ORDER BY tblClienti.cognome + ' ' + tblClienti.nome"

            ' The grid is read right after this call, so passing dgvIscritti is what fills it with
            ' the enrolled clients.
            bNotDatasetEof(rs, sSQL, strConn, dgvIscritti)

            ' Expected entries equal the number of enrolled clients listed.
            lblIngressiPrevisti.Text = dgvIscritti.RowCount

            Label6.Visible = True
            lblIngressiPrevisti.Visible = True

            'rimuovo la colonna cod_cli
            dgvIscritti.Columns(0).Visible = False

            'leggo gli ingressi/uscite per stabilire se sono uscito, e in quale sala sono entrato
            For Each rg As DataGridViewRow In dgvIscritti.Rows
                ' Only the first of today's entries per client is checked. An empty oraOut marks
                ' the client as inside, otherwise as gone out. Clients with no entry keep an empty
                ' state.
                sSQL = "SELECT oraIn,oraOut,idsala FROM tblIngressi " +
                        " WHERE data=#" & getFormatoData(Now, True) & "#  AND cod_cli=" & rg.Cells(0).Value
                If bNotDatasetEof(rs, sSQL, strConn, Nothing) Then

                    If String.IsNullOrEmpty(rs.Tables(0).Rows(0).Item("oraOut").ToString) Then
                        rg.Cells(2).Value = "Entrato"

                        'colonna sala: carica dalla combo
                        Dim idx As Integer = cmbSale.getIndexFromItemData(rs.Tables(0).Rows(0).Item("idsala").ToString)
                        ' A negative index means the room id is not in the combo, and the room
                        ' cell stays empty.
                        If idx >= 0 Then
                            rg.Cells(3).Value = cmbSale.Items(idx).ToString
                        End If

                    Else
                        rg.Cells(2).Value = "Uscito"
                    End If

                    rs.Clear()

                End If
            Next

        End If

        'carica lo stato degli ingressi, ovvero chi è entrato ma non è uscito
        sSQL = "SELECT DISTINCT tblClienti.cod_cli, tblClienti.cognome + ' ' + tblClienti.nome AS Iscritti,iif(oraOut is null,'Entrato','Uscito') AS Stato, oraOut, '' as Sala, idsala FROM tblIngressi " +
               "INNER JOIN tblClienti ON tblIngressi.cod_cli = tblClienti.cod_cli " +
               " WHERE data=#" & getFormatoData(Now, True) & "#  AND idsala=" & cmbSale.ItemData(cmbSale.SelectedIndex)
        ' Reads today's entries for the selected room. In activity mode only open entries are
        ' counted and the enrolled list stays. Otherwise this result replaces the grid.
        If bNotDatasetEof(rs, sSQL, strConn, Nothing) Then

            Dim nConta As Integer = 0
            If String.IsNullOrEmpty(id) OrElse CInt(id) = 0 Then
                'carica solo chi è ancora in sala
                dgvIscritti.DataSource = rs.Tables(0)
                If dgvIscritti.ColumnCount > 0 Then
                    dgvIscritti.Columns(0).Visible = False
                    ' Hides cod_cli, oraOut and idsala by position, so these indexes follow the
                    ' column order of the SELECT.
                    dgvIscritti.Columns(3).Visible = False
                    dgvIscritti.Columns(5).Visible = False
                End If
                For Each rg As DataGridViewRow In dgvIscritti.Rows
                    If rg.Cells(2).Value = "Entrato" Then
                        ' The query is filtered on the selected room, so the first row's idsala
                        ' equals that of every row.
                        rg.Cells(4).Value = htSale(rs.Tables(0).Rows(0).Item("idsala").ToString)
                        nConta += 1
                    End If
                Next
            Else
                'carica chi è ancora in sala e chi è uscito
                For intI As Integer = 0 To rs.Tables(0).Rows.Count - 1
                    If String.IsNullOrEmpty(rs.Tables(0).Rows(intI).Item("oraOut").ToString) Then
                        nConta += 1
                    End If
                Next
            End If

            ' For example, 3 people inside with a limit of 20 gives "3/20". In room-presence mode
            ' nMAx stays 0, so only "3" is shown.
            lblStatoIngressi.Text = nConta & IIf(nMAx > 0, "/" & nMAx, "")
        Else
            lblStatoIngressi.Text = "0" & IIf(nMAx > 0, "/" & nMAx, "")
        End If

        'ordino
        If dgvIscritti.ColumnCount > 0 Then
            ' Sorts on the state column, so empty states come first, then "Entrato", then
            ' "Uscito".
            dgvIscritti.Sort(dgvIscritti.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        End If

        'adatto le colonne alla dgv
        dgvIscritti.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        'deseleziono
        dgvIscritti.ClearSelection()

    End Sub

    Private Sub btnRegistraIngresso_Click(sender As Object, e As EventArgs) Handles btnRegistraIngresso.Click

        'registra una nuova entrata

        If frmMain.ApriForm(frmIngressi) Then
            'passo come parametro l'id della sala
            frmIngressi.visualizzaPerIngressoManuale(0, cmbSale.ItemData(cmbSale.SelectedIndex))

        End If

    End Sub

    Private Sub btnArchivioIngressi_Click(sender As Object, e As EventArgs) Handles btnArchivioIngressi.Click

        'apre l'archivio ingressi
        frmMain.AvviaForm(frmIngressi.Name)

    End Sub

End Class
