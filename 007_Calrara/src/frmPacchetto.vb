' Displays, without blocking the caller, the description and article grid of one tblListino row
' matched by list id, reference id and the selected tab. visualizza calls
' DisegnaGrigliaQuantitaPacchetto to set up the grid before CaricaGrigliaPacchetto fills it with
' the row's articles and quantities.
Imports fgen.mdlGrafica

Public Class frmPacchetto

#Region "Form"
    Private Sub frmPacchetto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Label1.Text

        impostaSfondo(Me, "")
    End Sub
#End Region

#Region "Metodi pubblici"
    Public Sub visualizza(idlistino As String, idrif As String)
        If String.IsNullOrEmpty(idlistino) Then Exit Sub
        If String.IsNullOrEmpty(idrif) Then Exit Sub
        DisegnaGrigliaQuantitaPacchetto(gridPacchetto)
        CaricaGrigliaPacchetto(idlistino, idrif)
        Me.Show()
        Me.BringToFront()
    End Sub
#End Region

#Region "Metodi privati"
    Public Sub CaricaGrigliaPacchetto(idlistino As String, idrif As String)
        Dim strSQL As String
        Dim strCodArt As String
        Dim strQta As String
        Dim lngListino As Long
        Dim lngRif As Long

        ' Both ids must parse as Long before they go into the query text; a value such as "12a"
        ' exits with the form unchanged.
        If Not Long.TryParse(idlistino, lngListino) OrElse Not Long.TryParse(idrif, lngRif) Then Exit Sub

        strSQL = "Select * from tblListino where  idlistino=" & idlistino & " and idrif=" & idrif & " and nTab=" & nTabSelezionato
        If Not bRsEOF(strSQL, True) Then
            txtDescrizione.Text = rs2.Fields("descrizione").Value
            strCodArt = rs2.Fields("idarticolo").Value
            strQta = rs2.Fields("quantita").Value
            chiudiConnessione(True)
            ' The field values were read into locals before the connection closed; hyphens are
            ' stripped from the quantity, so "-3" is passed as "3".
            CaricaGrigliaQuantitaPacchetto(gridPacchetto, getStringaPacchettoArticoli(strCodArt), Replace(strQta, "-", ""), True)
        End If
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
#End Region

End Class
