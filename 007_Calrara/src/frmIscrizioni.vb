''' <summary>
''' Enrols a customer in one or more activities for a period. tblIscrizioni.idattivita keeps the
''' chosen activities as "-id;" items (for example "-3;-5;"); the enrolment fee, when there is one,
''' is the item "-0;", which matches no activity and is shown as "QUOTA ISCRIZIONE". The total goes
''' to tblTotali with ntipo 13, as every movement does.
''' </summary>
Friend Class frmIscrizioni

    ''' <summary>0 while the enrolment on screen is not saved yet.</summary>
    Private idIscrizione As Integer = 0

    Private Sub frmIscrizioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
        ' btnCerca belongs to the user control, so its handler is attached at run time.
        AddHandler ObjCercaCliente1.btnCerca.Click, Sub() ObjCercaCliente1.RicercaCliente()
        CaricaComboAzzeramentoIngressi(cmbAzzeramento)
        caricaAttivita()
        nuovo()
    End Sub

    Private Sub caricaAttivita()
        VisualizzaElenco(lstAttivita, "Select id,descrizione,prezzo from tblAttivita where nTab=" & nTabSelezionato & " order by descrizione", "descrizione", "prezzo", "", "id")
        For Each it As ListViewItem In lstAttivita.Items
            it.SubItems(1).Text = FormattaInEuro(it.SubItems(1).Text)
        Next
    End Sub

    ''' <summary>Opens the enrolment id of the current nTab for changes.</summary>
    Public Sub visualizza(id As Integer)
        Me.Show()
        nuovo()
        Dim ds As New DataSet
        If Not bNotDatasetEof(ds, "Select * from tblIscrizioni where id=" & id & " and nTab=" & nTabSelezionato, strConn) Then Exit Sub
        With ds.Tables(0).Rows(0)
            idIscrizione = id
            ObjCercaCliente1.lblNome.Tag = .Item("cod_cli").ToString
            ObjCercaCliente1.lblNome.Text = getNominativoCliente(.Item("cod_cli"))
            dtDal.Value = CDate(.Item("dal"))
            dtAl.Value = CDate(.Item("al"))
            If Val(VuotoNumero(.Item("quota").ToString)) > 0 Then txtQuota.Text = FormattaInEuro(.Item("quota").ToString)
            txtIngressi.Text = VuotoNumero(.Item("nIngressi").ToString)
            cmbAzzeramento.SelectedIndex = CInt(VuotoNumero(.Item("nAzzeramento").ToString))
            For Each it As ListViewItem In lstAttivita.Items
                it.Checked = .Item("idattivita").ToString.Contains("-" & it.Tag & ";")
            Next
        End With
        aggiornaTotale()
    End Sub

    Private Sub Toolbar1_ButtonClick(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click
        Select Case DirectCast(sender, ToolStripItem).Tag
            Case "nuovo"
                nuovo()
            Case "salva"
                salva()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    Private Sub nuovo()
        idIscrizione = 0
        ObjCercaCliente1.lblNome.Text = ""
        ObjCercaCliente1.lblNome.Tag = "0"
        dtDal.Value = Today
        dtAl.Value = Today
        For Each it As ListViewItem In lstAttivita.Items
            it.Checked = False
        Next
        txtQuota.Text = ""
        txtIngressi.Text = "0"
        cmbAzzeramento.SelectedIndex = 0
        aggiornaTotale()
    End Sub

    Private Function getQuota() As Double
        Dim quota As Double = 0
        Double.TryParse(txtQuota.Text, quota)
        Return quota
    End Function

    ''' <summary>The fee plus the price of each checked activity.</summary>
    Private Sub aggiornaTotale()
        Dim tot As Double = getQuota()
        For Each it As ListViewItem In lstAttivita.CheckedItems
            tot += CDbl(it.SubItems(1).Text)
        Next
        lblTotale.Text = FormattaInEuro(tot)
    End Sub

    Private Sub lstAttivita_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstAttivita.ItemChecked
        aggiornaTotale()
    End Sub

    Private Sub txtQuota_TextChanged(sender As Object, e As EventArgs) Handles txtQuota.TextChanged
        aggiornaTotale()
    End Sub

    Private Sub salva()
        If Not ObjCercaCliente1.isClienteSelezionato Then
            MessageBox.Show("Selezionare un cliente!", "NESSUN CLIENTE SELEZIONATO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If lstAttivita.CheckedItems.Count = 0 Then
            MessageBox.Show("Selezionare almeno un'attività.", "NESSUNA ATTIVITA' SELEZIONATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not verificaDate(dtDal.Value.ToShortDateString, dtAl.Value.ToShortDateString, True) Then Exit Sub

        aggiornaTotale()
        Dim strAttivita As String = IIf(getQuota() > 0, "-0;", "")
        For Each it As ListViewItem In lstAttivita.CheckedItems
            strAttivita &= "-" & it.Tag & ";"
        Next
        Dim nIngressi As Integer = CInt(Val(txtIngressi.Text))
        Dim idCliente As Integer = CInt(ObjCercaCliente1.lblNome.Tag)

        Dim bNuova As Boolean = (idIscrizione = 0)
        If bNuova Then
            apriConnessione("Select * from tblIscrizioni")
            rs.AddNew()
            rs.Fields("dataiscrizione").Value = Today
            rs.Fields("saldato").Value = False
            rs.Fields("terminata").Value = False
        ElseIf bRsEOF("Select * from tblIscrizioni where id=" & idIscrizione & " and nTab=" & nTabSelezionato) Then
            MsgBox("Iscrizione non esistente! ", MsgBoxStyle.Critical, "Salvataggio annullato")
            nuovo()
            Exit Sub
        End If
        ' The entries left restart from the new number only when the number changes.
        If bNuova OrElse Nullo(rs.Fields("nIngressi")) <> CStr(nIngressi) Then rs.Fields("nIngressiRimanenti").Value = nIngressi
        rs.Fields("cod_cli").Value = idCliente
        rs.Fields("dal").Value = dtDal.Value.Date
        rs.Fields("al").Value = dtAl.Value.Date
        rs.Fields("totale").Value = CDbl(lblTotale.Text)
        rs.Fields("idattivita").Value = strAttivita
        rs.Fields("quota").Value = getQuota()
        rs.Fields("nIngressi").Value = nIngressi
        rs.Fields("nAzzeramento").Value = cmbAzzeramento.SelectedIndex
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Update()
        If bNuova Then
            rs.MoveLast()
            idIscrizione = rs.Fields("id").Value
        End If
        chiudiConnessione()

        AggiungiATotali(idIscrizione, lblTotale.Text, tipoMovimenti.ISCRIZIONE_ATTIVITA, idCliente, vtStrMovimenti(0, tipoMovimenti.ISCRIZIONE_ATTIVITA))

        MessageBox.Show("Iscrizione salvata correttamente!", "ESITO OPERAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The list, once open (frmMain keeps it as a tab), shows the new enrolment at once.
        If frmElencoIscrizioni.IsHandleCreated Then frmElencoIscrizioni.carica()
    End Sub

End Class
