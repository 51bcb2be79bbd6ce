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

        ' Check IN: one row for each card of the customer, the check columns empty. Check OUT: the open
        ' stays, of the customer when there is one.
        lstAlloggiati.Items.Clear()
        For Each r As DataRow In EseguiQueryParametri(If(bCheckIn, "Select idcliente,tipo_alloggiato,'' as data_in,'' as data_out,nome,cognome,sesso,data_nascita,id from tblAlloggiatiSchedeAlloggiati where idcliente=@p0 order by id",
                "Select idcliente,tipo_alloggiato,data_in,data_out,nome,cognome,sesso,data_nascita,tblAlloggiatiSchedeAlloggiati.id from tblAlloggiatiSchedeAlloggiati INNER JOIN tblAlloggiatiCheck on tblAlloggiatiSchedeAlloggiati.id = tblAlloggiatiCheck.id where data_in<>'' and (data_out='' or data_out is null) and (@p0=0 or idcliente=@p0) order by idcliente,tblAlloggiatiSchedeAlloggiati.id,data_in"), Val(idCliente)).Rows
            lstAlloggiati.Items.Add(New ListViewItem(Array.ConvertAll(r.ItemArray, Function(v) v.ToString))).Tag = r("id").ToString
        Next

        lblCliente.Text = ""
        For Each r As DataRow In EseguiQueryParametri("Select TOP 1 nome & ' ' & cognome from tblAlloggiatiSchedeAlloggiati where bcapo=true and idcliente=@p0", Val(idCliente)).Rows
            lblCliente.Text = r(0).ToString
        Next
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
                EseguiQueryParametri("UPDATE tblAlloggiatiCheck SET data_out=@p0, ora_out=@p1 WHERE id=@p2 AND data_in=@p3 AND (data_out='' OR data_out IS NULL)", strData, strOra, CLng(lst.Tag), lst.SubItems(2).Text)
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
