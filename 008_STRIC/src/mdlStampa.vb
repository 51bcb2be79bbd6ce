Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridView
Imports System.Math
Imports VB = Microsoft.VisualBasic
Module mdlStampa
    Private WithEvents Tabella As New DataGridView
    Private WithEvents docToPrint As New PrintDocument
    Private WithEvents docToPrintFattura As New PrintDocument
    ' Declare the printer dialog.
    Friend PrintDialog1 As New PrintDialog
    Private strFiltri As String
    Private strTitolo As String

    ''' <summary>
    ''' Tabella keeps a reference to the caller's grid, so the pages show the grid as it is when
    ''' each page is drawn, not when this call is made.
    ''' </summary>
    Public Sub StampaGriglia(ByRef grid As DataGridView, ByVal titolo As String, ByVal filtri As String, Optional ByVal bOrizzontale As Boolean = True, Optional ByVal bAnteprima As Boolean = False)
        Tabella = grid
        strTitolo = titolo
        strFiltri = filtri
        With docToPrint
            .DocumentName = titolo & IIf(String.IsNullOrEmpty(filtri), "", " (" & filtri & ")")
            .DefaultPageSettings.Landscape = bOrizzontale
        End With
        bAnteprima = True
        ' Allows the user to choose the page range he or she would
        ' like to print.
        PrintDialog1.Document = docToPrint
        ' Allows the user to choose the page range he or she would
        ' like to print.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            If Not bAnteprima Then
                docToPrint.Print()
            Else
                AnteprimaStampaGriglia()
            End If
        End If
    End Sub
    Public Sub AnteprimaStampaGriglia()
        Dim prevdoc As New PrintPreviewDialog
        ' The preview window covers the whole primary screen.
        prevdoc.SetBounds(0, 0, Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        prevdoc.Document = docToPrint
        prevdoc.ShowDialog()
        prevdoc.Dispose()
    End Sub
    Private Sub docToPrint_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        ' Static, so the next row to print carries over between PrintPage calls. It is reset only
        ' after the last page.
        Static intRow As Integer = 0
        'Tenta la grandezza delle colonne impostate precedentemente.
        Dim intLeftMargin As Integer = 15
        Dim intLeft As Integer = intLeftMargin
        Dim intTop As Integer = intLeftMargin
        Dim intRowHeight As Integer = Tabella.RowTemplate.Height

        'Font standard per le righe.
        Dim fntFont As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        'Font per le intestazioni.
        Dim fntBoldFont As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        ' Static page counter, reset together with intRow when the last page is drawn.
        Static intPage As Integer = 0
        Dim intRowsPerPage As Integer
        Dim intTotalPages As Integer
        Dim intCurrentRow As Integer
        Dim intHeaderColumnWidth As Integer
        Dim sText As String
        Dim sHeaderText As String
        Dim sTempText As String
        Dim sPageNumber As String

        'Font per il titolo.
        Dim fnttitle As Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Dim sIntestoPagina As String

        '-------Aloop: counts the columns--------
        Dim gridCol As DataGridViewColumn
        Dim olink As Integer

        '-------------eloop: counts the characters in a column
        Dim elink As Integer

        ' One more than the grid row count; the page total is based on this value.
        intCurrentRow = Tabella.Rows.Count + 1

        'calcola le righe da stampare in una pagina
        Dim rectHeader As Rectangle = e.MarginBounds
        ' CInt rounds to the nearest whole number, e.g. 1000 / 22 = 45.45 gives 45 rows per page.
        intRowsPerPage = CInt(rectHeader.Height / intRowHeight)

        'calcola il numero totale di pagine
        If (intCurrentRow - 1) Mod (intRowsPerPage - 1) > 0 Then
            intTotalPages = CInt(((intCurrentRow - 1) \ (intRowsPerPage - 1)) + 1)
        Else
            intTotalPages = Math.Max(1, CInt((intCurrentRow - 1) \ (intRowsPerPage - 1)))
        End If

        'assegnamento valori sTempText e sHeader
        sTempText = ""
        ' The current date and time are printed on every page, next to "current/total".
        sPageNumber = System.DateTime.Now & " - Pag. " & intPage + 1 & "/" & intTotalPages & ""

        'STAMPA NUMERO DI PAGINA.
        e.Graphics.DrawString(sPageNumber, fntBoldFont, Brushes.Black, rectHeader.Right - e.Graphics.MeasureString(sPageNumber, fntBoldFont).Width, intTop)
        intTop = intTop + intRowHeight

        'STAMPA TITOLO E FILTRI
        e.Graphics.DrawString(strTitolo, fnttitle, Brushes.Black, rectHeader.Left, intTop)
        intTop = intTop + intRowHeight
        e.Graphics.DrawString(strFiltri, fnttitle, Brushes.Black, rectHeader.Left, intTop)
        ' An extra margin gap separates the filters from the column headers.
        intTop = intTop + (intRowHeight + intLeftMargin)

        'STAMPA LE INTESTAZIONI DI COLONNA
        For Each gridCol In Tabella.Columns
            If gridCol.Visible = True Then

                Dim sizeOfThis As SizeF = e.Graphics.MeasureString(gridCol.HeaderText.ToString(), fntBoldFont)
                sHeaderText = CStr(gridCol.HeaderText)
                ' Offset that centres the header text, e.g. a column 100 wide with text 40 wide
                ' gives 30.
                intHeaderColumnWidth = (gridCol.Width - sizeOfThis.Width) / 2
                'disegna e definisce un rettangolo in cui verranno stampate le intestazioni di colonna
                Dim rect As New Rectangle(intLeft, intTop, gridCol.Width, intRowHeight)

                'disegna le intestazioni delle colonne
                e.Graphics.DrawRectangle(Pens.Black, rect)
                e.Graphics.DrawString(sHeaderText & sTempText, fntBoldFont, Brushes.Black, intLeft + intHeaderColumnWidth, intTop + 5)
                intLeft = intLeft + gridCol.Width
                sTempText = ""

            End If

        Next
        intTop = intTop + intRowHeight

        'STAMPA LE RIGHE
        For olink = intRow To (intRow + intRowsPerPage) - 2

            intLeft = intLeftMargin


            'controlla se si è raggiunta l'ultima riga
            If olink = intCurrentRow - 1 Then
                e.HasMorePages = False
                Exit For

                'controlla se il numero della riga stamabile è maggiore del numero delle righe disponibili nel datagrid
            ElseIf olink > Tabella.RowCount Then
                Exit For

            End If

            For Each gridCol In Tabella.Columns
                If gridCol.Visible = True Then
                    ' Item takes the column index first, then the row index.
                    sText = CStr(Tabella.Item(gridCol.Index, olink).Value)
                    ' Only date text containing "/" is rewritten in short date form, which drops
                    ' any time part.
                    If IsDate(sText) Then
                        If sText.Contains("/") Then
                            sText = CType(FormatDateTime(CType(sText, DateTime), DateFormat.ShortDate), String)
                        End If
                    End If
                    ' Data cells are drawn left-aligned in their box.
                    intHeaderColumnWidth = 0
                    'disegna e definisce un rettangolo in cui verrà stampata una riga
                    Dim rect As New Rectangle(intLeft, intTop, gridCol.Width, intRowHeight)
                    e.Graphics.DrawRectangle(Pens.Black, rect)


                    ' A cell with no value gets its border only.
                    If sText IsNot Nothing Then
                        Dim sizeText As SizeF = e.Graphics.MeasureString(sText.ToString(), fntFont)

                        If sizeText.Width < gridCol.Width Then
                            e.Graphics.DrawString(sText, fntFont, Brushes.Black, intLeft + intHeaderColumnWidth, intTop + 5)
                        Else
                            'tronca la stringa da stampare e gli aggiunge i punti di sospensione 
                            For elink = Len(sText) To 1 Step -1
                                sText = sText.Substring(0, elink) & "..."
                                sizeText = e.Graphics.MeasureString(sText.ToString(), fntFont)
                                If sizeText.Width < gridCol.Width Then
                                    Exit For
                                End If
                            Next
                            e.Graphics.DrawString(sText, fntFont, Brushes.Black, intLeft + intHeaderColumnWidth, intTop + 5)
                        End If

                    End If

                    intLeft = intLeft + gridCol.Width

                End If

            Next
            intRow = intRow + 1
            intTop = intTop + intRowHeight


        Next
        intPage = intPage + 1


        ' HasMorePages = True makes PrintDocument raise PrintPage again. On the last page the
        ' statics are cleared so the next print or preview starts at row 0, page 1.
        If intPage < intTotalPages Then
            e.HasMorePages = True
            intTop = intLeftMargin
        Else
            e.HasMorePages = False
            intRow = 0
            intPage = 0
        End If

        fntFont.Dispose()
        fntBoldFont.Dispose()
        fnttitle.Dispose()
    End Sub
End Module
