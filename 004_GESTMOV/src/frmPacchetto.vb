' Shows a tblListino package entry: visualizza draws the quantity grid, loads the row for the
' given list, reference and selected tab into it, then brings the form to the front.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports fgen.mdlGrafica

Public Class frmPacchetto
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPacchetto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'titolo
        Me.Text = Label1.Text
        'ripristina immagine sfondo
        impostaSfondo(Me, strTabSelezionato)


    End Sub
    Sub visualizza(ByVal idlistino As String, ByVal idrif As String)

        'disegna la griglia
        DisegnaGrigliaQuantitaPacchetto(gridPacchetto)

        CaricaGrigliaPacchetto(idlistino, idrif)
        Me.Show()
        Me.BringToFront()

    End Sub

    Sub CaricaGrigliaPacchetto(ByVal idlistino As String, ByVal idrif As String)
        Dim scmd As String, ss1 As String, strQ As String
        ' Both ids are joined into the query text, so if either is not numeric nothing is loaded.
        If Not IsNumeric(idlistino) OrElse Not IsNumeric(idrif) Then Exit Sub
        scmd = "Select * from tblListino where " & _
            " idlistino=" & idlistino & _
            " and idrif=" & idrif & _
            " and nTab=" & nTabSelezionato

        If bRsEOF(scmd, True) = False Then
            txtDescrizione.Text = rs2.Fields("descrizione").Value
            ss1 = rs2.Fields("idarticolo").Value
            strQ = rs2.Fields("quantita").Value

            ' The row's fields are copied into locals first, so the grid load runs after
            ' chiudiConnessione.
            chiudiConnessione(True)
            ' Dashes are removed from the stored quantities before they are passed to the grid.
            CaricaGrigliaQuantitaPacchetto(gridPacchetto, getStringaPacchettoArticoli(ss1), Replace(strQ, "-", ""), True)
        End If

    End Sub

    Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()

    End Sub
End Class
