' Prints the rows of a DataGridView as a sequence of pages through a PrintDocument. StampaGriglia
' stores the grid and print options in module-level fields, shows the print dialog and starts
' printing. The PrintPage handler then reads those fields on every page. Each page carries a date
' and page counter, title, filter text, centered column headers and as many grid rows as fit, with
' an optional privacy notice and signature line at the bottom. Page and row progress persist
' between PrintPage calls in Static locals, which are reset after the last page so the next print
' starts from row zero.
Imports System.Drawing.Printing
Module mdlStampa
    ''' <summary>
    ''' Grid being printed; replaced on each StampaGriglia call and read by the PrintPage handler.
    ''' </summary>
    Private WithEvents Tabella As New DataGridView
    Private WithEvents docToPrint As New PrintDocument
    Private WithEvents docToPrintFattura As New PrintDocument
    ''' <summary>
    ''' Options are copied here by StampaGriglia before Print, so the handler, which receives only
    ''' the event arguments, can see them.
    ''' </summary>
    Dim objStampa As parametriStampa
    Friend PrintDialog1 As New PrintDialog
    Private Const DICITURA_PRIVACY As String = "I dati inseriti in questo modulo saranno utilizzati al solo scopo di fornire le informazioni richieste e saranno soggetti al massimo riserbo, in piena " + vbCrLf + _
                                               "ottemperanza della normativa vigente sulla privacy, e quindi non potranno essere divulgati a terzi senza esplicito consenso dell'interessato."
    Private Const FIRMA_PRIVACY As String = "Firma ........................................"
    'Modulo che contine le funzioni riguardanti la stampa

    Structure parametriStampa
        Dim strFiltri, strTitolo As String
        Dim bBorder As Boolean
        Dim bPrivacy As Boolean
    End Structure


    ''' <summary>
    ''' Nothing is printed if the dialog is cancelled; landscape orientation and cell borders are on
    ''' unless the caller turns them off.
    ''' </summary>
    Public Sub StampaGriglia(ByRef grid As DataGridView, titolo As String, filtri As String, _
                                    Optional bOrizzontale As Boolean = True, _
                                    Optional bGridLines As Boolean = True, _
                                    Optional bPrivacy As Boolean = False)
        Tabella = grid
        PrintDialog1.Document = docToPrint
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            With docToPrint
                objStampa.strTitolo = titolo
                objStampa.strFiltri = filtri
                objStampa.bBorder = bGridLines
                objStampa.bPrivacy = bPrivacy

                ' The filter text is appended after " - " only when it is non-empty, e.g. "Clienti
                ' - Roma".
                .DocumentName = titolo & IIf(String.IsNullOrEmpty(filtri), "", " - " & filtri)
                .DefaultPageSettings.Landscape = bOrizzontale
                .Print()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Called once per page by PrintDocument until HasMorePages is False; draws the page and
    ''' advances the shared row counter.
    ''' </summary>
    Private Sub docToPrint_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        Dim altezzaRiga As Integer
        Dim rettangolo As Rectangle
        ' Static locals keep their values between page events, which is how the handler knows
        ' which page and row it has reached.
        Static nPagInCorso As Integer = 0
        Dim nPagTotali As Integer
        Static nRowStamp As Integer = 0
        Dim font_11_B As Font
        Dim font_8 As Font
        Dim size As SizeF
        Dim testo As String
        Dim msgInt As String
        Dim limit As Integer
        Dim row As Integer
        Dim i As Integer
        Dim tmpString As String
        Dim nSpazio As Integer

        'leggo altezza riga
        altezzaRiga = Tabella.RowTemplate.Height
        font_8 = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        font_11_B = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
        Dim font_16_B As New Font("Microsoft Sans Serif", 12!, FontStyle.Bold)

        Dim margine As Integer = 15
        Dim X As Integer = margine
        Dim Y As Integer = margine


        Dim row_totali As Integer, row_pagina As Integer



        ' One more than the grid rows, so row_totali - 1 below is the grid row count and also the
        ' index at which printing stops.
        row_totali = Tabella.Rows.Count + 1

        'calcolo le righe della griglia che stamperò per pagina
        row_pagina = CType(e.MarginBounds.Height / altezzaRiga, Integer)

        ' ne devo stampare "row_pagina"  per ogni pagina, ma quante pagine sono
        ' necessarie per stampare tutto. In un Recordset è semplice perchè basta aprendolo
        ' e leggendo la proprietà PageCount; qua in alternativa uso il modulo
        ' se il modulo è maggiore di 0 inserisco una pagina in più per il resto delle righe
        If (row_totali - 1) Mod (row_pagina - 1) > 0 Then
            ' Each page holds row_pagina - 1 grid rows. E.g. 50 rows, margin height 1000 and row
            ' height 22: row_pagina rounds 45.45 to 45, 50 Mod 44 = 6, so 50 \ 44 + 1 = 2 pages.
            nPagTotali = (row_totali - 1) \ (row_pagina - 1) + 1
        Else
            ' With zero rows the quotient is 0, so Max keeps one page for the title and headers.
            nPagTotali = Math.Max(1, (row_totali - 1) \ (row_pagina - 1))
        End If

        ' Stampo i numeri di pagina 
        testo = ""
        msgInt = CStr(Date.Now) & " - Pag. " & CStr(nPagInCorso + 1) & "/" & CStr(nPagTotali) & ""
        ' Subtracting the measured text width from the right margin right-aligns the date and page
        ' counter.
        e.Graphics.DrawString(msgInt, font_11_B, Brushes.Black, _
                                     e.MarginBounds.Right - e.Graphics.MeasureString(msgInt, font_11_B).Width,
                                      CType(Y, Integer))


        Y = Y + altezzaRiga

        e.Graphics.DrawString(objStampa.strTitolo, font_16_B, Brushes.Black, e.MarginBounds.Left, Y)
        Y = Y + altezzaRiga
        e.Graphics.DrawString(objStampa.strFiltri, font_16_B, Brushes.Black, e.MarginBounds.Left, Y)
        Y = Y + (altezzaRiga + margine)

        ' Stampo le intestazioni...
        For Each colonna As DataGridViewColumn In Tabella.Columns
            If colonna.Visible Then
                size = e.Graphics.MeasureString(colonna.HeaderText.ToString(), font_11_B)
                testo = CType(colonna.HeaderText, String)
                ' Half the spare width centers the header text; data cells below use an offset of
                ' zero, so they are left-aligned.
                nSpazio = CType(((colonna.Width - size.Width) / 2), Integer)
                rettangolo = New Rectangle(X, Y, colonna.Width, altezzaRiga)
                'check se stampare il border
                If objStampa.bBorder Then
                    e.Graphics.DrawRectangle(Pens.Black, rettangolo)
                End If
                e.Graphics.DrawString(testo & tmpString, font_11_B, Brushes.Black, X + nSpazio, Y + 5)

                X = X + colonna.Width
                tmpString = ""

            End If
        Next
        Y = Y + altezzaRiga

        ' ...e come ti stampo tutte le righe rispettando i margini (la variabile limit).
        ' lo faccio fino al limite del margine stesso, ma mi fermo se ho stampato tutte le righe

        limit = nRowStamp + row_pagina - 2

        ' limit makes the loop span row_pagina - 1 rows starting where the previous page stopped,
        ' e.g. rows 0 to 43, then 44 to 87.
        For row = nRowStamp To limit
            X = margine
            ' Reaching the grid row count means every row has been printed, so the page ends
            ' early.
            If row = (row_totali - 1) Then
                ' è avvenuta la cessazione della pagina, devo forzare manualmente
                ' perchè il printer non può saperlo
                e.HasMorePages = False
                Exit For
            End If

            If row > Tabella.RowCount Then
                Exit For
            End If

            For Each colonna As DataGridViewColumn In Tabella.Columns
                If colonna.Visible Then
                    tmpString = CType(Tabella(colonna.Index, row).Value, String)
                    ' Only date-like strings containing "/" are rewritten in the short date form,
                    ' which drops any time part.
                    If IsDate(tmpString) Then
                        If tmpString.Contains("/") Then
                            tmpString = FormatDateTime(tmpString, DateFormat.ShortDate)
                        End If
                    End If
                    nSpazio = 0
                    rettangolo = New Rectangle(X, Y, colonna.Width, altezzaRiga)
                    If objStampa.bBorder Then
                        e.Graphics.DrawRectangle(Pens.Black, rettangolo)
                    End If

                    If tmpString IsNot Nothing Then
                        size = e.Graphics.MeasureString(tmpString.ToString(), font_8)

                        If size.Width < colonna.Width Then
                            e.Graphics.DrawString(tmpString, font_8, Brushes.Black, X + nSpazio, Y + 5)

                        Else 'se la stringa non entra nella cella aggiusto il testo che va a capo in due righe
                            'index che scala i caratteri per contrastare l'effetto a capo
                            For i = Len(tmpString) To 1 Step -1
                                ' Each pass shortens the previous result by one character before
                                ' adding "...", so the original prefix is kept; if nothing fits,
                                ' the loop ends with the first character plus "...".
                                tmpString = tmpString.Substring(0, i) + "..."
                                size = e.Graphics.MeasureString(tmpString.ToString(), font_8)
                                If size.Width < colonna.Width Then
                                    Exit For
                                End If
                            Next
                            e.Graphics.DrawString(tmpString, font_8, Brushes.Black, X + nSpazio, Y + 5)
                        End If

                    End If
                    X += colonna.Width
                End If
            Next
            ' Advanced once per printed row, so the next page event resumes at the first unprinted
            ' row.
            nRowStamp += 1
            Y = Y + altezzaRiga

        Next
        Y = Y + altezzaRiga
        'stampa privacy
        If objStampa.bPrivacy Then
            ' The notice is placed upward from the bottom margin, leaving room for the signature
            ' and one row height, regardless of where the rows ended.
            Y = CInt(e.MarginBounds.Bottom - e.Graphics.MeasureString(DICITURA_PRIVACY, font_11_B).Height - e.Graphics.MeasureString(FIRMA_PRIVACY, font_16_B).Height - altezzaRiga)
            e.Graphics.DrawString(DICITURA_PRIVACY, font_11_B, Brushes.Black, margine, Y)
            Y = CInt(e.MarginBounds.Bottom - e.Graphics.MeasureString(FIRMA_PRIVACY, font_16_B).Height)
            ' The signature line is right-aligned against the right margin.
            e.Graphics.DrawString(FIRMA_PRIVACY, font_16_B, Brushes.Black, e.MarginBounds.Right - e.Graphics.MeasureString(FIRMA_PRIVACY, font_16_B).Width, Y)
        End If


        ' Counted after drawing, so the comparison below asks whether any page remains after this
        ' one.
        nPagInCorso += 1

        If nPagInCorso < nPagTotali Then
            e.HasMorePages = True
            Y = margine
        Else
            e.HasMorePages = False
            ' Resetting after the last page lets the same document be printed again from the first
            ' row and page 1.
            nRowStamp = 0
            nPagInCorso = 0
        End If
        font_8.Dispose()
        font_11_B.Dispose()
        font_16_B.Dispose()
    End Sub


End Module
