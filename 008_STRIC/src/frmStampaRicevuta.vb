Imports System.Drawing.Printing

''' <summary>
''' Print preview of a receipt: the firm's header from tblIntestazione, the title, the receipt
''' number from tblProgressiviStampe, the rows and their total. A booking (type 10) prints the rows
''' in ricToPrint; any other receipt, or one asked for without rows, prints the total that
''' tblTotali holds for the movement as its one row.
''' </summary>
Public Class frmStampaRicevuta
    Inherits PrintPreviewDialog

    ''' <summary>
    ''' Declared WithEvents so that its PrintPage event reaches docRicevuta_PrintPage when the
    ''' preview renders the document.
    ''' </summary>
    Private WithEvents docRicevuta As New PrintDocument
    Private strTitolo As String
    Private strReparto As String
    Private strNumero As String
    ' nome, indirizzo, citta, tel, fax, piva, pathlogo: the fields of tblIntestazione in order.
    Private intestazione(6) As String
    ''' <summary>
    ''' The rows drawn on the page; the printed total is computed from these same rows.
    ''' </summary>
    Private righe As List(Of RigaRicevuta)

    ''' <summary>
    ''' A new receipt number is stored once the preview is closed.
    ''' </summary>
    Public Sub visualizzaReport(strTitolo As String, id As Long, tipoStampa As Short, nTabSelezionato As Short, strTabSelezionato As String)
        Me.strTitolo = strTitolo
        strReparto = strTabSelezionato
        ' The first seven fields of the first tblIntestazione row, in column order, fill
        ' intestazione.
        If Not bRsEOF("Select * from tblIntestazione") Then
            For i As Integer = 0 To 6
                intestazione(i) = Nullo(rs.Fields(i))
            Next
            chiudiConnessione()
        End If
        If tipoStampa = 10 AndAlso ricToPrint IsNot Nothing Then
            righe = ricToPrint
        Else
            righe = getRigheDaTotali(id, tipoStampa, nTabSelezionato)
        End If
        ' The flag is read right after the number is fetched. The number is stored once ShowDialog
        ' returns, however the preview was closed.
        strNumero = getUltimoIDRicevuta(CStr(id))
        Dim bNuova As Boolean = bNuovaRicevuta

        docRicevuta.DocumentName = strTitolo
        Document = docRicevuta
        ' The preview covers the whole primary screen.
        SetBounds(0, 0, Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        ShowDialog()
        If bNuova Then AggiornaUltimoIDRicevuta(strNumero, CStr(id))
    End Sub

    Private Function getRigheDaTotali(id As Long, tipoStampa As Short, nTab As Short) As List(Of RigaRicevuta)
        Dim lista As New List(Of RigaRicevuta)
        Dim cnTot As New ADODB.OleDb.OleDbConnection(strConn)
        cnTot.Open()
        Try
            ' OleDb binds parameters by position, so the three AddWithValue calls must stay in the
            ' order of the placeholders.
            Dim cmd As New ADODB.OleDb.OleDbCommand("SELECT strTipo, totale FROM tblTotali WHERE idpren=@id AND ntipo=@tipo AND nTab=@tab", cnTot)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Parameters.AddWithValue("@tipo", tipoStampa)
            cmd.Parameters.AddWithValue("@tab", nTab)
            Dim dr As ADODB.OleDb.OleDbDataReader = cmd.ExecuteReader()
            Do While dr.Read()
                Dim riga As RigaRicevuta
                riga.descrArticolo = dr("strTipo").ToString
                ' Each total becomes one row of quantity 1 with no seat, so the Posto column stays
                ' blank for it.
                riga.nquantita = 1
                riga.prezzo = CDbl(VuotoNumero(dr("totale").ToString))
                lista.Add(riga)
            Loop
            dr.Close()
        Finally
            cnTot.Close()
        End Try
        Return lista
    End Function

    Private Sub docRicevuta_PrintPage(sender As Object, e As PrintPageEventArgs) Handles docRicevuta.PrintPage
        Dim fnt As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim fntBold As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        Dim fntTitolo As New Font("Microsoft Sans Serif", 14, FontStyle.Bold)
        Dim rect As Rectangle = e.MarginBounds
        ' The line height is the font height plus 6 units.
        Dim hRiga As Single = fnt.GetHeight(e.Graphics) + 6
        Dim y As Single = rect.Top
        Dim aDestra As New StringFormat With {.Alignment = StringAlignment.Far}

        'INTESTAZIONE: logo a destra, dati dell'azienda a sinistra
        If Not String.IsNullOrEmpty(intestazione(6)) AndAlso FileExists(intestazione(6)) Then
            Using img As Image = Image.FromFile(intestazione(6))
                ' The logo is drawn 120 units wide at the top right, with its height kept in
                ' proportion: a 400×200 image prints as 120×60.
                e.Graphics.DrawImage(img, rect.Right - 120, rect.Top, 120, CSng(120 * img.Height / img.Width))
            End Using
        End If
        e.Graphics.DrawString(intestazione(0), fntTitolo, Brushes.Black, rect.Left, y)
        y += fntTitolo.GetHeight(e.Graphics) + 4
        ' Each part appears only when its field is filled, so a phone number alone gives "Tel. "
        ' and the number. Empty lines are skipped below, so missing fields leave no gap.
        Dim telFax As String = IIf(String.IsNullOrEmpty(intestazione(3)), "", "Tel. " & intestazione(3) & "  ") & IIf(String.IsNullOrEmpty(intestazione(4)), "", "Fax " & intestazione(4))
        For Each s As String In {intestazione(1), intestazione(2), telFax, IIf(String.IsNullOrEmpty(intestazione(5)), "", "P.IVA: " & intestazione(5))}
            If Not String.IsNullOrEmpty(s) Then
                e.Graphics.DrawString(s, fnt, Brushes.Black, rect.Left, y)
                y += hRiga
            End If
        Next

        'TITOLO, NUMERO E REPARTO
        y += hRiga
        e.Graphics.DrawString(strTitolo, fntTitolo, Brushes.Black, rect.Left, y)
        y += fntTitolo.GetHeight(e.Graphics) + 4
        e.Graphics.DrawString("Ricevuta N. " & strNumero, fntBold, Brushes.Black, rect.Left, y)
        ' The department shares the receipt number's line, right-aligned over the full width.
        If Not String.IsNullOrEmpty(strReparto) Then e.Graphics.DrawString(strReparto, fntBold, Brushes.Black, New RectangleF(rect.Left, y, rect.Width, hRiga), aDestra)
        y += hRiga * 2

        'RIGHE
        Dim xDescr As Single = rect.Left + 60
        ' Quantity starts at the left margin, description 60 units in, seat 220 units before the
        ' right margin, and the amount is right-aligned.
        Dim xPosto As Single = rect.Right - 220
        e.Graphics.DrawString("Q.tà", fntBold, Brushes.Black, rect.Left, y)
        e.Graphics.DrawString("Descrizione", fntBold, Brushes.Black, xDescr, y)
        e.Graphics.DrawString("Posto", fntBold, Brushes.Black, xPosto, y)
        e.Graphics.DrawString("Importo", fntBold, Brushes.Black, New RectangleF(rect.Left, y, rect.Width, hRiga), aDestra)
        y += hRiga
        e.Graphics.DrawLine(Pens.Black, rect.Left, y, rect.Right, y)
        y += 4
        ' Every row is drawn on this one page; HasMorePages is set to False, so no second page
        ' follows.
        For Each riga As RigaRicevuta In righe
            e.Graphics.DrawString(CStr(riga.nquantita), fnt, Brushes.Black, rect.Left, y)
            e.Graphics.DrawString(riga.descrArticolo, fnt, Brushes.Black, xDescr, y)
            If riga.posto > 0 Then e.Graphics.DrawString(CStr(riga.posto), fnt, Brushes.Black, xPosto, y)
            e.Graphics.DrawString(FormattaInEuro(riga.prezzo) & " €", fnt, Brushes.Black, New RectangleF(rect.Left, y, rect.Width, hRiga), aDestra)
            y += hRiga
        Next

        'TOTALE
        e.Graphics.DrawLine(Pens.Black, rect.Left, y, rect.Right, y)
        y += 4
        ' The total is computed from the printed rows by getTotaleRicevuta.
        e.Graphics.DrawString("TOTALE " & FormattaInEuro(getTotaleRicevuta(righe)) & " €", fntTitolo, Brushes.Black, New RectangleF(rect.Left, y, rect.Width, fntTitolo.GetHeight(e.Graphics) + 4), aDestra)
        e.HasMorePages = False
    End Sub
End Class
