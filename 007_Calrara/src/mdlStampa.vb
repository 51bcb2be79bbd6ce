' Prints a DataGridView as a paginated table with a title, a filter line and a date and page stamp
' on each page. StampaGriglia copies the grid and its options into module fields, names and
' orients the shared PrintDocument, then shows the print dialog and, on OK, a full-screen preview.
' Rendering the preview raises docToPrint's PrintPage event once per page. The handler redraws the
' page heading and column headers each time and keeps its place in the grid in static counters
' between calls. Those counters go back to zero after the last page, so the next job starts from
' the first row.
Imports System.Drawing.Printing

Module mdlStampa
    '' Allows your DataGridView to be accessed globally
    Private WithEvents Tabella As New DataGridView()
    ''' <summary>
    ''' Shared by the print and preview paths; its PrintPage handler below draws every page from the
    ''' module fields set by StampaGriglia.
    ''' </summary>
    Private WithEvents docToPrint As New PrintDocument()
    Private WithEvents docToPrintFattura As New PrintDocument()
    Friend PrintDialog1 As New PrintDialog()
    ''' <summary>
    ''' Title, filter text and border flag are stored here by StampaGriglia because the PrintPage
    ''' handler receives only the event arguments.
    ''' </summary>
    Private strFiltri As String
    Private strTitolo As String
    Private bBordiCelle As Boolean

    ''' <summary>
    ''' Must run before any printing or preview, since it fills the fields the PrintPage handler
    ''' reads. Only the reference to the grid is kept, so the rows and column widths the grid has at
    ''' print time are what get drawn.
    ''' </summary>
    Public Sub StampaGriglia(ByRef grid As DataGridView, titolo As String, Optional filtri As String = "",
        Optional bOrizzontale As Boolean = True, Optional bAnteprima As Boolean = False,
        Optional bDisegnaBordi As Boolean = True)

        Tabella = grid
        strTitolo = titolo
        strFiltri = filtri
        bBordiCelle = bDisegnaBordi

        With docToPrint
            ' The filter text is added in parentheses only when present: title Ordini with filter
            ' aperti gives "Ordini (aperti)", and an empty filter leaves just the title.
            .DocumentName = titolo & IIf(String.IsNullOrEmpty(filtri), "", " (" & filtri & ")")
            .DefaultPageSettings.Landscape = bOrizzontale
        End With

        bAnteprima = True

        ' Binding the dialog to the document makes the printer and settings chosen there apply to
        ' docToPrint; Cancel ends the call without printing or previewing.
        PrintDialog1.Document = docToPrint
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            If Not bAnteprima Then
                docToPrint.Print()
            Else
                AnteprimaStampaGriglia()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Relies on the module fields already set by StampaGriglia; the preview makes docToPrint raise
    ''' PrintPage for each page, and the dialog is sized to the whole primary screen and disposed
    ''' once closed.
    ''' </summary>
    Public Sub AnteprimaStampaGriglia()
        Dim pvDialog As New PrintPreviewDialog
        pvDialog.SetBounds(0, 0, Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        pvDialog.Document = docToPrint
        pvDialog.ShowDialog()
        pvDialog.Dispose()
    End Sub

    Private Sub docToPrint_PrintPage(ByVal sender As Object,
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles docToPrint.PrintPage

        Dim iTopMargin As Integer = 15
        Dim iBordoSx As Integer = 5
        Dim iLeftMargin As Integer = iTopMargin
        Dim iTopMarginHeader As Integer = iTopMargin
        ' The grid's template row height is the line height for everything on the page, title and
        ' filter lines included.
        Dim iRowHeigth As Integer = Tabella.RowTemplate.Height
        ' Static locals survive between PrintPage calls, letting each page continue from where the
        ' last one stopped; they are reset only after the final page.
        Static Dim iCurrentRow As Integer = 0
        Static Dim iCurrentPage As Integer = 0

        Dim fntCella As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim fntCellaGrassetto As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Dim fntTitolo As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Dim sHeading As String = ""
        Dim sContent As String = ""
        Dim s As String = ""
        Dim sPagina As String
        Dim tSize As SizeF
        Dim iLeftOffset As Integer
        Dim fntFontColonna As Font = Nothing

        Dim rowsTot As Integer = Tabella.Rows.Count + 1
        ' Integer assignment rounds the quotient: a 1000-unit margin height with 22-unit rows
        ' gives 45.45, so 45 lines, of which 44 hold data because one is left for the column
        ' headers.
        Dim iRowForPage As Integer = e.MarginBounds.Height / iRowHeigth
        Dim iNumPages As Integer
        ' Rounds the page count up: the header takes one line on every page, so 45 grid rows at
        ' 19 per page is 3 pages.
        If Tabella.Rows.Count Mod (iRowForPage - 1) > 0 Then
            iNumPages = Tabella.Rows.Count \ (iRowForPage - 1) + 1
        Else
            iNumPages = Tabella.Rows.Count \ (iRowForPage - 1)
        End If
        ' Current date and time plus page n of total, drawn right-aligned so its right edge sits 5
        ' units inside the right margin.
        sPagina = Date.Now & " - Pag. " & (iCurrentPage + 1) & "/" & iNumPages & ""
        e.Graphics.DrawString(sPagina, fntCellaGrassetto, Brushes.Black,
            e.MarginBounds.Right - (e.Graphics.MeasureString(sPagina, fntCellaGrassetto).Width) - iBordoSx, iTopMarginHeader)
        iTopMarginHeader = iTopMarginHeader + iRowHeigth

        '### Stampa i Titoli e i Filtri
        'titolo
        e.Graphics.DrawString(strTitolo, fntTitolo, Brushes.Black,
            e.MarginBounds.Left + iBordoSx, iTopMarginHeader)
        iTopMarginHeader = iTopMarginHeader + iRowHeigth
        'filtri
        e.Graphics.DrawString(strFiltri, fntTitolo, Brushes.Black,
           e.MarginBounds.Left + iBordoSx, iTopMarginHeader)
        ' An extra gap of iTopMargin separates the filter line from the column headers.
        iTopMarginHeader = iTopMarginHeader + iRowHeigth + iTopMargin

        '### Stampa le intestazioni
        For Each cell As DataGridViewColumn In Tabella.Columns
            If (cell.Visible) Then
                tSize = e.Graphics.MeasureString(cell.HeaderText.ToString, fntCellaGrassetto)
                sHeading = cell.HeaderText
                ' Header placement follows the column's cell alignment: for a 100-wide column and
                ' 40-wide text, left gives offset 5, right gives 100-40-5=55, and any other
                ' alignment centres it at 30.
                Select Case cell.CellTemplate.Style.Alignment
                    Case DataGridViewContentAlignment.MiddleLeft
                        iLeftOffset = iBordoSx
                    Case DataGridViewContentAlignment.MiddleRight
                        iLeftOffset = cell.Width - tSize.Width - iBordoSx
                    Case Else
                        iLeftOffset = (cell.Width - tSize.Width) / 2
                End Select
                Dim cr = New Rectangle(iLeftMargin, iTopMarginHeader, cell.Width, iRowHeigth)
                If bBordiCelle Then e.Graphics.DrawRectangle(Pens.Black, cr)
                e.Graphics.DrawString(sHeading & s, fntCellaGrassetto, Brushes.Black,
                      iLeftMargin + iLeftOffset, iTopMarginHeader + 5)
                iLeftMargin = iLeftMargin + cell.Width
                s = ""
            End If
        Next

        'è inserita in un for-next per tener conto delle multi-pag.
        iTopMarginHeader = iTopMarginHeader + iRowHeigth

        fntFontColonna = Nothing

        '### Stampa il resto del report
        For I = iCurrentRow To iCurrentRow + iRowForPage - 2
            iLeftMargin = iTopMargin
            If (I = Tabella.Rows.Count) Then
                e.HasMorePages = False
                Exit For
            ElseIf (I > Tabella.RowCount) Then
                Exit For
            End If
            For Each cell As DataGridViewColumn In Tabella.Columns
                If (cell.Visible) Then
                    Dim oValCella = Tabella.Item(cell.Index, I).Value
                    ' DBNull becomes Nothing so the implicit conversion to String yields Nothing;
                    ' such a cell keeps its border and width but draws no text.
                    If IsDBNull(oValCella) Then oValCella = Nothing
                    sContent = oValCella

                    ' Only strings that parse as dates and contain a slash are rewritten in the
                    ' short date format, which drops any time part.
                    If IsDate(sContent) AndAlso sContent.Contains("/") Then
                        sContent = FormatDateTime(CDate(sContent), DateFormat.ShortDate)
                    End If
                    Dim cr = New Rectangle(iLeftMargin, iTopMarginHeader, cell.Width, iRowHeigth)
                    If bBordiCelle Then e.Graphics.DrawRectangle(Pens.Black, cr)

                    If Not sContent Is Nothing Then

                        'Imposta il Font della colonna rispettando eventuali attribiti settati sulle singole celle
                        fntFontColonna = Tabella.Item(cell.Index, I).Style.Font
                        If fntFontColonna IsNot Nothing Then
                            fntFontColonna = Tabella.Item(cell.Index, I).Style.Font
                        Else
                            fntFontColonna = fntCella
                        End If

                        tSize = e.Graphics.MeasureString(sContent.ToString, fntFontColonna)

                        Select Case cell.CellTemplate.Style.Alignment
                            Case DataGridViewContentAlignment.MiddleLeft
                                iLeftOffset = iBordoSx
                            Case DataGridViewContentAlignment.MiddleRight
                                iLeftOffset = cell.Width - tSize.Width - iBordoSx
                            Case Else
                                iLeftOffset = (cell.Width - tSize.Width) / 2
                        End Select

                        'Verifica se il testo da stampare è più grande della colonna
                        If tSize.Width < cell.Width Then
                            'Stampa la colonna
                            e.Graphics.DrawString(sContent, fntFontColonna, Brushes.Black, iLeftMargin + iLeftOffset, iTopMarginHeader + 5)
                        Else
                            ' Cuts one character at a time from the end and adds an ellipsis until
                            ' the text fits. A 12-character value first tries all 12 characters
                            ' plus "...", then 11, and so on.
                            Dim LngTemp As Integer = Len(sContent)
                            For sTroncTx As Integer = LngTemp To 1 Step -1
                                sContent = sContent.Substring(0, sTroncTx) + "..."
                                If e.Graphics.MeasureString(sContent.ToString, fntFontColonna).Width < cell.Width Then Exit For
                            Next
                            e.Graphics.DrawString(sContent, fntFontColonna, Brushes.Black, iLeftMargin + iLeftOffset, iTopMarginHeader + 5)
                        End If

                    End If
                    iLeftMargin = iLeftMargin + cell.Width


                End If
            Next
            ' Advances the saved position so the next page resumes at the following row.
            iCurrentRow += 1
            iTopMarginHeader = iTopMarginHeader + iRowHeigth
        Next
        iCurrentPage += 1
        ' The page count, not the row loop, decides whether another page follows. On the last page
        ' both counters go back to zero, so a later print or preview starts from row 0.
        If iCurrentPage < iNumPages Then
            e.HasMorePages = True
            iTopMarginHeader = iTopMargin
        Else
            e.HasMorePages = False
            iCurrentRow = 0
            iCurrentPage = 0
        End If
        ' Only the fonts created here are disposed; fonts taken from cell styles belong to the
        ' grid.
        fntCella.Dispose()
        fntCellaGrassetto.Dispose()
        fntTitolo.Dispose()
    End Sub


End Module
