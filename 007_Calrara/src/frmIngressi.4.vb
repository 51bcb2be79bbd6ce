' Event handlers and helpers for the entry-management form. They switch between the archive,
' registration and today's-bookings panels, and manage checkbox selection in two grids. Checked
' daily rows can be blocked or unblocked with one SQL UPDATE, and exits can be recorded for
' checked archive rows. In every grid used here, column 0 holds the checkbox flag and the row Tag
' holds the record id; these feed the queries, after which the lists are reloaded. While the
' limited-entry panel is shown, the registration panel stays disabled until the user confirms a
' decrement or cancels.
Option Strict Off
Option Explicit On


Partial Friend Class frmIngressi
    Inherits System.Windows.Forms.Form

    Public WithEvents SSTab1 As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Counts rows whose column-0 value converts to True; a cell never clicked holds Nothing, which
    ''' CBool turns into False, so it is not counted.
    ''' </summary>
    Private Function getCountSelezionati(ByRef grid As DataGridView) As Integer
        With grid
            Dim res As Integer = 0
            For i As Integer = 0 To .RowCount - 1
                If CBool(.Item(0, i).Value) Then
                    res += 1
                End If
            Next
            Return res
        End With
    End Function
    Private Sub cmdSceltaSbloccaSelezionati_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaSbloccaSelezionati.Click
        ' The count check matters because bloccaSelezionati builds its WHERE clause only from
        ' checked rows, so with none checked the UPDATE would have no condition after WHERE.
        If getCountSelezionati(dgvIngressiGiornaliero) > 0 Then
            bloccaSelezionati(False)
        End If
    End Sub

    Private Sub cmdSceltaBloccaSelezionati_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaBloccaSelezionati.Click
        If getCountSelezionati(dgvIngressiGiornaliero) > 0 Then
            Dim motivo As String = ""
            ' The reason string goes to visualizza and then to bloccaSelezionati; when visualizza
            ' returns False nothing is blocked.
            If frmMotiviBlocco.visualizza(motivo) Then
                bloccaSelezionati(True, motivo)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets bBloccata and noteBlocco on every checked booking in one UPDATE, then reloads both
    ''' lists so the new state shows.
    ''' </summary>
    Private Sub bloccaSelezionati(ByVal bBlocca As Boolean, Optional ByVal strMotivo As String = "")
        Dim strQuery As String = "", joinID As String = ""
        With dgvIngressiGiornaliero
            For i As Integer = 0 To .RowCount - 1
                If CBool(.Item(0, i).Value) Then
                    ' Each checked row adds one OR term; with Tags 12 and 15 this gives "
                    ' (idpren=12) OR  (idpren=15) OR ". The trailing " OR " is four characters
                    ' long, which is the count passed on the next line.
                    joinID &= " (idpren=" & CStr(.Rows(i).Tag) & ") OR "
                End If
            Next
            joinID = getStringaSenzaFinale(joinID, 4)
            ' Unblocking also empties the stored reason, so an old reason cannot outlive the
            ' block.
            If Not bBlocca Then strMotivo = ""
            ' CStr turns the Boolean into the text True or False inside the SQL. Single quotes in
            ' the reason are doubled so the literal stays closed: l'utente becomes l''utente.
            strQuery = "UPDATE tblPrenotazioni " & _
                    " SET bBloccata=" & _
                    CStr(bBlocca) & ",noteBlocco='" & Replace(strMotivo, "'", "''") & "'" & _
                    " WHERE " & joinID
            eseguiQuery(strQuery)
            MessageBox.Show(IIf(bBlocca, "Ingressi bloccati!", "Ingressi sbloccati!"), "OPERAZIONE COMPLETATA", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aggiornaLista()
            CaricaIngressiGiornalieri()
        End With
    End Sub
    ''' <summary>
    ''' Builds the note box text from the booking's note, then a blocked marker, then the reason.
    ''' For example, note "VIP", blocked, reason "Debito" gives three lines: VIP, MOVIMENTO
    ''' BLOCCATO, Motivo: Debito.
    ''' </summary>
    Private Sub CaricaNotePrenotazione(id As Integer)
        ' Cleared first so that, if the query returns no row, the box does not keep the previous
        ' booking's text.
        txtNoteBlocco.Text = ""
        Dim ds As New DataSet, strQuery As String

        strQuery = "Select note,noteBlocco,bBloccata from tblPrenotazioni where idpren=" & id
        If bNotDatasetEof(ds, strQuery, strConn) Then
            With ds.Tables(0).Rows(0)
                txtNoteBlocco.Text = .Item("note").ToString
                If CBool(.Item("bBloccata")) Then
                    ' The line break is added only when a note precedes the marker, so a booking
                    ' with no note does not start with an empty line.
                    If Not String.IsNullOrEmpty(txtNoteBlocco.Text) Then txtNoteBlocco.Text &= vbCrLf
                    txtNoteBlocco.Text &= "MOVIMENTO BLOCCATO"
                    If Not String.IsNullOrEmpty(.Item("noteBlocco").ToString) Then
                        txtNoteBlocco.Text &= vbCrLf & "Motivo: " & .Item("noteBlocco").ToString
                    End If
                End If
            End With
            ds.Clear()
        End If
    End Sub

    Private Sub cmbStatoIngressoGiornaliero_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatoIngressoGiornaliero.SelectedIndexChanged
        CaricaIngressiGiornalieri()
    End Sub

    Private Sub cmdSceltaOraCorrente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaOraIngresso.Click
        txtOraIngresso.Text = frmSceltaOrario.visualizzaXCambioOra(txtOraIngresso.Text)
    End Sub

    Private Sub cmdSceltaOraUscita_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaOraUscita.Click
        txtOraUscita.Text = frmSceltaOrario.visualizzaXCambioOra(txtOraUscita.Text)
    End Sub

    Private Sub dgvIngressi_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvIngressi.CellClick
        ' RowIndex -1 is the column header row, which has no record behind it.
        If e.RowIndex = -1 Then Exit Sub

        CaricaSelezionato(e.RowIndex)
        If e.ColumnIndex = 0 Then 'SELEZIONE PER STAMPA
            ' The checkbox is toggled by hand on each click in column 0, so a value that starts as
            ' Nothing becomes True on the first click.
            dgvIngressi.Item(0, e.RowIndex).Value() = Not dgvIngressi.Item(0, e.RowIndex).Value
        End If
    End Sub
    Private Sub dgvIngressiGiornaliero_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvIngressiGiornaliero.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' The row Tag holds idpren; under Option Strict Off it is converted to Integer implicitly.
        CaricaNotePrenotazione(dgvIngressiGiornaliero.Rows(e.RowIndex).Tag)
        If e.ColumnIndex = 0 Then 'SELEZIONE PER STAMPA
            dgvIngressiGiornaliero.Item(0, e.RowIndex).Value() = Not dgvIngressiGiornaliero.Item(0, e.RowIndex).Value
        End If
    End Sub


    Private Sub chkSelTuttiArchivio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSelTuttiArchivio.CheckedChanged
        ChekkaDGV(dgvIngressi, 0, chkSelTuttiArchivio.Checked)
    End Sub

    Private Sub chkSelTuttiGiornaliero_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSelTuttiGiornaliero.CheckedChanged
        ChekkaDGV(dgvIngressiGiornaliero, 0, chkSelTuttiGiornaliero.Checked)
    End Sub

    Private Sub _Toolbar1_Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _Toolbar1_Button7.Click
        Me.Close()
    End Sub

    Private Sub toolApriVarco_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolApriVarco.Click
        ApriManualmenteVarco()
    End Sub

    Private Sub _Toolbar1_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _Toolbar1_Button1.Click
        Call Nuovo()
        Call ScambiaPanel(OpIngressi.REGISTRAZIONE)
    End Sub

    ''' <summary>
    ''' Values passed to ScambiaPanel to choose which overlapping panel comes to the front.
    ''' </summary>
    Public Enum OpIngressi
        ARCHIVIO = 1
        REGISTRAZIONE = 2
        PRENOTATI = 3
    End Enum
    ''' <summary>
    ''' The three panels share the same space, so BringToFront decides which one is visible. The
    ''' first tab's caption is renamed to match; a value outside the enum changes nothing.
    ''' </summary>
    Private Sub ScambiaPanel(op As OpIngressi)
        Select Case op
            Case OpIngressi.ARCHIVIO
                panArchivio.BringToFront()
                SSTab1.TabPages(0).Text = "Archivio ingressi effettuati"
            Case OpIngressi.REGISTRAZIONE
                panRegistrazione.BringToFront()
                SSTab1.TabPages(0).Text = "Registrazione ingresso giornaliero"
            Case OpIngressi.PRENOTATI
                panPrenotazioni.BringToFront()
                SSTab1.TabPages(0).Text = "Ingressi prenotati per oggi"
        End Select
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton13.Click
        Call ScambiaPanel(OpIngressi.ARCHIVIO)
    End Sub

    ''' <summary>
    ''' Does the same as ToolStripButton13: both only bring the archive panel forward.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton14.Click 'trova
        Call ScambiaPanel(OpIngressi.ARCHIVIO)
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton15.Click 'modifica tabella registrazione
        ' Edits only the first selected archive row, and does nothing when no row is selected.
        If dgvIngressi.SelectedRows.Count = 0 Then Exit Sub
        Call ModificaIngressoCliente(dgvIngressi.SelectedRows(0).Index)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Call ScambiaPanel(OpIngressi.PRENOTATI)
    End Sub

    Private Sub btnRicercaCambioPeriodo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRicercaCambioPeriodo.Click
        ' After the period is chosen in frmCambioPeriodo, the archive is reloaded with the dates
        ' in dtPeriodo_0 and dtPeriodo_1.
        frmCambioPeriodo.Visualizza(dtPeriodo_0.Text, dtPeriodo_1.Text)
        CaricaIngressiArchivio()
    End Sub
    Private Sub InizializzaComboSala()
        ' When ATTIVITA is set, both room combos are filled from tblSale for the current nTab, and
        ' the archive combo also gets a "Tutte" entry. Both then preselect the item whose data
        ' matches idsala.
        If objInstallazioni.ATTIVITA Then
            panSale.Visible = True
            panSaleArchivio.Visible = True
            VisualizzaInCombo(cmbSale, "Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione", "descrizione")
            VisualizzaInCombo(cmbSaleArchivio, "Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione", "descrizione", , "Tutte")
            CType(cmbSale, ComboBox).SelectedIndex = cmbSale.getIndexFromItemData(idsala)
            CType(cmbSaleArchivio, ComboBox).SelectedIndex = cmbSaleArchivio.getIndexFromItemData(idsala)
        Else
            ' Without ATTIVITA the room choice for registration is hidden and both combos are
            ' emptied, and the archive room panel is hidden too.
            panSale.Visible = False
            panSaleArchivio.Visible = False

            CType(cmbSale, ComboBox).Items.Clear()
            CType(cmbSaleArchivio, ComboBox).Items.Clear()
        End If
    End Sub
    Private Sub ToolStripButton16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton16.Click
        Call RegistraUscitaSelezionati()
    End Sub
    ''' <summary>
    ''' Calls salvaUscita for every checked archive row, passing its Tag, the current time formatted
    ''' as hours and minutes, the client code and the text of column 3.
    ''' </summary>
    Private Sub RegistraUscitaSelezionati()
        Dim bTrovato As Boolean = False
        For Each r As DataGridViewRow In dgvIngressi.Rows
            If CBool(r.Cells(0).Value) Then
                bTrovato = True
                salvaUscita(CStr(r.Tag), FormattaInOreMinuti(Now), CStr(r.Cells("colCodCli").Value), r.Cells(3).Value.ToString)
            End If
        Next

        ' bTrovato only chooses which message to show; the archive is reloaded in both cases.
        If bTrovato Then
            MessageBox.Show("Uscite registrate", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Nessun ingresso selezionato", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Call CaricaIngressiArchivio()
    End Sub
    Private Sub cercaClienteArchivioIngresso_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call cercaClienteArchivioIngressi()
    End Sub
    Private Sub cercaClienteArchivioIngressi()
        Call ObjCercaCliente3.RicercaCliente()
        CaricaIngressiArchivio()
    End Sub

    Private Sub StampaElencoVisualizzatoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StampaElencoVisualizzatoToolStripMenuItem.Click
        Call stampaVisualizzatiArchivio()
    End Sub

    Private Sub StampaRicevutaDellingressoSelezionatoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Click
        Call stampaRicevuta()
    End Sub
    ''' <summary>
    ''' Lists the client's bookings and subscriptions that have limited entries on the entry date.
    ''' When there is at least one, registration is disabled and the list panel is shown on top. The
    ''' panel stays open until ScalaIngresso or cmdRicercaAnnulla closes it; with no matches the
    ''' form is left unchanged.
    ''' </summary>
    Private Sub ControllaIngressiLimitati(idcliente As String)
        panIngressiLimitati.Location = getPosizioneCentraleOggetto(Me, panIngressiLimitati)
        panIngressiLimitati.Size = New Size(800, 345)
        ImpostaPermessiUtenteGriglia(dgvIngressiLimitati, False, False, True, True, False, False, True)
        ' Cleared first because both calls below append rows to the same grid.
        dgvIngressiLimitati.Rows.Clear()
        dgvIngressiLimitati.RowTemplate.Height = 40
        ' Each added row carries the table name, record id and id field name in cells 5, 6 and 7.
        ' This lets ScalaIngresso decrement the right record whichever of the two tables it came
        ' from.
        ScriviInGrigliaIngressiLimitati("tblPrenotazioni", idcliente, "Prenotazione", "idpren")
        ScriviInGrigliaIngressiLimitati("tblIscrizioni", idcliente, "Iscrizione", "id")
        If dgvIngressiLimitati.Rows.Count > 0 Then
            panRegistrazione.Enabled = False
            panIngressiLimitati.Visible = True
            panIngressiLimitati.BringToFront()
            dgvIngressiLimitati.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            dgvIngressiLimitati.ClearSelection()
        End If
    End Sub

    Private Sub ScriviInGrigliaIngressiLimitati(strtbl As String, idcliente As String, tipo As String, campoid As String)
        Dim strQuery As String, ds As DataSet
        ' Passes the same day as both ends of the getQueryDate range, then filters by client and
        ' nTab. nIngressi>0 keeps only records whose entries are limited.
        strQuery = "Select * from " & strtbl & " " & getQueryDate(dtDataIngresso.Value.Date.ToShortDateString, dtDataIngresso.Value.Date.ToShortDateString) & _
            " and cod_cli=" & idcliente & _
            " and nTab=" & nTabSelezionato & " and nIngressi>0 "
        ds = New DataSet
        If bNotDatasetEof(ds, strQuery, strConn) Then
            For Each r As DataRow In ds.Tables(0).Rows
                dgvIngressiLimitati.Rows.Add(tipo,
                                        ConvertiDataOra(r.Item("dal")).ToShortDateString,
                                        ConvertiDataOra(r.Item("al")).ToShortDateString,
                                            r.Item("nIngressi").ToString,
                                            r.Item("nIngressiRimanenti").ToString,
                                            strtbl,
                                            r.Item(campoid).ToString,
                                            campoid,
                                            getTipoAzzeramentoIngressi(r.Item("nAzzeramento").ToString))
            Next
            ds.Clear()
        End If
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRicercaAnnulla.Click
        ' Cancelling only closes the panel and re-enables registration; no entry is decremented.
        If MessageBox.Show("Sei sicuro di voler annullare l'operazione di decremento degli ingressi al cliente selezionato?", "ATTENZIONE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
            panIngressiLimitati.Visible = False
            panRegistrazione.Enabled = True
        End If
    End Sub

    Private Sub cmdRicercaConferma_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRicercaConferma.Click
        ScalaIngresso()
    End Sub

    Private Sub ScalaIngresso()
        ' The decrement needs an explicitly selected row, since the grid selection is cleared when
        ' the panel opens.
        If dgvIngressiLimitati.SelectedRows.Count = 0 Then
            MessageBox.Show("Selezionare una prenotazione/iscrizione dalla lista", "NESSUNA SELEZIONE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Sei sicuro di voler decrementare un ingresso?", "ATTENZIONE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
            With dgvIngressiLimitati.SelectedRows(0)
                ' The arguments are cell 6 (id value), cell 5 (table) and cell 7 (id field name),
                ' the same cells filled in ScriviInGrigliaIngressiLimitati. The panel is closed
                ' and registration re-enabled only after this call returns.
                DecrementaIngressoLimitato(.Cells(6).Value, (.Cells(5).Value), .Cells(7).Value)
                MessageBox.Show("Operazione eseguita correttamente", "ESITO OPERAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
                panRegistrazione.Enabled = True
                panIngressiLimitati.Visible = False
            End With
        End If
    End Sub


End Class
