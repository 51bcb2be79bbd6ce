' Shows a day-by-day booking planner for one article type chosen in the tree, in the grid msMappa:
' one row per place and one column per day of the period in dtPeriodo_0..dtPeriodo_1. Choosing a
' node, changing the filter, pressing refresh or changing the period all run DisegnaCalendario,
' which rebuilds the grid through resettaGriglia and then lets disegna colour the booked cells.
' Mouse handlers share the press point and the tmpCol1/tmpCol2/tmpRow1 range: dragging along a row
' marks its free days, and pressing on a booked cell loads that booking into fraPrenotazione.
' Printing fills the second grid, either from an occupations query or from the empty cells of
' msMappa on one day. Every query reads the shared recordset rs after bRsEOF reports that rows
' exist.
Option Strict Off
Option Explicit On

Imports ADODB
Imports fgen
Friend Class frmMappaPrenotazioni
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Last mouse-down point inside msMappa, kept as text and turned into numbers with CDbl/CInt
	''' wherever it is used; it stays empty until the first press, and msMappa_MouseMove checks for
	''' that before drawing a drag.
	''' </summary>
	Dim xCord As String
    Dim yCord As String
	
	''' <summary>
	''' Cell colours: confirmed bookings, unconfirmed offers, and free days marked by a drag;
	''' visualizza shows the same colours in the legend labels.
	''' </summary>
	Dim colOccupato As System.Drawing.Color = Color.Red
	Dim colLibero As System.Drawing.Color = Color.Yellow
	Dim colOfferta As System.Drawing.Color = Color.Cyan
	Const colDrag As Integer = 16711680
	Dim colDrag2 As System.Drawing.Color = Color.Red
	
    ''' <summary>
    ''' Drag range in grid coordinates; FineSelezionePeriodo leaves tmpCol1 &lt;= tmpCol2 and
    ''' tmpRow1 on the row that was pressed.
    ''' </summary>
    Dim tmpRow1 As Short
    Dim tmpRow2 As Short
    Dim tmpCol1 As Short
    Dim tmpCol2 As Short
	Const RIGA_PARTENZA As Short = 3
	Const COLONNA_PARTENZA As Short = 1
	
	''' <summary>
	''' Selected article type: tmpIdAcc is the tree node Name, put into SQL without quotes, and
	''' tmpAccSel is its text, used in print subtitles and to match descriptions; tmpCodCliente and
	''' tmpIdPren describe the booking last found by controllaPrenotazione.
	''' </summary>
	Dim tmpAccSel As String = ""
	Dim tmpIdAcc As String = ""
	Dim tmpCodCliente As String = ""
    Dim tmpIdPren As String = ""

    ''' <summary>
    ''' Maps a row header value (the displayed place code) to its grid row index, so disegna can
    ''' find the row for each booked place.
    ''' </summary>
    Dim htRighe As New Hashtable
    Dim wCols As Integer = 40

    ''' <summary>
    ''' Entry point: sets the period and legend, loads the article tree and the filter combo, then
    ''' shows the form, with the wait form covering all the loading.
    ''' </summary>
    Public Sub visualizza(ByVal dt1 As Date, ByVal dt2 As Date)

        VisualizzaFormAttesa(tipoAttesa.Caricamento, "")

        dtPeriodo_0.Text = dt1
        ' The given end date is kept only when it falls at least one calendar month boundary after
        ' dt1; otherwise the period becomes dt1 plus one month, so equal dates still give a
        ' month-long grid.
        If ((dt1 <> dt2) And DateDiff(DateInterval.Month, dt1, dt2) >= 1) Then
            dtPeriodo_1.Text = dt2
        Else
            dtPeriodo_1.Text = DateAdd(DateInterval.Month, 1, dt1)
        End If
        lblDalle.Text = FormattaInOreMinuti(Now, Nothing)
        lblAlle.Text = FormattaInOreMinuti(Now, Nothing)

        lblPrenotazioneDal.Text = ""
        lblPrenotazioneAl.Text = ""

        ' fraSel2 keeps this 3-pixel height for good, because the mouse handlers later place it
        ' with BoundsSpecified flags that leave out Height.
        fraSel2.Height = 3

        'COLORI PER LE CELLE
        lblColLibero.BackColor = Color.White
        lblColSelezionato.BackColor = colLibero
        lblColOfferta.BackColor = colOfferta
        lblColPrenotazione.BackColor = colOccupato

        treeArticoli.CaricaTreeCategorieArticoli(False, True, "")
        treeArticoli.ExpandAll()

        CaricaComboFiltro()

        MyBase.Show()
        ChiudiFormAttesa()


    End Sub

	''' <summary>
	''' ItemData keys are the strings that disegna tests in its Select Case. Setting SelectedIndex
	''' raises SelectedIndexChanged, which calls DisegnaCalendario; that call returns at once until
	''' a tree node has set tmpIdAcc.
	''' </summary>
	Private Sub CaricaComboFiltro()
		With cmbFiltro
			.Items.Clear()
            .Items.Add("Carica tutti")
            .ItemData(0) = "tutti"
            .Items.Add("Solo occupazioni")
            .ItemData(1) = "occupati"
            .Items.Add("Solo liberi")
			.ItemData(2) = "liberi"
			
			.SelectedIndex = 0
		End With
	End Sub
	
	''' <summary>
	''' Rebuilds the whole planner for tmpIdAcc: it checks the period, resets the grid, writes one
	''' row header per place and one date-tagged column per day, then calls disegna to paint the
	''' bookings.
	''' </summary>
	Private Sub DisegnaCalendario()
        'Disegna il calendario delle prenotazioni di un accessorio selezionato
        If tmpIdAcc = "" Then Exit Sub

        VisualizzaFormAttesa(tipoAttesa.Caricamento, "")

        Dim ddd As Date = dtPeriodo_0.Text
		
		Dim Query As String
		Dim tmpCriterio2 As String

        Dim iRiga As Short = 0
        Dim iCol As Short = 0

        ' DateDiff by year counts changes of year number, so a period from early in one year to
        ' late in the next gives 1 and is accepted, while any period that reaches a third calendar
        ' year is refused.
        If DateDiff(DateInterval.Year, ConvertiDataOra(dtPeriodo_0.Text), ConvertiDataOra(dtPeriodo_1.Text)) > 1 Then
            MessageBox.Show("L'intervallo di date selezionato è troppo grande. Selezionare un intervallo inferiore 2 anni.", "INTERVALLO NON CONSENTITO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ChiudiFormAttesa()
            Exit Sub
        End If

        With msMappa
            .SuspendLayout()


            htRighe.Clear()

            ' Layout was suspended just above, so it is resumed before leaving; resettaGriglia has
            ' already shown its own message and closed the wait form.
            If Not resettaGriglia() Then .ResumeLayout() : Exit Sub


            Dim descrAccessorioSel As String
            'Visualizza le informazioni delle righe
            tmpCriterio2 = "tipo=" & tmpIdAcc & " "

            Query = "SELECT distinct cod_accessorio, visualizzato FROM tblSituazioneAccessori " & _
                    " WHERE " & tmpCriterio2 & " AND nTab=" & nTabSelezionato
            If Not bRsEOF(Query, False) Then
                descrAccessorioSel = getCampoDaRs("tblArticoliPrenotazione", "idaccessorio=" & tmpIdAcc & " and nTab=" & nTabSelezionato, "descrizione", Nothing, Nothing)
                ' The row count comes from the recordset, and each place record then fills the
                ' next row header.
                .RowCount = rs.RecordCount
                Do While Not rs.EOF

                    ' A repeated visualizzato value makes htRighe.Add throw after the header has
                    ' been written. iRiga is then not advanced, so the next record overwrites that
                    ' header and an extra row at the bottom stays without a label.
                    Try
                        .Rows(iRiga).HeaderCell.Value = rs.Fields("visualizzato").Value
                        htRighe.Add(rs.Fields("visualizzato").Value, iRiga)
                        iRiga += 1
                    Catch ex As Exception
                    End Try
                    rs.MoveNext()
                Loop
            End If

            'Visualizza le informazioni delle colonne

            Do While ddd <= CDate(dtPeriodo_1.Text)
                ' The loop stops either at the period end or at the column count set by
                ' resettaGriglia, whichever comes first.
                If iCol < .ColumnCount Then
                    ' Three-line header holding the year, the upper-case short month name and the
                    ' day number.
                    .Columns(iCol).HeaderText = DatePart(DateInterval.Year, ddd) & ControlChars.NewLine & UCase(MonthName(DatePart(DateInterval.Month, ddd), True)) & ControlChars.NewLine & DatePart(DateInterval.Day, ddd)
                    ' The column Tag holds the real date; disegna reads it for cell text and
                    ' controllaPrenotazione reads it as the date of a clicked cell.
                    .Columns(iCol).Tag = ddd
                    .Columns(iCol).Width = 50
                    ddd = DateAdd(DateInterval.Day, 1, ddd)
                    iCol += 1
                Else : Exit Do
                End If
            Loop

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .RowHeadersWidth = 80

            disegna()

            .ResumeLayout()

        End With


        ChiudiFormAttesa()

    End Sub

    ''' <summary>
    ''' Paints bookings for tmpIdAcc within the period onto the rows built by DisegnaCalendario,
    ''' then applies the filter: "occupati" rebuilds the rows from booked places only, and "liberi"
    ''' removes every place with any booking in the period.
    ''' </summary>
    Private Sub disegna()
        Dim indexRiga As Short

        With msMappa
            Dim Query As String

            Query = "SELECT DISTINCT tblPrenotazioniDate.data, tblPrenotazioniPosti.posto, tblPrenotazioni.bConfermata " & _
                    " FROM (tblPrenotazioni INNER JOIN tblPrenotazioniPosti ON tblPrenotazioni.idpren = tblPrenotazioniPosti.idpren) " & _
                    "INNER JOIN tblPrenotazioniDate ON tblPrenotazioni.idpren = tblPrenotazioniDate.idpren " & _
                    " WHERE " & _
                   getQueryDateSelezionateIDInterno(dtPeriodo_0.Text, dtPeriodo_1.Text) & _
                   " AND tblPrenotazioni.nTab=" & nTabSelezionato & " AND tblPrenotazioniPosti.idarticolo=" & tmpIdAcc & " ORDER BY tblPrenotazioniPosti.posto"

            Dim tmpFiltro As String = cmbFiltro.ItemData(cmbFiltro.SelectedIndex)
            Select Case tmpFiltro
                Case "tutti"
                ' Rows are rebuilt from the booking records, so places with no booking never come
                ' back while this filter is active.
                Case "occupati" : .Rows.Clear() : htRighe.Clear()
                Case "liberi"
            End Select

            Dim htVisualizzati As New Hashtable
            Dim nRiga As Integer

            If Not bRsEOF(Query, False) Then
                nRiga = 0

                htVisualizzati.Clear()
             
                Do While Not rs.EOF
                    Try
                        ' The day offset from the period start is the column index, e.g. a booking
                        ' three days after dtPeriodo_0 lands in column 3; records dated before the
                        ' start give a negative offset and are skipped.
                        indexRiga = DateDiff(DateInterval.Day, ConvertiDataOra(dtPeriodo_0.Text), rs.Fields("data").Value)
                        If indexRiga >= 0 Then
                            Select Case cmbFiltro.ItemData(cmbFiltro.SelectedIndex)
                                Case "tutti"
                                    ' The row is found by matching the booking's place value
                                    ' against htRighe keys. Any failure in this loop, such as an
                                    ' offset past the last column, is swallowed, and only that
                                    ' record is skipped.
                                    .Item(indexRiga, htRighe(rs.Fields("posto").Value)).Style.BackColor = IIf(rs.Fields("bConfermata").Value, colOccupato, colOfferta)
                                    ' Writing the day number gives the cell a non-empty value. The
                                    ' mouse handlers and stampaLiberi treat that as the sign of a
                                    ' booked day.
                                    .Item(indexRiga, htRighe(rs.Fields("posto").Value)).Value = ConvertiDataOra(.Columns(indexRiga).Tag).Day
                                Case "occupati"
                                    If Not htRighe.ContainsKey(rs.Fields("posto").Value) Then
                                        .Rows.Add()
                                        .Rows(nRiga).HeaderCell.Value = rs.Fields("posto").Value
                                        htRighe.Add(rs.Fields("posto").Value, nRiga)
                                        nRiga += 1
                                    End If
                                    .Item(indexRiga, htRighe(rs.Fields("posto").Value)).Style.BackColor = IIf(rs.Fields("bConfermata").Value, colOccupato, colOfferta)
                                    .Item(indexRiga, htRighe(rs.Fields("posto").Value)).Value = ConvertiDataOra(.Columns(indexRiga).Tag).Day
                                Case "liberi"
                                    ' Only the places are collected here; their rows are removed
                                    ' after the loop.
                                    If Not htVisualizzati.ContainsKey(rs.Fields("posto").Value) Then
                                        htVisualizzati.Add(rs.Fields("posto").Value, htRighe(rs.Fields("posto").Value))
                                    End If
                            End Select
                        End If
                    Catch ex As Exception
                    End Try
                    rs.MoveNext()
                Loop
            End If

            Select Case cmbFiltro.ItemData(cmbFiltro.SelectedIndex)
                Case "tutti"
                Case "occupati"
                Case "liberi"
                    Dim i As Integer
                    ' Walking backwards keeps the indexes still to be visited valid while rows are
                    ' removed.
                    For i = .RowCount - 1 To 0 Step -1
                        If htVisualizzati.ContainsKey(.Rows(i).HeaderCell.Value) Then
                            .Rows.RemoveAt(i)
                        End If
                    Next
            End Select
        End With
	End Sub
	
    ''' <summary>
    ''' Prepares msMappa for a new drawing: one row and one column per day of the period, both
    ''' inclusive. It returns False, after showing an error and closing the wait form, when the
    ''' column count cannot be set.
    ''' </summary>
    Private Function resettaGriglia() As Boolean
        'RESETTA IL CALENDARIO PER CARICARE IL NUOVO
        With msMappa
            .ScrollBars = System.Windows.Forms.ScrollBars.Both

            .RowCount = 1
            ' Days inclusive, e.g. a period from the 1st to the 31st of a month gives 30 + 1 = 31
            ' columns.
            Try : .ColumnCount = DateDiff(DateInterval.Day, ConvertiDataOra(dtPeriodo_0.Text), ConvertiDataOra(dtPeriodo_1.Text)) + 1
                'il comando .columncount può generare un errore se richiamato con un numero eccessivamente alto. Mi ritorna "indice fuori limite".
            Catch ex As Exception
                MessageBox.Show("L'intervallo di date selezionato è troppo grande per essere visualizzato. Selezionare un intervallo minore.", "INTERVALLO NON CONSENTITO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ChiudiFormAttesa()
                Return False
            End Try


            .RowHeadersVisible = True
            .ColumnHeadersVisible = True

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False

            ' Cells are changed only from code, so users cannot type a value that would look like
            ' a booking.
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            ' Row 0 survives the reset, so its cells are cleared to empty text and white. Empty
            ' text is not Nothing, so a press on row 0 still runs the booking lookup, which finds
            ' nothing and clears the labels.
            If .RowCount >= 1 Then
                For conta As Short = 0 To CShort(.ColumnCount - 1)
                    .Item(conta, 0).Value = String.Empty
                    .Item(conta, 0).Style.BackColor = System.Drawing.Color.White
                Next conta
            End If

            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = False


        End With

        Return True

    End Function
	
	
	
	Private Sub frmMappaPrenotazioni_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With Me
            .WindowState = FormWindowState.Maximized

            impostaCaptionOggetti()
            impostaSfondo(Me, "")
            CaricaComboStampa()
        End With
    End Sub
    ''' <summary>
    ''' Prints the occupations of the single day chosen in dtStampa, using the order chosen in
    ''' cmbOrdinamentoStampa; the title shows the times in lblDalle/lblAlle.
    ''' </summary>
    Private Sub stampaOccupazioni()

        Dim titolo As String
        Dim sottoTitolo As String
        titolo = "Prenotazioni del giorno " & getFormatoData(dtStampa.Text, Nothing) & " - dalle ore " & lblDalle.Text & " alle ore " & lblAlle.Text
        sottoTitolo = "Articolo: " & UCase(tmpAccSel)
        Dim conta As Integer = DateDiff(DateInterval.Day, ConvertiDataOra(dtPeriodo_0.Text), dtStampa.Value)
        caricaGrigliaXStampa(dtStampa.Value, dtStampa.Value)

        StampaGriglia(grid, titolo, sottoTitolo, False, True, True)

    End Sub

    ''' <summary>
    ''' Prints the places that have no booking on the dtStampa day. It reads msMappa as it is shown
    ''' now, so the rows the active filter has removed are not listed.
    ''' </summary>
    Private Sub stampaLiberi()
        Dim titolo As String
        Dim sottoTitolo As String
        titolo = "Posti liberi del giorno " & getFormatoData(dtStampa.Text, Nothing) & " - dalle ore " & lblDalle.Text & " alle ore " & lblAlle.Text
        sottoTitolo = "Articolo: " & UCase(tmpAccSel)
        ' Day offset of the chosen print date, which is also its column in msMappa;
        ' VisualizzaPanelStampa keeps dtStampa inside the period, so the column exists.
        Dim conta As Integer = DateDiff(DateInterval.Day, ConvertiDataOra(dtPeriodo_0.Text), dtStampa.Value)

        disegnaGrigliaXStampa()

        With grid
            .SuspendLayout()

            ' An empty cell in that column means a free place; only the place code is filled and
            ' the other six columns are left blank.
            For c As Integer = 0 To msMappa.RowCount - 1
                If String.IsNullOrEmpty(msMappa.Item(conta, c).Value) Then
                    .Rows.Add(msMappa.Rows(c).HeaderCell.Value.ToString(), "", "", "", "", "", "")
                End If
            Next

            .ResumeLayout()
        End With

        StampaGriglia(grid, titolo, sottoTitolo, False, True, True)

    End Sub

    ''' <summary>
    ''' Resets the print grid to seven empty, titled columns of fixed width; both print paths call
    ''' it before adding their rows.
    ''' </summary>
    Private Sub disegnaGrigliaXStampa()
        With grid
            .AllowUserToAddRows = True ' back after an occupied list: the free list adds its rows before the placeholder

            .RowCount = 1
            .ColumnCount = 7
            For conta As Short = 0 To CShort(.ColumnCount - 1)
                .Item(conta, 0).Value = String.Empty
            Next conta

            .Columns(0).HeaderText = "N° Art."
            .Columns(1).HeaderText = "Cliente"
            .Columns(2).HeaderText = "Dal"
            .Columns(3).HeaderText = "Al"
            .Columns(4).HeaderText = "Dalle"
            .Columns(5).HeaderText = "Alle"
            .Columns(6).HeaderText = "Altri"


            .Columns(0).Width = 70
            .Columns(1).Width = 200
            .Columns(2).Width = 80
            .Columns(3).Width = 80
            .Columns(4).Width = 80
            .Columns(5).Width = 80
            .Columns(6).Width = 150

        End With


    End Sub

    ''' <summary>
    ''' ItemData holds the SQL column used for the print order; getOrderStampa passes it to
    ''' getQueryOccupazioni, and "Data" is the default.
    ''' </summary>
    Private Sub CaricaComboStampa()

        With cmbOrdinamentoStampa
            .Items.Clear()
            .Items.Add("Numero articolo")
            .ItemData(0) = "tblPrenotazioniPosti.posto"
            .Items.Add("Data")
            .ItemData(1) = "tblPrenotazioni.dal"
            .Items.Add("Orario")
            .ItemData(2) = "tblPrenotazioniArticoli.dalle"

            .SelectedIndex = 1
        End With

    End Sub



    Private Function getOrderStampa() As String
        getOrderStampa = cmbOrdinamentoStampa.ItemData(cmbOrdinamentoStampa.SelectedIndex)
    End Function

    ''' <summary>
    ''' Fills the print grid with one row per occupation of tmpIdAcc between dt1 and dt2. Each row
    ''' holds the place, client, booking dates and times, and in the last column the other articles
    ''' of the same booking.
    ''' </summary>
    Private Sub caricaGrigliaXStampa(ByVal dt1 As Date, ByVal dt2 As Date)
        Dim query As String

        Dim note As String = ""
        With grid
            .SuspendLayout()

            disegnaGrigliaXStampa()

            Dim ordinePer As String = getOrderStampa()

            query = getQueryOccupazioni(dt1, dt2, tmpIdAcc, "", "", ",tblPrenotazioni.cod_cli", False, ordinePer, "", ";")

            If Not bRsEOF(query, False) Then
                ' One real row per occupation: Mono reads a value written into the new-row
                ' placeholder back empty, which lost the last occupation of the list.
                .AllowUserToAddRows = False
                .RowCount = rs.RecordCount
                Dim riga As Integer = 0
                Do While Not rs.EOF

                    'VENGONO SELEZIONATI GLI ACCESSORI TRAMITE IL CODICE PRENOTAZIONE COLLEGATI A QUEL NUMERO DI ARTICOLO
                    query = " SELECT nquant,descrizione FROM tblPrenotazioniArticoli WHERE idpren=" & rs.Fields("idpren").Value

                    If Not bRsEOF(query, True) Then
                        note = ""
                        Do While Not rs2.EOF
                            'SE IL PRODOTTO VISUALIZZATO NON E' IL PRODOTTO SELEZIONATO DALL'UTENTE, corcare di evidenziare il prodotto ricercato
                            Dim iStart As Integer = 1
                            ' A booking line whose description contains the selected article text,
                            ' ignoring case, is left out. Every other line is added as "qty x
                            ' description, ", with the quantity only when it is above 1, e.g. two
                            ' of item A and one of B give "2x A, B, ".
                            If InStr(iStart, UCase(rs2.Fields("descrizione").Value), UCase(tmpAccSel), CompareMethod.Text) = 0 Then
                                If rs2.Fields("nquant").Value > 1 Then
                                    note &= rs2.Fields("nquant").Value & "x "
                                End If
                                note &= rs2.Fields("descrizione").Value & ", "
                            End If
                            rs2.MoveNext()
                        Loop
                        chiudiConnessione(True)
                    End If
                    .Item(0, riga).Value = getVisualizzatoFromCodAccessorio(rs.Fields("posto").Value, "", tmpIdAcc)
                    .Item(1, riga).Value = getNominativoCliente(rs.Fields("cod_cli").Value, Nothing)

                    .Item(2, riga).Value = rs.Fields("dal").Value
                    .Item(3, riga).Value = rs.Fields("al").Value
                    .Item(4, riga).Value = Nullo(rs.Fields("dalle"))
                    .Item(5, riga).Value = Nullo(rs.Fields("alle"))

                    ' The 2 passed here matches the length of the ", " separator that ends every
                    ' note entry.
                    .Item(6, riga).Value = IIf(Not String.IsNullOrEmpty(note), getStringaSenzaFinale(note, 2), "")

                    riga += 1

                    rs.CancelUpdate()
                    rs.MoveNext()
                Loop
            End If

            .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

            .ResumeLayout()
        End With

        

    End Sub

    ''' <summary>
    ''' Looks up the booking of the place in lblNAccessorio on the date of column nC, so the caller
    ''' must set that label first. Only the first matching record is used; on no match every booking
    ''' field is cleared and tmpIdPren ends up empty, which the caller checks.
    ''' </summary>
    Private Sub controllaPrenotazione(ByVal nC As Integer, ByVal nR As Integer)
        Dim bConfermato As Boolean = True

        With msMappa

            Dim dataTag As String = ConvertiDataOra(.Columns(nC).Tag).ToShortDateString
            ' The place value is placed inside a quoted SQL literal with its single quotes
            ' doubled; tmpIdAcc and nTabSelezionato are added without quotes.
            Dim query As String = "SELECT DISTINCT tblPrenotazioni.cod_cli, tblPrenotazioni.idpren, tblPrenotazioni.dal, tblPrenotazioni.al, tblPrenotazioniPosti.idarticolo, tblPrenotazioni.bConfermata " & _
               " FROM (tblPrenotazioni INNER JOIN tblPrenotazioniPosti ON tblPrenotazioni.idpren = tblPrenotazioniPosti.idpren) " & _
               "INNER JOIN tblPrenotazioniDate ON tblPrenotazioni.idpren = tblPrenotazioniDate.idpren " & _
               " WHERE " & _
                getQueryDateSelezionateIDInterno(dataTag, dataTag) & _
              " AND tblPrenotazioni.nTab=" & nTabSelezionato & " AND tblPrenotazioniPosti.idarticolo=" & tmpIdAcc & " AND tblPrenotazioniPosti.posto='" & Replace(lblNAccessorio.Text, "'", "''") & "'"

            If Not bRsEOF(query, False) Then
                tmpCodCliente = rs.Fields("cod_cli").Value
                lblPrenotazioneDal.Text = rs.Fields("dal").Value
                lblPrenotazioneAl.Text = rs.Fields("al").Value
                tmpIdPren = rs.Fields("idpren").Value
                Dim bCon As Boolean = rs.Fields("bConfermata").Value

                ' An unconfirmed booking is shown as an offer and a confirmed one as a booking.
                If Not bCon Then
                    lblStatoPrenotazione.Text = getStringaOperazione(Operazione.ORDINE_OFFERTA, True)
                ElseIf bCon = bConfermato Then
                    lblStatoPrenotazione.Text = getStringaOperazione(Operazione.ORDINE_PRENOTAZIONE, True)
                Else
                    lblStatoPrenotazione.Text = ""
                End If

                chiudiConnessione(False)
                cmbNome.Text = getNominativoCliente(tmpCodCliente, Nothing)
            Else
                tmpCodCliente = ""
                cmbNome.Text = ""
                lblPrenotazioneDal.Text = ""
                lblPrenotazioneAl.Text = ""
                tmpIdPren = ""
                lblStatoPrenotazione.Text = ""
            End If
        End With
    End Sub
	
	Private Sub lblChiudiSituazione_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblChiudiSituazione.Click
		fraPrenotazione.Visible = False
	End Sub
	
	
	''' <summary>
	''' Opens fraPrenotazione near the last press point: it goes above the point unless it would
	''' cross the top edge, e.g. y = 50 with a 120-high frame gives a negative top, so it sits at
	''' 50. It goes left of the point when it would pass the grid's right edge.
	''' </summary>
	Private Sub PosizionaFramePrenotazione()
		
		With msMappa
			
			fraPrenotazione.Visible = False
			If CDbl(yCord) - fraPrenotazione.Height < 0 Then
				fraPrenotazione.Top = CInt(yCord)
			Else
				fraPrenotazione.Top = CInt(CDbl(yCord) - fraPrenotazione.Height)
			End If
			
			If CDbl(xCord) + fraPrenotazione.Width > .Width Then 
				fraPrenotazione.Left = CInt(CDbl(xCord) - fraPrenotazione.Width)
			Else
				fraPrenotazione.Left = CInt(xCord)
			End If
			
			
			fraPrenotazione.Visible = True
			
		End With
		
	End Sub
	
	''' <summary>
	''' Both buttons share this handler and are told apart by their Tag text.
	''' </summary>
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button5.Click
        Dim Button As System.Windows.Forms.ToolStripItem
        Button = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Select Case Button.Tag
            Case "aggiorna" : DisegnaCalendario()
            Case "chiudi" : Me.Close()
        End Select

    End Sub
	
	''' <summary>
	''' Opens the centred print panel; the Tag on btnRicercaStampa records which list to print, and
	''' the order combo is shown only for the occupations list.
	''' </summary>
	Private Sub VisualizzaPanelStampa(ByVal bOccupazioni As Boolean, ByVal bOrdinamento As Boolean)
		With panStampa
			.Location = getPosizioneCentraleOggetto(Me, panStampa)
			.Visible = True
		End With
				
		' MaxDate is widened first so that setting MinDate to the period start cannot fall past an
		' older, earlier MaxDate, which the DateTimePicker would refuse; then MaxDate is narrowed
		' to the period end.
		dtStampa.MaxDate = DateTimePicker.MaximumDateTime
		dtStampa.MinDate = CDate(dtPeriodo_0.Text)
		dtStampa.MaxDate = CDate(dtPeriodo_1.Text)
				
		lblOrdinamentoStampa.Visible = bOrdinamento
		cmbOrdinamentoStampa.Visible = bOrdinamento
				
		btnRicercaStampa.Tag = bOccupazioni
	End Sub
	
    Private Sub impostaCaptionOggetti()
        With Me
            .Text = "PLANNING " & UCase(getStringaOperazione(Operazione.ORDINE, False))
        End With
    End Sub

    ''' <summary>
    ''' Root nodes do nothing. Other nodes choose the article type, and the calendar is redrawn only
    ''' once the form is visible, so no drawing happens before visualizza shows it.
    ''' </summary>
    Private Sub treeArticoli_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeArticoli.NodeMouseClick
        If e.Node.Level = 0 Then Exit Sub
        tmpIdAcc = e.Node.Name
        tmpAccSel = e.Node.Text()

        If Me.Visible Then DisegnaCalendario()
    End Sub

    ''' <summary>
    ''' On a left press it starts a range selection and places fraSel at the press point with the
    ''' width of the cell. If the cell holds a value it looks up its booking and shows or hides the
    ''' booking frame.
    ''' </summary>
    Private Sub msMappa_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles msMappa.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            With msMappa

                tmpCol1 = e.ColumnIndex
                tmpRow1 = e.RowIndex
                'se clicco sulla testata delle righe
                If e.ColumnIndex < 0 Then tmpCol1 = 0
                If e.RowIndex < 0 Then tmpRow1 = 0

                .Cursor = Cursors.SizeWE

                fraSel.SetBounds(CInt(xCord), CInt(yCord), .Item(tmpCol1, tmpRow1).Size.Width, fraSel.Height)
                fraSel.Visible = True

                lblNAccessorio.Text = Convert.ToString(.Rows(tmpRow1).HeaderCell.Value)


                ' Cells never written to are Nothing and skip the database lookup.
                If Not (.Item(tmpCol1, tmpRow1).Value Is Nothing) Then
                    'Cerco le informazioni della prenotazione relativa all'evento cliccato su cui ho fatto il drag-drop

                    controllaPrenotazione(tmpCol1, tmpRow1)
                    If tmpIdPren <> "" Then
                        PosizionaFramePrenotazione()
                        cmdRicercaDettagliPren.Tag = tmpIdPren
                    Else
                        fraPrenotazione.Visible = False
                        cmdRicercaDettagliPren.Tag = String.Empty
                    End If
                Else
                    fraPrenotazione.Visible = False
                End If

            End With

            With fraSel
                ' fraSel2 mirrors fraSel's left and width just under the column headers; the flags
                ' keep its height unchanged.
                fraSel2.SetBounds(.Left, msMappa.Top + msMappa.ColumnHeadersHeight, .Width, 0, BoundsSpecified.X Or BoundsSpecified.Y Or BoundsSpecified.Width)
                fraSel2.Visible = True
            End With
        End If


    End Sub

    ''' <summary>
    ''' Ends the selection on the row that was pressed, whatever row the mouse is over now, so a
    ''' drag always stays within one place.
    ''' </summary>
    Private Sub msMappa_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles msMappa.CellMouseUp
        Dim nC As Integer = e.ColumnIndex
        Dim nR As Integer = tmpRow1

        'se clicco sulla testata delle righe
        If e.ColumnIndex < 0 Then nC = 0

        If e.RowIndex < 0 Then nR = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then FineSelezionePeriodo(nC, nR)


    End Sub

    ''' <summary>
    ''' Stores the press point used by the selection frames and the booking frame.
    ''' </summary>
    Private Sub msMappa_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msMappa.MouseDown
        'Salva la posizione del pc al click del mouse sulla DG
        xCord = e.Location.X
        yCord = e.Location.Y
    End Sub

    ''' <summary>
    ''' While the left button is held it stretches fraSel between the press x and the current x,
    ''' either way. Otherwise it moves the picD guide to the pointer's height; picG always follows
    ''' the pointer's x.
    ''' </summary>
    Private Sub msMappa_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msMappa.MouseMove
        If msMappa.RowCount = 0 Or msMappa.ColumnCount = 0 Then Exit Sub

        Dim vis As Boolean
        Dim xx As Integer = e.X
        Dim yy As Integer = e.Y

        With fraSel
            If e.Button = Windows.Forms.MouseButtons.Left And xCord <> "" Then
                'SELEZIONE MULTIPLA
                If xx >= CSng(xCord) Then
                    .Left = CInt(xCord)
                    .Width = xx - .Left
                Else
                    .Left = xx
                    .Width = CInt(CDbl(xCord) - .Left)
                End If

                fraSel2.Left = .Left
                fraSel2.Width = .Width

            Else
                picD.SetBounds(msMappa.Columns(0).HeaderCell.Size.Width, yy, 0, 0, BoundsSpecified.Location)
            End If

            picG.SetBounds(xx, msMappa.Columns(0).HeaderCell.Size.Height - picG.Height, 0, 0, BoundsSpecified.Location)
            ' The guides show only while the pointer is right of picD's left edge and below picG's
            ' top.
            If xx > picD.Left And yy > picG.Top Then
                vis = True
            Else
                vis = False
            End If
            picD.Visible = vis
            picG.Visible = vis
        End With
    End Sub

    ''' <summary>
    ''' Hides the drag frame once any button is released over the grid.
    ''' </summary>
    Private Sub msMappa_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msMappa.MouseUp
        If fraSel.Visible Then fraSel.Visible = False
    End Sub

    ''' <summary>
    ''' Marks with colLibero every empty cell of row nR between the pressed column and nC, in either
    ''' direction, then orders the range. E.g. a press on column 5 released on column 2 walks 5, 4,
    ''' 3, 2 and leaves tmpCol1 = 2, tmpCol2 = 5. Booked cells keep their colour, and earlier marks
    ''' stay until the next redraw.
    ''' </summary>
    Private Sub FineSelezionePeriodo(ByVal nC As Integer, ByVal nR As Integer)

        Dim tmpCol As Short = tmpCol1

        With msMappa
            .SuspendLayout()

            fraSel.Visible = False
            fraSel2.Visible = False

            If tmpCol1 < nC Then
                For index As Integer = tmpCol To nC
                    If String.IsNullOrEmpty(.Item(index, nR).Value) Then .Item(index, nR).Style.BackColor = colLibero
                Next
                tmpCol1 = tmpCol : tmpCol2 = nC

            Else
                For index As Integer = tmpCol To nC Step -1
                    If String.IsNullOrEmpty(.Item(index, nR).Value) Then .Item(index, nR).Style.BackColor = colLibero
                Next
                tmpCol1 = nC : tmpCol2 = tmpCol

            End If
            'DRAG-DROP
            tmpRow1 = nR

            .ResumeLayout()

            .Cursor = Cursors.Default

        End With
    End Sub

	
	Private Sub lblChiudiStampaLiberi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblChiudiStampa.Click
		panStampa.Visible = False
	End Sub
	
    ''' <summary>
    ''' The Tag set by VisualizzaPanelStampa picks the list, True meaning occupations, and the panel
    ''' is closed after printing.
    ''' </summary>
    Private Sub btnRicercaStampaLiberi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRicercaStampa.Click
        If btnRicercaStampa.Tag Then
            stampaOccupazioni()
        Else
            stampaLiberi()
        End If

		panStampa.Visible = False
	End Sub
	
	''' <summary>
	''' Each change of filter rebuilds the grid from scratch, because "occupati" and "liberi" remove
	''' rows that "tutti" needs.
	''' </summary>
	Private Sub cmbFiltro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
		DisegnaCalendario()
	End Sub

	''' <summary>
	''' Passes the whole shown period and the selected article type to PrenotaInPeriodoSel, then
	''' closes the planner.
	''' </summary>
	Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
		With Me
            PrenotaInPeriodoSel(dtPeriodo_0.Text, dtPeriodo_1.Text, tmpIdAcc, Nothing, Nothing)
            .Close()
		End With
	End Sub

    ''' <summary>
    ''' Uses the booking loaded by controllaPrenotazione; the Tag holds its idpren, or is empty when
    ''' the press found none.
    ''' </summary>
    Private Sub cmdRicercaDettagliPren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaDettagliPren.Click
        PrenotaInPeriodoSel(lblPrenotazioneDal.Text, lblPrenotazioneAl.Text, lblNAccessorio.Text, cmdRicercaDettagliPren.Tag, Nothing)
    End Sub

    ''' <summary>
    ''' The pickers are updated and the grid redrawn only when the dialog returns True.
    ''' </summary>
    Private Sub btnRicercaCambioPeriodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRicercaCambioPeriodo.Click
        Dim D1 As Date = dtPeriodo_0.Text
        Dim D2 As Date = dtPeriodo_1.Text
        If frmCambioPeriodo.Visualizza(D1, D2, lblDalle.Text, lblAlle.Text, True, True) Then
            dtPeriodo_0.Text = D1
            dtPeriodo_1.Text = D2
            DisegnaCalendario()
        End If

    End Sub

    ''' <summary>
    ''' Opens the print panel for the occupations list, with the order choice shown.
    ''' </summary>
    Private Sub StampaElencoVisualizzatoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaElencoVisualizzatoToolStripMenuItem.Click
        VisualizzaPanelStampa(True, True)
    End Sub

    ''' <summary>
    ''' Opens the print panel for the free places list, with the order choice hidden.
    ''' </summary>
    Private Sub StampaRicevutaDellingressoSelezionatoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Click
        VisualizzaPanelStampa(False, False)
    End Sub

End Class
