''' <summary>
''' Lists the guests lodged on the date chosen in dtPeriodo, filtered by lodger type, client and
''' citizenship, and routes toolbar and menu clicks by their Tag string. aggiornaGriglia reloads the
''' list, resets the select-all box and marks in red each row whose check-in for that date is
''' already flagged as used. The check-in and check-out annulment buttons act only on the checked
''' rows. Red is also reused to mark rows that still need confirmation, so both markings share one
''' colour. Database access goes through the shared rs recordset, which must be filled by
''' apriConnessione or bRsEOF before its fields are read.
''' </summary>
Public Class frmElencoAlloggiati
    
    Private Sub frmElencoAlloggiati_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The result "-1" means viewing is not allowed, so the form closes before any handler is
        ' wired or any query runs.
        Dim visualizzazioneConsentita As String = ImpostaAvvioIniziale("INFO_G_ALL")

        If visualizzazioneConsentita = "-1" Then
            Me.Close()
            Exit Sub
        End If

        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf txtCliente_Click
        inizializzaAlloggiati()
        ' Setting the date can itself raise ValueChanged and reload the grid, so the explicit
        ' reload below can run a second time.
        dtPeriodo.Value = Now
        ' The combo is filled before the final reload because ControllaFiltri reads its Text.
        CaricaCombo()
        aggiornaGriglia()

        impostaSfondo(Me, "")

    End Sub

    Private Sub CaricaCombo()
        CaricaComboTipoAlloggiato(cmbTipoAlloggiato)
    End Sub

    Private Sub chkSelTutti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelTutti.CheckedChanged
        ChekkaLstView(chkSelTutti.Checked, lstAlloggiati)
    End Sub

    Private Sub lstAlloggiati_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lstAlloggiati.BeforeLabelEdit
        e.CancelEdit = True
    End Sub

    Private Sub _Toolbar1_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button7.Click, ToolStripButton1.Click, ToolStripButton2.Click, ToolStripButton3.Click
        Dim button As System.Windows.Forms.ToolStripItem = DirectCast(sender, System.Windows.Forms.ToolStripItem)

        Select Case button.Tag
            Case "aggiorna"

                aggiornaGriglia()
            Case "ricerca"
                ricercaAlloggiati()
            Case "checkin"
                check(True)
            Case "checkout"
                check(False)
            Case "istat"
                frmIstat.visualizza()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    Private Sub aggiornaGriglia()
        chkSelTutti.Checked = False
        ' The date is formatted once and passed with the filter string, so the list only holds
        ' rows that match both the date and the filters.
        CaricaLstAlloggiati(lstAlloggiati, getFormatoData(dtPeriodo.Value, Nothing), ControllaFiltri, "")
        controllaUsati()

        ' The count shown is the number of rows loaded, not the number checked.
        lblTotale.Text = lstAlloggiati.Items.Count
    End Sub

    ''
    '   -   data: 09/06/2010
    '   -   descrizione:verifica date_in e data_out di alloggiati per vedere
    '       se sono già stati usati per la creazione del file delle schede
    ''
    Private Sub controllaUsati()
        ' One lookup runs per row, so a list of n rows costs n queries. The warning is shown at
        ' most once, however many rows match.
        Dim bTrovato As Boolean = False
        For i = 0 To lstAlloggiati.Items.Count - 1
            ' Each row's Tag holds the id. Together with the selected date it finds the check
            ' record, and its bUsato_in flag is treated as a Boolean.
            If getCampoDaRs("tblAlloggiatiCheck", "id=" & lstAlloggiati.Items(i).Tag & " and data_in='" & getFormatoData(dtPeriodo.Value, Nothing) & "'", "bUsato_in", Nothing, Nothing) Then
                lstAlloggiati.Items(i).BackColor = Color.Red
                bTrovato = True
            Else
                lstAlloggiati.Items(i).BackColor = Color.White
            End If
        Next

        If bTrovato Then MsgBox("I clienti evidenziati sono già stati usati per la creazione del file delle schede", MsgBoxStyle.Information)

    End Sub


    Private Function ControllaFiltri() As String
        Dim SQL As String = ""

        If cmbTipoAlloggiato.Text <> "" Then
            ' Single quotes are doubled, so a type of A'B becomes 'A''B' in the clause.
            SQL = " tipo_alloggiato='" & Replace(cmbTipoAlloggiato.Text, "'", "''") & "' and "
        End If

        If ObjCercaCliente1.isClienteSelezionato Then SQL += " idcliente=" & ObjCercaCliente1.lblNome.Tag & " and "

        If txtCittadinanza.Text <> "" Then
            SQL += " cittadinanza='" & Replace(txtCittadinanza.Text, "'", "''") & "' and "
        End If

        ' No filter gives an empty string. Otherwise every clause ends in " and ", so the tail is
        ' passed to getStringaSenzaFinale with 4 before it is returned.
        If SQL = "" Then
            Return SQL
        Else
            Return getStringaSenzaFinale(SQL, 4)
        End If

    End Function

    Private Sub ricercaAlloggiati()
        Dim SQL As String = "Select id,nome + ' ' + cognome from tblAlloggiatiSchedeAlloggiati"

        Dim frmRic As New frmRicerca
        Dim idRec As String = frmRic.visualizza("Schede clienti", SQL, "id,nome + ' ' + cognome", 0)

        If idRec <> "" Then
            ' This refills the shared rs with the chosen record. Its idcliente and bcapo fields
            ' then choose between opening the card as a lodger or as a guest.
            apriConnessione("Select * from tblAlloggiatiSchedeAlloggiati where id=" & idRec, False)

            frmSchedaAlloggiato.visualizza(rs.Fields("idcliente").Value, IIf(rs.Fields("bcapo").Value, tipoOspite.ALLOGGIATO, tipoOspite.OSPITE), idRec)
        End If

    End Sub

    Private Sub check(bIn As Boolean)
        Dim objCheck As New frmCheck
        objCheck.visualizza(bIn, "")
    End Sub


    Private Sub creaSchede()
        frmStampaScheda.visualizza(False)
    End Sub

    Private Sub stampaSchede()
        frmStampaScheda.visualizza(True)
    End Sub


    Private Sub creaFile()
        ' A non-zero checked count counts as True. The file name joins the formatted date with the
        ' unpadded hour and minute, so 9:05 gives "95".
        If lstAlloggiati.CheckedItems.Count Then
            Dim saveFileDialog1 As New SaveFileDialog()

            With saveFileDialog1
                .Filter = "File di testo (*.txt)|*.txt"
                .FileName = FormattaPersonale(Date.Today.ToShortDateString(), 1) & Hour(Now) & Minute(Now) & ".txt"
                If .ShowDialog <> DialogResult.Cancel Then
                    frmCreaFile.visualizza(lstAlloggiati, .FileName, getFormatoData(dtPeriodo.Value, Nothing))
                End If
            End With
        Else
            MsgBox("Selezionare almeno un cliente dalla lista", MsgBoxStyle.Exclamation)
        End If

    End Sub


    Private Sub txtCliente_Click(sender As Object, e As EventArgs)
        ricercaCliente()
    End Sub


    Private Sub ricercaCliente()
        ObjCercaCliente1.RicercaCliente()
    End Sub

   
    Private Sub txtCittadinanza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittadinanza.Click
        ricercaCittadinanza()
    End Sub

    Private Sub ricercaCittadinanza()
        Dim idElemento As String

        Dim frmRic As New frmRicerca
        ' An empty result clears the citizenship filter. The grid is not reloaded here, so the
        ' filter only applies on the next refresh.
        idElemento = frmRic.visualizza(tipoRicerca.CITTADINANZA, tipoLuogo.ESTERO)

        If idElemento <> "" Then
            txtCittadinanza.Text = Trim(idElemento)
        Else
            txtCittadinanza.Text = ""
        End If

    End Sub

    Private Sub cmdAnnullaIN_Click(sender As Object, e As EventArgs) Handles cmdAnnullaIN.Click, cmdAnnullaOUT.Click
        ' The same handler serves both buttons. Passing True for the IN button and False for the
        ' OUT button selects the mode.
        AnnullaCheck(sender.equals(cmdAnnullaIN))
    End Sub

    Private Sub AnnullaCheck(bIn As Boolean)

        If MsgBox("Sei sicuro di voler annullare il Check " & IIf(bIn, "IN", "OUT") & " per gli ospiti selezionati?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATTENZIONE!") = vbNo Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim nAnnullati As Integer = 0
        Dim nNonAnnullati As Integer = 0

        ' The checked rows are walked from last to first. In IN mode, a row with a check-out date
        ' in column 3 is only marked red and counted. Any other row has its check-in deleted at
        ' once.
        For i = lstAlloggiati.CheckedItems.Count - 1 To 0 Step -1
            Dim lst As ListViewItem = lstAlloggiati.CheckedItems(i)

            If bIn Then
                If lst.SubItems(3).Text <> "" Then
                    nAnnullati += 1
                    lst.BackColor = Color.Red
                Else
                    AzzeraCampiCheck(True, lst)
                    nNonAnnullati += 1
                End If
            Else

                ' In OUT mode, a row with no check-out date has nothing to clear and is skipped.
                If lst.SubItems(3).Text = "" Then Continue For
                AzzeraCampiCheck(False, lst)
                nNonAnnullati += 1

            End If

        Next

        If nAnnullati > 0 Then

            ' Only IN mode can reach this branch. After a Yes, every checked row that is still red
            ' has its check-in deleted, and that includes rows coloured red earlier by
            ' controllaUsati. After a No, only the rows already deleted stay changed.
            If MsgBox("I Check IN evidenziati risultano già chiusi." & vbCrLf & "Annullandoli verranno perse le informazioni sul Check OUT." & vbCrLf & vbCrLf & "Confermare l'annullamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATTENZIONE!") = vbYes Then
                For i = 0 To lstAlloggiati.CheckedItems.Count - 1
                    Dim lst As ListViewItem = lstAlloggiati.CheckedItems(i)

                    If lst.BackColor = Color.Red Then
                        AzzeraCampiCheck(True, lst)
                    End If
                Next

                MsgBox("Annullamento Check " & IIf(bIn, "IN", "OUT") & " eseguito!", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' The success message appears only if at least one row was changed straight away.
        If nNonAnnullati > 0 Then MsgBox("Annullamento Check " & IIf(bIn, "IN", "OUT") & " eseguito!", MsgBoxStyle.Information)

    End Sub

    Private Sub AzzeraCampiCheck(bIn As Boolean, lst As ListViewItem)
        Dim sSQL As String

        If bIn Then
            ' Deleting by id and the check-in date in column 2 removes the whole check record,
            ' which also drops any check-out stored with it.
            sSQL = "DELETE FROM tblAlloggiatiCheck WHERE id=" & lst.Tag & " AND data_in='" & lst.SubItems(2).Text & "'"

            eseguiQuery(sSQL)
        Else
            sSQL = "Select * from tblAlloggiatiCheck where id=" & lst.Tag & " and data_in='" & lst.SubItems(2).Text & "' " & " and data_out='" & lst.SubItems(3).Text & "'"

            ' If bRsEOF reports no matching record, there is nothing to clear. Otherwise it leaves
            ' the rows in the shared rs, and the loop below blanks the check-out fields and resets
            ' bUsato_out on each one.
            If bRsEOF(sSQL, False) Then Exit Sub

            While Not rs.EOF
                rs.Fields("data_out").Value = ""
                rs.Fields("ora_out").Value = ""
                rs.Fields("bUsato_out").Value = False
                rs.Update()
                rs.MoveNext()
            End While
        End If

    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripCreaFile.Click, ToolStripStampaSchede.Click, CreaEliminaSchedePSToolStripMenuItem.Click
        Dim button As System.Windows.Forms.ToolStripItem = DirectCast(sender, System.Windows.Forms.ToolStripItem)

        Select Case button.Tag
            Case "creaschede"
                creaSchede()
            Case "stampaschede"
                stampaSchede()
            Case "creafile"
                creaFile()
        End Select

    End Sub

    Private Sub dtPeriodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtPeriodo.ValueChanged
        aggiornaGriglia()
    End Sub

End Class
