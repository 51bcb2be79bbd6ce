''' <summary>
''' Check IN or check OUT of the checked guests in tblAlloggiatiCheck, on the day chosen in the
''' combo (today or yesterday) at the chosen time. Check IN lists the guest cards of one customer,
''' found with CercaCliente or just created on the guest card; check OUT lists the stays still open.
''' </summary>
Public Class frmCheck
    Private bCheckIn As Boolean
    Private idCliente As String = ""

    Private Sub frmCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

    ''' <summary>
    ''' strIdCliente preselects a customer (idcliente); an empty string starts with no customer.
    ''' </summary>
    Public Sub visualizza(ByVal bIn As Boolean, ByVal strIdCliente As String)
        bCheckIn = bIn
        idCliente = strIdCliente

        Me.Text = "Check " & IIf(bIn, "IN", "OUT")
        cmdConferma.Text = "Conferma Check " & IIf(bIn, "IN", "OUT")
        cmdNuovoCliente.Visible = bIn
        cmdNuovoOspite.Visible = bIn

        CaricaComboDataArrivo(cmbDataArrivo)
        dtOra.Value = Now
        aggiornaLista()

        Me.Show()
    End Sub

    Private Sub aggiornaLista()
        chkSelTutti.Checked = False

        If bCheckIn Then
            ' The check columns stay empty: one row for each card of the customer.
            lstAlloggiati.Items.Clear()
            If idCliente <> "" Then
                CaricaRecordsetInListView("Select idcliente,tipo_alloggiato,'' as data_in,'' as data_out,nome,cognome,sesso,data_nascita,id from tblAlloggiatiSchedeAlloggiati where idcliente=" & CLng(idCliente) & " order by id", lstAlloggiati, True, "id")
            End If
        Else
            CaricaLstAlloggiati(lstAlloggiati, "", "data_in<>'' and (data_out='' or data_out is null)" & If(idCliente <> "", " and idcliente=" & CLng(idCliente), ""), "")
        End If

        lblCliente.Text = If(idCliente <> "", getCampoDaRs("tblAlloggiatiSchedeAlloggiati", "bcapo=true and idcliente=" & CLng(idCliente), "nome,cognome", True), "")
        lstAlloggiati.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub

    Private Sub cmdCercaCliente_Click(sender As Object, e As EventArgs) Handles cmdCercaCliente.Click
        Dim strId As String = CercaCliente()

        If strId <> "" Then
            idCliente = strId
            aggiornaLista()
        End If
    End Sub

    Private Sub cmdNuovoCliente_Click(sender As Object, e As EventArgs) Handles cmdNuovoCliente.Click
        ' 0 when the card was not confirmed.
        Dim id As Integer = frmSchedaAlloggiato.visualizza()

        If id <> 0 Then
            idCliente = id
            aggiornaLista()
        End If
    End Sub

    Private Sub cmdNuovoOspite_Click(sender As Object, e As EventArgs) Handles cmdNuovoOspite.Click
        If idCliente = "" Then
            MsgBox("Selezionare prima il cliente di cui è ospite", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        frmSchedaAlloggiato.visualizza(CInt(idCliente), tipoOspite.OSPITE)
        aggiornaLista()
    End Sub

    Private Sub chkSelTutti_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelTutti.CheckedChanged
        ChekkaLstView(chkSelTutti.Checked, lstAlloggiati)
    End Sub

    ''' <summary>
    ''' Check IN adds a stay (data_in, ora_in, empty data_out) for each checked card; check OUT
    ''' closes the open stay that the row shows. Dates are 'dd/MM/yyyy' text, as the lists compare them.
    ''' </summary>
    Private Sub cmdConferma_Click(sender As Object, e As EventArgs) Handles cmdConferma.Click
        If lstAlloggiati.CheckedItems.Count = 0 Then
            MsgBox("Selezionare almeno un cliente dalla lista", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim strData As String = getDataDaStringa(cmbDataArrivo.Text)
        Dim strOra As String = Format(dtOra.Value, "HH:mm")

        If bCheckIn Then
            apriConnessione("Select * from tblAlloggiatiCheck", False)
            For Each lst As ListViewItem In lstAlloggiati.CheckedItems
                rs.AddNew()
                rs.Fields("id").Value = lst.Tag
                rs.Fields("data_in").Value = strData
                rs.Fields("ora_in").Value = strOra
                rs.Fields("data_out").Value = ""
                rs.Fields("ora_out").Value = ""
                rs.Update()
            Next
        Else
            For Each lst As ListViewItem In lstAlloggiati.CheckedItems
                apriConnessione("Select * from tblAlloggiatiCheck where id=" & CLng(lst.Tag) & " and data_in='" & getStringaXSql(lst.SubItems(2).Text) & "' and (data_out='' or data_out is null)", False)
                While Not rs.EOF
                    rs.Fields("data_out").Value = strData
                    rs.Fields("ora_out").Value = strOra
                    rs.Update()
                    rs.MoveNext()
                End While
            Next
        End If
        chiudiConnessione(False)

        MsgBox("Check " & IIf(bCheckIn, "IN", "OUT") & " eseguito!", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub cmdChiudi_Click(sender As Object, e As EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

End Class
