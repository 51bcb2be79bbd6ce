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
        For Each r As DataRow In EseguiQueryParametri("Select id,descrizione,prezzo from tblAttivita where nTab=@p0 order by descrizione", nTabSelezionato).Rows
            With lstAttivita.Items.Add(r("descrizione").ToString)
                .Tag = r("id").ToString
                .SubItems.Add(FormattaInEuro(r("prezzo").ToString))
            End With
        Next
    End Sub

    ''' <summary>Opens the enrolment id of the current nTab for changes.</summary>
    Public Sub visualizza(id As Integer)
        Me.Show()
        nuovo()
        Dim righe As DataRowCollection = EseguiQueryParametri("Select * from tblIscrizioni where id=@p0 and nTab=@p1", id, nTabSelezionato).Rows
        If righe.Count = 0 Then Exit Sub
        With righe(0)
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

        If idIscrizione <> 0 AndAlso EseguiQueryParametri("Select id from tblIscrizioni where id=@p0 and nTab=@p1", idIscrizione, nTabSelezionato).Rows.Count = 0 Then
            MsgBox("Iscrizione non esistente! ", MsgBoxStyle.Critical, "Salvataggio annullato")
            nuovo()
            Exit Sub
        End If
        If idIscrizione = 0 Then
            EseguiQueryParametri("INSERT INTO tblIscrizioni (dataiscrizione,saldato,terminata) VALUES (@p0,@p1,@p1)", Today, False)
            idIscrizione = UltimoIDInserito()
        End If
        ' The entries left restart from the new number only when the number changes (a new enrolment has none yet).
        EseguiQueryParametri("UPDATE tblIscrizioni SET nIngressiRimanenti=IIf(nIngressi=@p0,nIngressiRimanenti,@p0), nIngressi=@p0, cod_cli=@p1, dal=@p2, al=@p3, totale=@p4, idattivita=@p5, quota=@p6, nAzzeramento=@p7, nTab=@p8 WHERE id=@p9",
                             nIngressi, idCliente, dtDal.Value.Date, dtAl.Value.Date, CDbl(lblTotale.Text), strAttivita, getQuota(), cmbAzzeramento.SelectedIndex, nTabSelezionato, idIscrizione)

        AggiungiATotali(idIscrizione, lblTotale.Text, tipoMovimenti.ISCRIZIONE_ATTIVITA, idCliente, vtStrMovimenti(0, tipoMovimenti.ISCRIZIONE_ATTIVITA))

        MessageBox.Show("Iscrizione salvata correttamente!", "ESITO OPERAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The list, once open (frmMain keeps it as a tab), shows the new enrolment at once.
        If frmElencoIscrizioni.IsHandleCreated Then frmElencoIscrizioni.carica()
    End Sub

End Class
