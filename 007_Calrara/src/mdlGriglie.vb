' Sets up and fills WinForms DataGridView controls from database queries. Routines of the Disegna
' kind clear a grid and define its columns, headers, widths, hidden columns and fonts. Routines of
' the Carica kind run a SQL query through bNotDatasetEof with strConn and write the result rows
' into those columns by position. A loader either calls its layout routine itself (for example
' through a bDisegna flag) or expects the grid to have that layout already. Hidden columns hold
' the record ids that other code reads back. Several queries filter on the module-level
' nTabSelezionato, and CaricaGrigliaSelezionePosti also rebuilds the shared ricevuta list.
Imports ST_RIC

Module mdlGriglie
    ''' <summary>
    ''' Holds a new list on each call of CaricaGrigliaSelezionePosti, with one entry per query row
    ''' in query order. It stays Nothing until that routine has run once.
    ''' </summary>
    Public ricevuta As List(Of ST_RIC.RigaRicevuta) = Nothing
    ''' <summary>
    ''' Working value that CaricaGrigliaSelezionePosti fills field by field for each query row
    ''' before adding it to ricevuta.
    ''' </summary>
    Public singolaRiga As ST_RIC.RigaRicevuta

    ''' <summary>
    ''' Copies the seven flags straight onto the grid. It always sets programmatic edit mode and
    ''' full-row selection, whatever the flags are, so users can select rows but only code can
    ''' change cell values.
    ''' </summary>
    Public Sub ImpostaPermessiUtenteGriglia(ByRef dgv As DataGridView, add As Boolean,
                                            del As Boolean, ord As Boolean, resC As Boolean,
                                            resR As Boolean, rowHeader As Boolean, colHeader As Boolean)
        Dim dgvT As DataGridView = dgv
        With dgvT
            .AllowUserToAddRows = add
            .AllowUserToDeleteRows = del
            .AllowUserToOrderColumns = ord
            .AllowUserToResizeColumns = resC
            .AllowUserToResizeRows = resR
            .RowHeadersVisible = rowHeader
            .ColumnHeadersVisible = colHeader
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Sub


    ''' <summary>
    ''' Must run before CaricaGrigliaArticoli, which writes into columns 0 and 1 by index and does
    ''' not create them. The hidden second column carries the second query field next to the visible
    ''' name.
    ''' </summary>
    Public Sub DisegnaGrigliaArticoli(ByRef ms As DataGridView)
        Dim ms1 As DataGridView = ms
        With ms1
            ' SuspendLayout and ResumeLayout bracket the changes so the grid lays itself out once
            ' instead of after every column change.
            .SuspendLayout()
            .Rows.Clear()
            .RowCount = 0
            .ColumnCount = 2
            .Columns(0).HeaderText = "Articolo"
            .Columns(1).HeaderText = ""
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(1).Visible = False
            .MultiSelect = False
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Fills rows only when the query returns data. An empty result leaves the grid as it was.
    ''' altezza is ByRef, so a 0 passed in is replaced by 50 and the caller sees 50 afterwards.
    ''' </summary>
    Public Sub CaricaGrigliaArticoli(ByRef ms As DataGridView, ByRef altezza As Int16,
                                     Optional bSoloNumerati As Boolean = False,
                                     Optional strWhere As String = "")
        Dim sql As String = getQueryArticoli(bSoloNumerati, strWhere, "")
        Dim nIndiceGriglia As Int16
        Dim rs As New DataSet
        If bNotDatasetEof(rs, sql, strConn, Nothing) Then

            With ms
                If altezza = 0 Then altezza = 50
                .SuspendLayout()
                .Cursor = Cursors.Hand 'Imposta il cursore del mouse a forma di mano per evidenziare che la griglia è cliccabile
                ' The template height is set before RowCount creates the rows, so each new row
                ' picks it up.
                .RowTemplate.Height = altezza
                ' Creating every row up front lets the loop address rows by index. For example, 12
                ' data rows give grid rows 0 to 11.
                .RowCount = rs.Tables(0).Rows.Count
                For Each r As System.Data.DataRow In rs.Tables(0).Rows
                    ' nIndiceGriglia starts at its default of 0 and moves forward with each data
                    ' row. Only the first two fields of each row are copied.
                    .Rows(nIndiceGriglia).SetValues(r(0), r(1))
                    nIndiceGriglia += 1
                Next
                .ResumeLayout()
            End With
            ' Empties the DataSet tables once the values have been copied into the grid.
            rs.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Three columns: a hidden code, the visible description, and a third column whose cells show a
    ''' back color instead of text. Column 0 keeps the code so callers can read the selected record.
    ''' </summary>
    Private Sub DisegnaGrigliaSettori(ByRef grid As DataGridView)
        With grid
            .Rows.Clear()
            .RowTemplate.Height = 40
            .ColumnCount = 3

            .Columns(0).HeaderText = "Codice"
            .Columns(1).HeaderText = "Settore"
            .Columns(2).HeaderText = "Colore"

            .Columns(0).Visible = False
            .Columns(1).Width = 200
            .Columns(2).Width = 60

            ' With Fill mode the columns stretch to the grid width, so the widths set above serve
            ' only as starting sizes.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

            DisabilitaSelezioneDataGridView(grid)
        End With
    End Sub

    ''' <summary>
    ''' Always rebuilds the layout first, so calling it again replaces the previous content. Data
    ''' fields are read by position: 0 code, 1 description, 2 stored color.
    ''' </summary>
    Public Sub CaricaGrigliaSettori(ByRef grid As DataGridView)
        DisegnaGrigliaSettori(grid)

        Dim rs As New DataSet
        Dim sql As String = "Select * from tblSettori where nTab=" & nTabSelezionato & " order by descrizione"
        ' When there are no rows, the grid is left with its headers and nothing else.
        If bNotDatasetEof(rs, sql, strConn, Nothing) Then

            With grid
                .Rows.Clear()

                For Each r As System.Data.DataRow In rs.Tables(0).Rows
                    .Rows.Add(r(0), r(1), "")
                    ' An empty color field gives white. Otherwise the stored OLE color number goes
                    ' through ColorTranslator.FromOle, so a stored 255 becomes red. The cell text
                    ' stays empty so only the color shows.
                    .Item(2, .RowCount - 1).Style.BackColor = If(r(2) = "", Color.White, ColorTranslator.FromOle(r(2)))
                Next

                rs.Clear()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Eleven columns. Columns 3, 9 and 10 are hidden and carry values that
    ''' CaricaGrigliaDettagliPrenotazione writes for code to read. altezzaRiga is ByRef, so 0
    ''' becomes 40 for the caller too. The width total is returned only when bSommaWidth is passed
    ''' with any non-Nothing value; otherwise the result is 0.
    ''' </summary>
    Public Function DisegnaGrigliaDettagliPrenotazione(ByRef ms As DataGridView, ByRef altezzaRiga As Int16, ByRef bWidthMaggiore As Boolean, Optional ByRef bSommaWidth As Object = Nothing) As Int32
        Dim ms1 As DataGridView = ms
        With ms1
            .SuspendLayout()
            .Rows.Clear()
            .RowCount = 0
            If altezzaRiga = 0 Then altezzaRiga = 40
            .RowTemplate.Height = altezzaRiga
            .ColumnCount = 11
            ' The change goes on the column's cell template, so it applies to quantity cells
            ' created afterwards.
            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).HeaderText = "Q.tà"
            .Columns(1).HeaderText = "Articoli"
            .Columns(2).HeaderText = "Ore"
            .Columns(3).HeaderText = "Fascia oraria"
            .Columns(4).HeaderText = "Dalle"
            .Columns(5).HeaderText = "Alle"
            .Columns(6).HeaderText = "Giorno"
            .Columns(7).HeaderText = "Settore/Zona"
            .Columns(8).HeaderText = "Prezzo"
            .Columns(9).HeaderText = "Prezzo fisso"

            .Columns(0).Width = 40
            .Columns(1).Width = 250
            .Columns(2).Width = 45
            .Columns(3).Width = 130
            .Columns(4).Width = 60
            .Columns(5).Width = 60
            .Columns(6).Width = 150
            .Columns(7).Width = 150
            .Columns(8).Width = 90

            .Columns(3).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' The price column takes whatever width is left over after the fixed-width columns.
            .Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .MultiSelect = False

            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)

            .ResumeLayout()
            If Not IsNothing(bSommaWidth) Then
                ' Sums the widths of the visible columns. At the set widths that is
                ' 40+250+45+60+60+150+150+90 = 845, but the Fill price column can make the total
                ' larger.
                Return .Columns.GetColumnsWidth(DataGridViewElementStates.Visible)
            Else : Return 0
            End If

        End With
    End Function
    ''' <summary>
    ''' Expects the 11-column layout from DisegnaGrigliaDettagliPrenotazione. It loads the articles
    ''' of one booking joined with their price-list rows. Each b-prefixed flag from the price list
    ''' decides whether the matching value is shown or left blank. When the query returns no rows,
    ''' the grid keeps what it had.
    ''' </summary>
    Public Sub CaricaGrigliaDettagliPrenotazione(ByRef ms As DataGridView, ByRef idpren As Int32, ByRef altezzaRiga As Int16)
        Dim nRiga As Int16
        Dim ms1 As DataGridView = ms
        With ms1
            .SuspendLayout()
            Dim query As String = "SELECT tblPrenotazioniArticoli.idlistino, tblPrenotazioniArticoli.descrizione, tblPrenotazioniArticoli.nquant," &
            " tblPrenotazioniArticoli.Prezzo, tblPrenotazioniArticoli.idpren, tblListino.ore, tblListino.idfascia, tblListino.idformula," &
            " tblListino.giorno, tblListino.idsettore, tblListino.bore, tblListino.bfascia, tblListino.bformula, tblListino.bgiorno," &
            " tblListino.bsettore, tblListino.bpacco, tblListino.bprezzofisso, tblPrenotazioniArticoli.dalle, tblPrenotazioniArticoli.alle" &
    " FROM tblPrenotazioniArticoli INNER JOIN tblListino ON tblPrenotazioniArticoli.idlistino = tblListino.idlistino" &
            " WHERE tblPrenotazioniArticoli.idpren=" & idpren

            Dim rs As New DataSet
            If bNotDatasetEof(rs, query, strConn, Nothing) Then

                ' Rows are created up front so that nRiga can address each one by index as the
                ' loop goes.
                .RowCount = rs.Tables(0).Rows.Count
                If altezzaRiga = 0 Then altezzaRiga = 40
                .RowTemplate.Height = altezzaRiga
                nRiga = 0
                For Each r As System.Data.DataRow In rs.Tables(0).Rows
                    .Item(0, nRiga).Value = r("nquant")
                    .Item(1, nRiga).Value = r("descrizione")
                    .Item(2, nRiga).Value = IIf(r("bore"), r("ore"), "")
                    ' Each row with a time band runs a separate lookup through getCampoDaRs,
                    ' formatted with getStrFormatoFascia. The result goes to the hidden column 3.
                    .Item(3, nRiga).Value = IIf(r("bfascia"), getCampoDaRs("tblFasceOrarie", "id=" & r("idfascia"), getStrFormatoFascia(), Nothing, Nothing), "")
                    .Item(4, nRiga).Value = r("dalle")
                    .Item(5, nRiga).Value = r("alle")
                    ' When bgiorno is set, the weekday number is turned into a name with Monday as
                    ' day 1, so giorno 1 gives Monday. Otherwise column 6 shows the formula
                    ' description when bformula is set, and is blank when it is not.
                    If r("bgiorno") Then
                        .Item(6, nRiga).Value = WeekdayName(r("giorno"), False, FirstDayOfWeek.Monday)
                    Else
                        .Item(6, nRiga).Value = If(r("bformula"), getCampoDaRs("tblFormule", "id=" & r("idformula"), "descrizione", Nothing, Nothing), "")
                    End If

                    .Item(7, nRiga).Value = IIf(r("bsettore"), getCampoDaRs("tblSettori", "idsettore=" & r("idsettore"), "descrizione", Nothing, Nothing), "")
                    ' A zero price is shown as the text OMAGGIO instead of a formatted amount.
                    If r("prezzo") = "0" Then
                        .Item(8, nRiga).Value = "OMAGGIO"
                    Else
                        .Item(8, nRiga).Value = FormattaInEuro(r("Prezzo"))
                    End If
                    ' Column 9 holds a real Boolean, not display text. Column 10 holds idlistino
                    ' so code can find the price-list row behind a grid row.
                    .Item(9, nRiga).Value = (IIf(r("bprezzofisso"), True, False))
                    .Item(10, nRiga).Value = r("idlistino")

                    nRiga += 1
                Next
                rs.Clear()
            End If


            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' The article column is sized from the grid's current width minus 150, so the grid should
    ''' already have its final size when this runs. Both columns are read-only.
    ''' </summary>
    Public Sub DisegnaGrigliaQuantitaPacchetto(ByRef grid As DataGridView)
        With grid
            .SuspendLayout()
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .MultiSelect = False
            .Rows.Clear()
            .RowCount = 0
            .ColumnCount = 2

            .Columns(0).HeaderText = "Articolo"
            .Columns(0).Width = .Width - 150
            .Columns(0).ReadOnly = True
            .Columns(1).HeaderText = "Quantità"
            .Columns(1).Width = 80
            .Columns(1).ReadOnly = True
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .ResumeLayout()
        End With
    End Sub
    ''' <summary>
    ''' Splits strArticoli on "+" and strQuantita on ";" and pairs them by index, so "A + B" with
    ''' "2;3" gives rows (A, 2) and (B, 3). An empty strQuantita gives each article a quantity of 1.
    ''' Rows are appended, so earlier rows stay unless bDisegna rebuilds the layout first.
    ''' </summary>
    Public Sub CaricaGrigliaQuantitaPacchetto(ByVal grid As DataGridView, ByVal strArticoli As String, ByVal strQuantita As String, Optional bDisegna As Boolean = False)
        If bDisegna = True Then
            DisegnaGrigliaQuantitaPacchetto(grid)
        End If
        With grid
            .SuspendLayout()
            .RowHeadersVisible = False
            Dim arr As String() = Split(strArticoli, "+")
            Dim quantita() As String = Split(strQuantita, ";")
            ' Split of an empty string returns one empty element, so an empty strArticoli still
            ' adds one blank row. A non-empty strQuantita needs at least as many items as there
            ' are articles.
            For nIndice As Int16 = 0 To UBound(arr)
                If strQuantita = "" Then
                    .Rows.Add(Trim(arr(nIndice)), "1")
                Else
                    .Rows.Add(Trim(arr(nIndice)), quantita(nIndice))
                End If

                ' The height is set on each row here because these rows are added one at a time
                ' after the layout was built.
                .Rows(.RowCount - 1).Height = 40
            Next
            Erase arr
            .ClearSelection()
            ' Fill is applied last, so it overrides the fixed widths from
            ' DisegnaGrigliaQuantitaPacchetto.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ResumeLayout()
        End With
    End Sub


    ''' <summary>
    ''' Has two shapes. With nQuant Nothing it is a single fill column with no rows, used to show an
    ''' empty result. Otherwise it creates nQuant rows and either 8 columns (bPrenotazione: one
    ''' price, hidden 6 and 7) or 9 columns (three prices and a fixed-price flag, hidden 7 and 8).
    ''' The hidden columns receive ids from the CaricaListinoArticolo overloads.
    ''' </summary>
    Public Sub DisegnaGrigliaListino(ByRef ms As DataGridView, bPrenotazione As Boolean, Optional nQuant As Object = Nothing, Optional ByVal altezzaRighe As Integer = 0)
        Dim ms1 As DataGridView = ms
        With ms1
            .SuspendLayout()
            .Cursor = Cursors.Hand
            .Rows.Clear()
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            If altezzaRighe = 0 Then altezzaRighe = 40
            .RowTemplate.Height = altezzaRighe
            If IsNothing(nQuant) Then
                .RowCount = 0
                ' Setting ColumnCount to 1 removes any extra columns left by an earlier, wider
                ' layout.
                .ColumnCount = 1
                .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                ' nQuant is the number of result rows from the caller. The rows are created here
                ' so that the loaders can fill them by index.
                .RowCount = CType(nQuant, Int32)
                .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .RowHeadersVisible = False

                If bPrenotazione Then
                    .ColumnCount = 8
                    .Columns(5).HeaderText = "Prezzo"
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                Else
                    .ColumnCount = 9

                    .Columns(5).HeaderText = "Prz B/M/A"
                    .Columns(6).HeaderText = "Prz. fisso"
                    .Columns(6).Width = 50
                    .Columns(7).Visible = False
                    .Columns(8).Visible = False
                End If
                .Columns(0).HeaderText = "Articolo"
                .Columns(1).HeaderText = "Ore"
                .Columns(2).HeaderText = "Fascia"
                .Columns(3).HeaderText = "Giorno"
                .Columns(4).HeaderText = "Settore/Zona"

                .Columns(0).Width = 200
                .Columns(1).Width = 45
                .Columns(2).Width = 100
                .Columns(3).Width = 130
                .Columns(4).Width = 130
                .Columns(5).Width = 70

            End If
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .ResumeLayout()
        End With
    End Sub
    ''' <summary>
    ''' Shows the price list of an article over a date range in the 8-column booking shape, with
    ''' column 7 holding idlistino. Without bDisegna the loop runs over the rows the grid already
    ''' has, so that count must match the query's row count, because nRis walks the data rows in
    ''' step with nRiga. With no data the grid is reset to the empty single-column shape.
    ''' </summary>
    Public Sub CaricaListinoArticolo(ByRef ms As DataGridView, dataDa As DateTime, dataA As DateTime,
                                     strFiltri As String, idlistinoattivo As String, idarticolo As String, nBassa As Int16, nMedia As Int16, nAlta As Int16, Optional ByVal bDisegna As Boolean = False, Optional ByVal altezzaRighe As Int16 = 0)
        Dim sql As String = getQueryListinoArticolo(idarticolo, idlistinoattivo, dataDa, dataA, strFiltri)

        Dim rs As New DataSet
        If bNotDatasetEof(rs, sql, strConn, Nothing) Then
            With ms
                .SuspendLayout()

                ' With bDisegna and, for example, 5 result rows, the layout creates exactly 5 rows
                ' for the loop below.
                If bDisegna Then DisegnaGrigliaListino(ms, True, rs.Tables(0).Rows.Count, altezzaRighe)
                ' altezzaRighe is ByVal here, so the default of 40 only applies inside this call.
                If altezzaRighe = 0 Then altezzaRighe = 40
                .RowTemplate.Height = altezzaRighe

                Dim nRis As Integer = 0
                For nRiga As Integer = 0 To .RowCount - 1

                    .Rows(nRiga).Cells(0).Value = rs.Tables(0).Rows.Item(nRis)("articoli")
                    ' Zero or negative hours are shown blank.
                    .Rows(nRiga).Cells(1).Value = IIf(rs.Tables(0).Rows.Item(nRis)("ore") > 0, rs.Tables(0).Rows.Item(nRis)("ore"), "")
                    ' A time band that trims to "-" means no band and is shown blank.
                    .Rows(nRiga).Cells(2).Value = IIf(Trim(rs.Tables(0).Rows.Item(nRis)("fascia")) = "-", "", rs.Tables(0).Rows.Item(nRis)("fascia"))
                    ' A giorno of 0 means no weekday, so the formula description is shown.
                    ' Otherwise the weekday name is shown in upper case, with Monday as day 1.
                    If rs.Tables(0).Rows.Item(nRis)("giorno") = 0 Then
                        .Rows(nRiga).Cells(3).Value = rs.Tables(0).Rows.Item(nRis)("descrizione")
                    Else
                        .Rows(nRiga).Cells(3).Value = UCase(WeekdayName(rs.Tables(0).Rows.Item(nRis)("giorno"), False, FirstDayOfWeek.Monday))
                    End If
                    ' Each row with a sector runs its own lookup, limited to the current
                    ' nTabSelezionato. A sector of 0 gives a blank cell.
                    If rs.Tables(0).Rows.Item(nRis)("idsettore") <> 0 Then
                        .Rows(nRiga).Cells(4).Value = getCampoDaRs("tblSettori", "idsettore=" & rs.Tables(0).Rows.Item(nRis)("idsettore") & " and nTab=" & nTabSelezionato, "descrizione", Nothing, Nothing)
                    Else
                        .Rows(nRiga).Cells(4).Value = ""
                    End If

                    ' The price depends on the start date and the three level values passed in,
                    ' worked out by getPrezzoArticolo from the whole data row.
                    .Rows(nRiga).Cells(5).Value = FormattaInEuro(getPrezzoArticolo(dataDa, nBassa, nMedia, nAlta, rs.Tables(0).Rows.Item(nRis)))

                    .Rows(nRiga).Cells(6).Value = IIf(rs.Tables(0).Rows.Item(nRis)("bprezzofisso"), "SI", "")
                    .Rows(nRiga).Cells(7).Value = rs.Tables(0).Rows.Item(nRis)("idlistino")

                    nRis += 1
                Next

                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                .ResumeLayout()
                rs.Clear()
            End With
        Else
            ' No rows: with nQuant omitted, the layout becomes a single empty column.
            DisegnaGrigliaListino(ms, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds its query inline and shows all three price levels per row. It returns without
    ''' touching the grid if there is no active price-list id, or no article id unless bStampa is
    ''' set. bStampa skips both the article filter and strFiltri, so every described row of the
    ''' price list is loaded.
    ''' </summary>
    Public Sub CaricaListinoArticolo(ByRef ms As DataGridView, strFiltri As String, idlistinoattivo As String, idarticolo As String,
                              Optional bStampa As Boolean = False, Optional ByVal bDisegna As Boolean = False)
        If String.IsNullOrEmpty(idlistinoattivo) Then Exit Sub
        If String.IsNullOrEmpty(idarticolo) And bStampa = False Then Exit Sub
        ' When a row has no time band, both format calls give empty text and Fascia comes out as "
        ' - ". The loop below blanks that value.
        Dim sql As String = "SELECT DISTINCT tblListino.descrizione as articoli, tblListino.ore, " &
                            "format(tblFasceOrarie.dalle,'hh:mm') & ' - ' & format(tblFasceOrarie.alle,'hh:mm') as Fascia, " &
                             "tblFormule.descrizione, tblListino.giorno, tblListino.idsettore, tblListino.prezzo1, tblListino.prezzo2, tblListino.prezzo3," &
                             " tblListino.bprezzofisso, tblListino.idlistino, tblListino.idarticolo " &
                            " FROM tblListaListini INNER JOIN (tblFormule RIGHT JOIN (tblFasceOrarie RIGHT JOIN tblListino ON tblFasceOrarie.id = tblListino.idfascia) ON tblFormule.id = tblListino.idformula) ON tblListaListini.id = tblListino.idrif " &
                            " WHERE tblListino.nTab=" & nTabSelezionato & " AND tblListino.descrizione<>'' "

        If bStampa = False Then
            ' idarticolo is a semicolon-separated list. Each non-empty id becomes a getStrInStr
            ' test on tblListino.idarticolo for the text "id;", with single quotes doubled. The
            ' tests are joined with " OR ", and getStringaSenzaFinale then removes the 4
            ' characters of the last " OR " before closing the bracket. For example, "12;15" gives
            ' tests for '12;' and '15;'.
            Dim arr() As String = Split(idarticolo, ";")
            sql += " AND ("
            For nIndice As Int16 = 0 To UBound(arr)
                If Not arr(nIndice) = "" Then sql += getStrInStr("tblListino.idarticolo", "'" & arr(nIndice).Replace("'", "''") & ";'") + " OR "
            Next
            sql = getStringaSenzaFinale(sql, 4) + ")" + strFiltri
            Erase arr

        End If
        ' Val turns the active list id into a number, so text that is not numeric becomes 0.
        sql += " AND idrif=" & Val(idlistinoattivo) & " ORDER BY tblListino.descrizione, tblListino.ore, tblListino.giorno, tblFormule.descrizione"

        Dim rs As New DataSet
        If bNotDatasetEof(rs, sql, strConn, Nothing) Then

            With ms
                .SuspendLayout()

                ' Uses the 9-column layout with 60-pixel rows, tall enough for the three price
                ' lines written below.
                If bDisegna Then DisegnaGrigliaListino(ms, False, rs.Tables(0).Rows.Count, 60)

                Dim nRis As Integer = 0
                For nRiga As Int16 = 0 To .RowCount - 1
                    ' Wrapping lets the CRLF-separated prices in column 5 show on separate lines.
                    .Rows(nRiga).DefaultCellStyle.WrapMode = DataGridViewTriState.True

                    .Rows(nRiga).Cells(0).Value = rs.Tables(0).Rows.Item(nRis)("articoli")
                    .Rows(nRiga).Cells(1).Value = IIf(rs.Tables(0).Rows.Item(nRis)("ore") > 0, rs.Tables(0).Rows.Item(nRis)("ore"), "")
                    .Rows(nRiga).Cells(2).Value = IIf(Trim(rs.Tables(0).Rows.Item(nRis)("fascia")) = "-", "", rs.Tables(0).Rows.Item(nRis)("fascia"))
                    If rs.Tables(0).Rows.Item(nRis)("giorno") = 0 Then
                        .Rows(nRiga).Cells(3).Value = rs.Tables(0).Rows.Item(nRis)("descrizione").ToString
                    Else
                        .Rows(nRiga).Cells(3).Value = UCase(WeekdayName(rs.Tables(0).Rows.Item(nRis)("giorno"), False, FirstDayOfWeek.Monday))
                    End If
                    If rs.Tables(0).Rows.Item(nRis)("idsettore") <> 0 Then
                        .Rows(nRiga).Cells(4).Value = getCampoDaRs("tblSettori", "idsettore=" & rs.Tables(0).Rows.Item(nRis)("idsettore") & " and nTab=" & nTabSelezionato, "descrizione", Nothing, Nothing)
                    Else
                        .Rows(nRiga).Cells(4).Value = ""
                    End If
                    ' The three price levels are stacked in one cell, separated by CRLF.
                    .Rows(nRiga).Cells(5).Value = FormattaInEuro(rs.Tables(0).Rows.Item(nRis)("prezzo1")) + vbCrLf + FormattaInEuro(rs.Tables(0).Rows.Item(nRis)("prezzo2")) + vbCrLf + FormattaInEuro(rs.Tables(0).Rows.Item(nRis)("prezzo3"))
                    .Rows(nRiga).Cells(6).Value = IIf(rs.Tables(0).Rows.Item(nRis)("bprezzofisso"), "SI", "")
                    ' In this overload column 7 holds idarticolo and column 8 holds idlistino. In
                    ' the other overload column 7 holds idlistino.
                    .Rows(nRiga).Cells(7).Value = rs.Tables(0).Rows.Item(nRis)("idarticolo")
                    .Rows(nRiga).Cells(8).Value = rs.Tables(0).Rows.Item(nRis)("idlistino")

                    nRis += 1
                Next
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ResumeLayout()
                rs.Clear()
            End With
        Else
            ' No rows: the 9-column layout with a single empty row.
            DisegnaGrigliaListino(ms, False, 1)

        End If
    End Sub

    ''' <summary>
    ''' Builds a map of square 40x40 cells. With bAzzera the grid is rebuilt with nRigheMappa rows
    ''' and nCols columns. Without it, the existing rows and columns are kept, only row heights are
    ''' reset, and nCols is ignored. Column widths and value types are set again in both cases.
    ''' </summary>
    Public Sub DisegnaGrigliaMappaAccessori(ByRef grid As DataGridView, nCols As Int32, Optional ByVal bAzzera As Boolean = True)
        With grid
            .SuspendLayout()
            If bAzzera Then .Rows.Clear()
            ' Assigning Nothing gives Color.Empty, which clears the template's own selection
            ' colors so selected cells fall back to the inherited style.
            .RowTemplate.DefaultCellStyle.SelectionBackColor = Nothing
            .RowTemplate.DefaultCellStyle.SelectionForeColor = Nothing
            .ColumnHeadersVisible = False
            If bAzzera Then
                .RowTemplate.Height = 40
                .RowCount = nRigheMappa
                .ColumnCount = nCols
            Else
                For Each r As DataGridViewRow In .Rows
                    r.Height = 40
                Next
            End If
            For Each c As DataGridViewColumn In .Columns
                c.ValueType = GetType(DataGridViewImageCell)
                c.Width = 40
            Next
            .ResumeLayout()
        End With
    End Sub
    ''' <summary>
    ''' Ten columns; columns 0, 1, 6 and 9 are hidden and keep ids and texts for code. The rows
    ''' themselves are added by AggiungiAGrigliaSelezione, called from CaricaGrigliaSelezionePosti.
    ''' </summary>
    Public Sub DisegnaGrigliaSelezionePosti(ByRef grid As DataGridView, Optional ByVal altezzaRighe As Int16 = 0)
        With grid
            .SuspendLayout()
            .Rows.Clear()
            If altezzaRighe = 0 Then altezzaRighe = 40
            .RowTemplate.Height = altezzaRighe
            .RowCount = 0
            .ColumnCount = 10

            .Columns(0).HeaderText = "id"
            .Columns(1).HeaderText = "Descrizione articolo"
            .Columns(2).HeaderText = "Articolo"
            .Columns(3).HeaderText = "Dalle"
            .Columns(4).HeaderText = "Alle"
            .Columns(5).HeaderText = "Settore/Zona"
            .Columns(6).HeaderText = "idarticolo"
            .Columns(7).HeaderText = "Posto"
            .Columns(8).HeaderText = "Utilizzato da"
            .Columns(9).HeaderText = "Referente economico alternativo"

            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Width = 200
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 150
            .Columns(6).Visible = False
            .Columns(7).Width = 50
            .Columns(8).Width = 220
            .Columns(9).Visible = False


            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' DisplayIndex only moves column 7 on screen, to fourth position. Code still reads and
            ' writes it as column 7.
            .Columns(7).DisplayIndex = 3
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            .Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Clears the rows but keeps the columns, so DisegnaGrigliaSelezionePosti must have run first.
    ''' It joins the booking's seats with its articles on idlistino, idpren and bOmaggio, limited to
    ''' booking id and nTabSelezionato. For each result row it records an entry in ricevuta and
    ''' hands the row's values to AggiungiAGrigliaSelezione, which adds the grid rows.
    ''' </summary>
    Public Sub CaricaGrigliaSelezionePosti(ByRef grid As DataGridView, ByRef id As Int32)
        ricevuta = New List(Of ST_RIC.RigaRicevuta)
        With grid
            .SuspendLayout()
            .Rows.Clear()
            Dim sql As String = "SELECT DISTINCT tblPrenotazioniArticoli.nquant, tblPrenotazioniArticoli.dalle, " &
                "tblPrenotazioniArticoli.alle, tblPrenotazioniArticoli.descrizione, tblPrenotazioniArticoli.idlistino, " &
                "tblPrenotazioniArticoli.bOmaggio, tblPrenotazioniArticoli.prezzo, tblPrenotazioniPosti.idarticolo, " &
                "tblArticoliPrenotazione.descrizione As Articolo " &
 " FROM tblArticoliPrenotazione INNER JOIN (tblPrenotazioniPosti INNER JOIN tblPrenotazioniArticoli ON (tblPrenotazioniPosti.idlistino = tblPrenotazioniArticoli.idlistino) " &
 "AND (tblPrenotazioniPosti.idpren = tblPrenotazioniArticoli.idpren) AND (tblPrenotazioniPosti.bOmaggio = tblPrenotazioniArticoli.bOmaggio)) " &
            "ON tblArticoliPrenotazione.idaccessorio = tblPrenotazioniPosti.idarticolo " &
            "WHERE tblPrenotazioniPosti.idpren = " & id & " And tblPrenotazioniArticoli.idpren = " &
                "" & id & " AND tblArticoliPrenotazione.nTab = " & nTabSelezionato &
            " ORDER BY tblArticoliPrenotazione.descrizione"
            Dim rs As New DataSet

            If bNotDatasetEof(rs, sql, strConn, Nothing) Then
                For Each r As DataRow In rs.Tables(0).Rows
                    ' CUInt throws OverflowException for a negative id or quantity, so such a row
                    ' stops the loading.
                    singolaRiga.idListino = CUInt(r("idlistino").ToString)
                    singolaRiga.descrArticolo = r("articolo").ToString
                    singolaRiga.nquantita = CUInt(r("nquant"))
                    ' Each entry starts with seat 0 and its own empty occupant list.
                    singolaRiga.posto = 0
                    singolaRiga.prezzo = CDbl(r("prezzo"))
                    singolaRiga.idOccupanti = New List(Of Int32)
                    AggiungiAGrigliaSelezione(r("nquant").ToString, r("descrizione").ToString, r("idlistino").ToString, r("dalle").ToString,
                                                          r("alle").ToString, "", grid, id, "", r("idarticolo").ToString, r("bOmaggio").ToString, r("articolo").ToString)
                    ' ricevuta ends up with one entry per query row, in the description order set
                    ' by the query.
                    ricevuta.Add(singolaRiga)

                Next
                rs.Clear()
            End If
            ' Removes a blank last row. Nothing compares equal to "" in VB, so a cell that was
            ' never set is removed as well.
            If .RowCount > 0 Then
                If .Item(0, .RowCount - 1).Value = "" Then
                    .Rows.RemoveAt(.RowCount - 1)
                End If
            End If
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Builds its own four columns and then fills them from getQueryListini. When a ComboBox is
    ''' passed, it is filled from the same query and gets a placeholder at index 0, which moves the
    ''' entries added by VisualizzaInCombo down by one position.
    ''' </summary>
    Public Sub CaricaGrigliaListini(ByRef ms As DataGridView, Optional ByRef cmb As ComboBox = Nothing)
        With ms
            .SuspendLayout()
            .RowCount = 0
            .ColumnCount = 4
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Width = 50
            .Columns(1).Width = 600
            .Columns(2).Width = 140
            .Columns(3).Width = 80

            .Columns(0).HeaderText = "N°"
            .Columns(1).HeaderText = "Nome listino"
            .Columns(2).HeaderText = "Data creazione"
            .Columns(3).HeaderText = "In uso"
            .RowTemplate.Height = 50
            Dim sql As String = getQueryListini()
            If Not IsNothing(cmb) = True And Not cmb Is Nothing Then
                VisualizzaInCombo(cmb, sql, "descrizione", Nothing)
                cmb.Items.Insert(0, "- Seleziona un listino -")

            End If

            Dim rs As New DataSet
            If bNotDatasetEof(rs, sql, strConn, Nothing) Then
                ' One grid row per listino. Columns hold id, name, formatted creation date, and an
                ' X when the list is in use.
                .RowCount = rs.Tables(0).Rows.Count
                Dim number As Integer = 0
                For nRiga As Int16 = 0 To .RowCount - 1

                    .Item(0, nRiga).Value = rs.Tables(0).Rows(number)("id")
                    .Item(1, nRiga).Value = rs.Tables(0).Rows(number)("descrizione")
                    .Item(2, nRiga).Value = getFormatoData(rs.Tables(0).Rows(number)("datacreazione"), Nothing)
                    .Item(3, nRiga).Value = IIf(rs.Tables(0).Rows(number)("bAttivo"), "X", "")
                    number += 1
                Next
                rs.Clear()
            End If
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Clears the selection so no listino appears selected after loading.
            .ClearSelection()
            .ResumeLayout()

        End With
    End Sub

    ''' <summary>
    ''' One fill column with a header chosen by the caller. Rows added later take the 40-pixel
    ''' template height.
    ''' </summary>
    Public Sub DisegnaGrigliaOccupanti(ByRef grid As DataGridView, Optional ByVal testoColonna As String = "Elenco occupanti")
        With grid
            .Rows.Clear()
            .RowCount = 0
            .ColumnCount = 1
            .Columns(0).HeaderText = testoColonna
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .RowHeadersVisible = False
            .RowTemplate.Height = 40
        End With
    End Sub
End Module
