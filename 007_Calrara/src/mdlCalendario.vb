''' <summary>
''' Draws a planner grid with one row per month and day columns 1 to 31, and tracks which days are
''' selected. A row's 1-based number is its month plus 12 for each year after the start year.
''' getRigaCalendarioDaData and RicavaMeseAnnoSelezionato convert in both directions. A selected day
''' takes colGiornoSelezionato, or colGiornoSelezionatoDomenica on Sundays. ColoraCellaSelezionata
''' reads the cell colour to decide whether a click selects or deselects, and the chosen dates are
''' kept in ArrayLists.
''' </summary>
Module mdlCalendario

    ''' <summary>
    ''' Days toggled in ColoraCellaSelezionata; the list must exist before the first click.
    ''' </summary>
    Public arrGiorni As ArrayList

    Public arrGiorniBkup As ArrayList

    Public dMin As Date = Now

    Public dMax As Date = Now

    ''' <summary>
    ''' Creates 12 rows for each calendar year from dataDa through dataA, a header column and 31 day
    ''' columns. Sizes of zero fall back to height 30, header width 100, and day width equal to the
    ''' grid width divided over 31 columns minus 5. The defaults are written back through ByRef.
    ''' </summary>
    Private Sub InizializzaGrigliaCalendario(ByRef grid As DataGridView, ByVal dataDa As Date, ByVal dataA As Date, ByRef wHeader As Integer, ByRef wCells As Integer, ByRef hCells As Integer)

        With grid

            .Rows.Clear()

            If hCells = 0 Then hCells = 30

            .RowTemplate.Height = hCells

            .RowCount = 12 * (DateDiff(DateInterval.Year, dataDa, dataA) + 1)

            .ColumnCount = 32

            ImpostaPermessiUtenteGriglia(grid, False, False, False, False, False, False, False)

            .MultiSelect = False

            .SelectionMode = DataGridViewSelectionMode.CellSelect

            If wHeader = 0 Then wHeader = 100

            If wCells = 0 Then wCells = CInt((.Width / (.ColumnCount - 1)) - 5)

            .Columns(0).Width = wHeader

            .Columns(0).MinimumWidth = wHeader

            For n As Short = 1 To .ColumnCount - 1

                .Columns(n).MinimumWidth = wCells

                .Columns(n).Width = wCells

            Next

            ' When dataA falls in the year before dataDa, the count computed above is 0; this line
            ' still gives one full year of rows.
            If .RowCount < 12 Then .RowCount = 12

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        End With

    End Sub

    ''' <summary>
    ''' Writes the year and short month name in each header, alternating the green shade every 12
    ''' rows. Only the days each month has are numbered, so cells past month end stay empty.
    ''' Example: row index 12 opens the second block, so anno becomes the next year and mese 0 is
    ''' shown as month 1. Day cells start white, or pink on Sundays.
    ''' </summary>
    Public Sub DisegnaGrigliaCalendario(ByRef grid As DataGridView, ByVal dataDa As Date, ByVal dataA As Date, Optional ByVal wHeader As Integer = 0, Optional ByVal wCells As Integer = 0, Optional ByVal hCells As Integer = 0)

        Dim i As Short

        Dim j As Short

        Dim mese As Short

        Dim anno As Short = CShort(dataDa.Year)

        With grid

            .SuspendLayout()

            InizializzaGrigliaCalendario(grid, dataDa, dataA, wHeader, wCells, hCells)

            Dim nRiga As Short = 0

            For i = 0 To .RowCount - 1

                mese = i

                If i >= 12 Then

                    If i Mod 12 = 0 Then

                        nRiga += 1

                        anno += 1

                    End If

                    mese = CShort(i - (12 * nRiga))

                End If

                If nRiga Mod 2 = 0 Then
                    .Item(0, i).Style.BackColor = Color.LightGreen
                Else
                    .Item(0, i).Style.BackColor = Color.Lime
                End If


                .Item(0, i).Value = anno & Space(1) & UCase(MonthName(CInt(mese + 1), True))

                For j = 1 To DateTime.DaysInMonth(anno, mese + 1)

                    .Item(j, i).Value = j

                    .Item(j, i).Style.BackColor = getColoreCellaCalendario(ConvertiDataOra(j & "/" & CStr(mese + 1) & "/" & anno), False)

                Next


            Next

            .Rows(Month(dataDa) - 1).Selected = True

            .ResumeLayout()

        End With

    End Sub

    ''' <summary>
    ''' ByRef lets a Nothing list be replaced by a new one the caller sees; an existing list is
    ''' cleared in place instead.
    ''' </summary>
    Public Sub inizializzaArrayList(ByRef vt As ArrayList)

        If vt IsNot Nothing Then

            vt.Clear()

        Else

            vt = New ArrayList

        End If

    End Sub

    ''' <summary>
    ''' Reads a booking's dates in order from the shared rs into vt and paints each one on the grid
    ''' if a grid is given. Rows are counted from the first booked date, so the grid must start in
    ''' that date's year. If there are no dates, the method returns at once and vt keeps its old
    ''' contents.
    ''' </summary>
    Public Sub getGiorniPrenotati(ByVal idpren As Integer, ByRef vt As ArrayList, Optional ByRef grid As DataGridView = Nothing, Optional ByVal bLasciaApertaConnessione As Boolean = False, Optional ByVal bColoreParticolare As Boolean = False)

        Dim strSql As String = "Select data from tblPrenotazioniDate where idpren=" & idpren & " order by data"

        If bRsEOF(strSql, False) Then Exit Sub

        Dim d As Date = Nothing
        Dim dataInizio As Date = CDate(rs.Fields("data").Value)
        Dim riga As Short = 0
        Dim n As Short = 0
        With rs
            Dim strColore As Color = getColoreVettore(n)

            inizializzaArrayList(vt)

            Do Until .EOF

                d = CDate(.Fields("data").Value)

                vt.Add(d)

                If grid IsNot Nothing Then

                    riga = CShort(getRigaCalendarioDaData(dataInizio, d) - 1)

                    If grid.RowCount > riga Then

                        If bColoreParticolare Then

                            grid.Item(d.Day, riga).Style.BackColor = strColore

                        Else

                            grid.Item(d.Day, riga).Style.BackColor = getColoreGiornoCalendario(d)

                        End If

                    End If

                End If

                .MoveNext()

            Loop

            If bLasciaApertaConnessione = False Then chiudiConnessione(False)

        End With

    End Sub

    Public Function getColoreGiornoCalendario(ByVal data As Date) As Color

        If data.Date.DayOfWeek = DayOfWeek.Sunday Then

            Return colGiornoSelezionatoDomenica

        Else

            Return colGiornoSelezionato

        End If

    End Function

    ''' <summary>
    ''' Repaints each date in vt at the row it takes relative to dataDa.
    ''' </summary>
    Public Sub setGiorniSelezionatiInGriglia(ByVal dataDa As Date, ByVal vt As ArrayList, ByRef grid As DataGridView)

        If vt Is Nothing Then Exit Sub

        With grid

            For Each d As Date In vt

                .Item(d.Day, getRigaCalendarioDaData(dataDa, d) - 1).Style.BackColor = getColoreGiornoCalendario(d)

            Next
        End With

    End Sub

    ''' <summary>
    ''' Marks every day from dataDa to dataA and rebuilds vt. dataDa's row is its month minus 1, so
    ''' dataDa must fall in the grid's first year. Example: dataDa in November of Y and dataA on the
    ''' 5th of February of Y+1 give a last row of 2+12=14. Rows 12 to 14 then cover all of December
    ''' and January, and February days 1 to 5.
    ''' </summary>
    Public Sub ColoraPeriodoCalendario(ByRef dgv As DataGridView, ByVal dataDa As Date, ByVal dataA As Date, ByRef vt As ArrayList)

        If dgv.RowCount < 12 Then Exit Sub

        With dgv

            inizializzaArrayList(vt)

            If dataDa.Month = dataA.Month And dataDa.Year = dataA.Year Then

                Dim iA As Integer = dataA.Day

                Dim iD As Integer = dataDa.Day

                For n As Integer = iD To iA

                    If IsDate(n & "/" & dataDa.Month & "/" & dataDa.Year) Then

                        .Item(n, dataDa.Month - 1).Style.BackColor = getColoreGiornoCalendario(CDate(n & "/" & dataDa.Month & "/" & dataDa.Year))

                        vt.Add(ConvertiDataOra(n & "/" & dataDa.Month & "/" & dataDa.Year))

                    End If

                Next

            Else

                Dim iA As Integer = DateTime.DaysInMonth(dataDa.Year, dataDa.Month)

                For n As Integer = dataDa.Day To iA

                    If IsDate(n & "/" & dataDa.Month & "/" & dataDa.Year) Then

                        .Item(n, dataDa.Month - 1).Style.BackColor = getColoreGiornoCalendario(CDate(n & "/" & dataDa.Month & "/" & dataDa.Year))

                        vt.Add(ConvertiDataOra(n & "/" & dataDa.Month & "/" & dataDa.Year))

                    End If

                Next

                Dim rigaIniziale As Short = CShort(dataA.Month + (12 * DateDiff(DateInterval.Year, dataDa, dataA)))

                Dim nriga As Short = 0

                Dim nAnni As Short = 0

                Dim mese As Short = 0

                Dim anno As Short = 0

                For r As Integer = dataDa.Month + 1 To rigaIniziale

                    RicavaMeseAnnoSelezionato(CShort(r), dataDa, mese, anno)

                    nriga = CShort(r)

                    ' nriga folds r back to a month from 1 to 12, and RicavaMeseAnnoSelezionato
                    ' supplies the year.
                    If r > 12 Then

                        If r Mod 12 = 1 Then

                            nAnni += 1

                        End If

                        nriga = CShort(r - (12 * nAnni))

                    End If

                    Dim nIn As Integer

                    If r < rigaIniziale Then

                        nIn = DateTime.DaysInMonth(anno, nriga)

                    Else

                        nIn = dataA.Day

                    End If

                    For n As Integer = 1 To nIn

                        If IsDate(n & "/" & nriga & "/" & anno) Then

                            .Item(n, r - 1).Style.BackColor = getColoreGiornoCalendario(CDate(n & "/" & nriga & "/" & anno))

                            vt.Add(ConvertiDataOra(n & "/" & nriga & "/" & anno))

                        End If

                    Next

                Next

            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns the 1-based row number. Example: from year Y, a date in March of Y+1 gives 3+12=15,
    ''' which is grid index 14.
    ''' </summary>
    Public Function getRigaCalendarioDaData(ByVal dataIniziale As Date, ByVal dataSelezionata As Date) As Short

        Return CShort(dataSelezionata.Month + (12 * DateDiff(DateInterval.Year, dataIniziale, dataSelezionata)))

    End Function

    ''' <summary>
    ''' Multiples of 12 stay in the earlier block: row 12 gives Y and month 12, row 13 gives Y+1 and
    ''' month 1, and row 24 gives Y+1 and month 12.
    ''' </summary>
    Public Sub RicavaMeseAnnoSelezionato(ByVal rigaSelezionata As Short, ByVal dataIniziale As Date, ByRef mese As Short, ByRef anno As Short)

        mese = rigaSelezionata

        If rigaSelezionata Mod 12 = 0 Then

            anno = CShort(dataIniziale.Year + (rigaSelezionata \ 12) - 1)

        Else

            anno = CShort(dataIniziale.Year + (rigaSelezionata \ 12))

        End If

        If rigaSelezionata > 12 Then

            mese = CShort(rigaSelezionata - (12 * (anno - dataIniziale.Year)))

        End If

    End Sub

    ''' <summary>
    ''' nR is 0-based, so 1 is added before decoding it. Because the branch depends on the cell's
    ''' colour, colours and arrGiorni must stay in step. A selected cell returns to its plain colour
    ''' and its date is removed; any other cell is coloured and its date is added.
    ''' </summary>
    Public Sub ColoraCellaSelezionata(ByRef dgv As DataGridView, ByVal dataDa As Date, ByVal nC As Integer, ByVal nR As Integer)

        With dgv

            Dim cell As DataGridViewCell = .Item(nC, nR)

            With cell

                If String.IsNullOrEmpty(.Value) Then Exit Sub

                Dim anno As Integer = 0

                Dim mese As Integer = 0

                RicavaMeseAnnoSelezionato(CShort(nR + 1), dataDa, mese, anno)

                Dim data As Date = ConvertiDataOra(nC & "/" & mese & "/" & anno)

                If .Style.BackColor = colGiornoSelezionato Or .Style.BackColor = colGiornoSelezionatoDomenica Then

                    .Style.BackColor = getColoreCellaCalendario(data, False)

                    arrGiorni.Remove(data)

                Else

                    .Style.BackColor = getColoreCellaCalendario(data, True)

                    arrGiorni.Add(data)

                End If

            End With

        End With

    End Sub

    Private Function getColoreCellaCalendario(ByVal data As Date, ByVal bSelezionato As Boolean) As Color

        If bSelezionato = True Then

            Return getColoreGiornoCalendario(data)

        Else

            If data.DayOfWeek = DayOfWeek.Sunday Then

                Return colRosaFestivo

            Else

                Return Color.White

            End If


        End If

    End Function

End Module
