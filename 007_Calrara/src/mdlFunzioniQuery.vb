''' <summary>
''' Builds Access-style SQL text, with dates written between # marks, for booking occupancy and
''' activity calendars, and decides from the returned rows whether an item is taken in a given date
''' and time window. getQueryOccupazioni puts together the column list, the joins, the date-overlap
''' WHERE from getQueryDate, a tab filter and the tblPrenotazioniDate subquery.
''' getPostiOccupatiArticolo runs that query, tests each row with isArticoloOccupato and collects
''' the busy seats. When no tab list is passed, the filters use the shared nTabSelezionato value.
''' Only posto has its quotes doubled; ids, tab numbers and custom filters go into the SQL as
''' written.
''' </summary>
Module mdlFunzioniQuery
    Public Function getQueryOccupazioni(ByRef dataDa As Date, ByRef dataA As Date, Optional ByRef idarticolo As String = "", Optional ByRef posto As String = "", Optional ByRef filtroPersonale As String = "", Optional ByRef campoPersonale As String = "", Optional bSenzaPosto As Boolean = False, Optional orderPersonale As String = "", Optional nTab As String = "", Optional separatoreTab As String = ";") As String
        Dim strSelect As String = ""
        ' campoPersonale is placed between the fixed column list and FROM, so it needs its own
        ' leading comma.
        If campoPersonale <> "" Then
            strSelect = campoPersonale
        End If
        ' By default the query joins tblPrenotazioniPosti and returns one row per seat, with posto
        ' and idarticolo. With bSenzaPosto the seat table is left out and idarticolo comes from
        ' tblListino instead.
        If Not bSenzaPosto Then
            strSelect = "SELECT DISTINCT tblPrenotazioni.dal, tblPrenotazioni.al, tblPrenotazioniPosti.posto, tblPrenotazioniPosti.idarticolo, tblPrenotazioni.idpren, tblListino.ore, tblListino.idfascia, tblListino.idformula, tblListino.giorno, tblPrenotazioniArticoli.dalle, tblPrenotazioniArticoli.alle, tblFormule.lun, tblFormule.mar, tblFormule.mer, tblFormule.gio, tblFormule.ven, tblFormule.sab, tblFormule.dom " & strSelect & " FROM tblPrenotazioniArticoli INNER JOIN (tblFormule RIGHT JOIN ((tblListino INNER JOIN (tblPrenotazioni INNER JOIN tblPrenotazioniPosti ON tblPrenotazioni.idpren = tblPrenotazioniPosti.idpren) ON tblListino.idlistino = tblPrenotazioniPosti.idlistino) LEFT JOIN tblFasceOrarie ON tblListino.idfascia = tblFasceOrarie.id) ON tblFormule.id = tblListino.idformula) ON (tblPrenotazioniArticoli.idlistino = tblListino.idlistino) AND (tblPrenotazioniArticoli.idpren = tblPrenotazioni.idpren) "
        Else
            strSelect = "SELECT DISTINCT tblPrenotazioni.dal, tblPrenotazioni.al, tblPrenotazioni.idpren, tblListino.ore, tblListino.idfascia, tblListino.idformula, tblListino.giorno, tblPrenotazioniArticoli.dalle, tblPrenotazioniArticoli.alle, tblFormule.lun, tblFormule.mar, tblFormule.mer, tblFormule.gio, tblFormule.ven, tblFormule.sab, tblFormule.dom, tblListino.idarticolo " & strSelect & " FROM (tblPrenotazioniArticoli INNER JOIN (tblFormule RIGHT JOIN (tblListino LEFT JOIN tblFasceOrarie ON tblListino.idfascia = tblFasceOrarie.id) ON tblFormule.id = tblListino.idformula) ON tblPrenotazioniArticoli.idlistino = tblListino.idlistino) INNER JOIN tblPrenotazioni ON tblPrenotazioniArticoli.idpren = tblPrenotazioni.idpren "
        End If
        ' getQueryDate already opens with WHERE, so every condition added after it starts with
        ' AND.
        Dim strWhere As String = getQueryDate(dataDa, dataA)
        If idarticolo <> "" Then
            strWhere = strWhere & " AND tblPrenotazioniPosti.idarticolo=" & idarticolo
        End If
        If posto <> "" Then
            strWhere = strWhere & " AND tblPrenotazioniPosti.posto='" & Replace(posto, "'", "''") & "'"
        End If
        If filtroPersonale <> "" Then
            strWhere = strWhere & " AND " & filtroPersonale
        End If
        ' A tab list such as "1;3" becomes "( (tblPrenotazioni.nTab=1 AND tblListino.nTab=1) OR
        ' (tblPrenotazioni.nTab=3 AND tblListino.nTab=3) )". Empty entries, for example from a
        ' trailing separator, are skipped.
        If nTab = "" Then
            strWhere = strWhere & " AND tblPrenotazioni.nTab=" & nTabSelezionato & " AND tblListino.nTab=" & nTabSelezionato
        Else
            Dim Tab() As String = Split(nTab, separatoreTab)
            strWhere = strWhere & " AND ("
            Dim intUB As Integer = UBound(Tab)
            Dim i As Integer
            For i = 0 To intUB
                If Tab(i) <> "" Then
                    strWhere = strWhere & " (tblPrenotazioni.nTab=" & Tab(i) & " AND tblListino.nTab=" & Tab(i) & ") OR "
                End If
            Next
            ' The 4 passed here is the length of the trailing " OR " that the loop leaves after
            ' its last group.
            strWhere = getStringaSenzaFinale(strWhere, 4) & ")"
        End If
        ' On top of the dal/al overlap, the booking must also have at least one row in
        ' tblPrenotazioniDate whose date falls in the range.
        strWhere = strWhere & " AND " & getQueryDateSelezionateIDEsterno(dataDa, dataA)
        strSelect = strSelect & strWhere
        If orderPersonale = "" Then
            strSelect = strSelect & " ORDER BY tblPrenotazioni.dal"
        Else
            strSelect = strSelect & " ORDER BY " & orderPersonale
        End If

        Return strSelect
    End Function
    Public Function getQueryDateSelezionateIDEsterno(dataDa As Date, dataA As Date) As String
        Return " tblPrenotazioni.idpren IN (SELECT DISTINCT idpren FROM tblPrenotazioniDate WHERE " & getQueryDateSelezionateIDInterno(dataDa, dataA) & ") "
    End Function
    Public Function getQueryDateSelezionateIDInterno(dataDa As Date, dataA As Date) As String
        ' BETWEEN includes both ends, so bookings dated exactly on dataDa or dataA are kept.
        Return " data BETWEEN #" & getFormatoData(dataDa, True) & "# AND #" & getFormatoData(dataA, True) & "# "
    End Function
    Public Function getQueryDate(ByRef dataDa As Date, ByRef dataA As Date) As String
        Dim strDataDa As String = getFormatoData(dataDa, True)
        Dim strDataA As String = getFormatoData(dataA, True)
        ' A booking overlaps the range if it starts inside it, ends inside it, or spans all of it.
        ' For a range of the 10th to the 12th, a booking from the 8th to the 15th is caught only
        ' by the third test.
        Return " WHERE ((dal BETWEEN #" & strDataDa & "# AND #" & strDataA & "#) OR (al BETWEEN #" & strDataDa & "# AND #" & strDataA & "#) OR (dal <= #" & strDataDa & "# AND al >= #" & strDataA & "#)) "
    End Function
    Public Function getStrInStr(ByRef cercaIn As String, ByRef cosa As String) As String
        ' Both arguments are inserted as they are, so the caller passes column names or literals
        ' that are already quoted.
        Return "InStr(1, " & cercaIn & "," & cosa & ") <> 0"
    End Function
    Public Function getStrFormatoFascia() As String
        ' The expression reads tblFasceOrarie, so it only works in a query that joins that table,
        ' as getQueryOccupazioni does.
        Return "format(tblFasceOrarie.dalle,'hh:mm') & ' - ' & format(tblFasceOrarie.alle,'hh:mm') as Fascia"
    End Function
    Public Function isArticoloOccupato(dataDa As Date, dataA As Date, dalle As String, alle As String, nGiorni As Short, ByRef rsCorrente As DataRow) As Boolean
        ' When all four fields are zero, the row books the whole day every day, with no further
        ' checks.
        If rsCorrente("ore") = 0 And rsCorrente("idfascia") = 0 And rsCorrente("idformula") = 0 And rsCorrente("giorno") = 0 Then
            'Tutto il giorno occupato
            Return True
        End If

        Dim isOccupato As Boolean = False
        Dim creDa As Date

        ' The formula branch and the giorno branch both return on every path. So the hour check
        ' further down runs only for rows where idformula and giorno are both zero.
        If rsCorrente("idformula") <> 0 Then
            'Controllo occupazione formula
            If nGiorni >= 7 Then
                isOccupato = True
            Else
                'se qualche giorno del dalle cade in uno dei giorni della ricerca è occupata
                creDa = dataDa
                For i As Short = 1 To nGiorni
                    ' The flag column is found by the culture's abbreviated weekday name, which
                    ' has to match one of the lun…dom columns. For example, three days starting on
                    ' a Friday check Friday, Saturday and Sunday.
                    If rsCorrente(WeekdayName(Weekday(creDa, FirstDayOfWeek.Monday), True, FirstDayOfWeek.Monday)) Then
                        Return True
                    End If
                    creDa = DateAdd(DateInterval.Day, 1, creDa)
                Next
                Return False
            End If
        ElseIf rsCorrente("giorno") <> 0 Then
            'Controllo occupazione giorno
            Dim iDiff As Short
            Dim creW As Date
            ' This counts days inclusively, so Monday to Wednesday gives 3 and the same day gives 1.
            iDiff = DateDiff(DateInterval.Day, dataDa, dataA, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1
            creW = dataDa
            ' One week already covers every weekday, so longer ranges are cut to 7 steps.
            If iDiff > 7 Then
                iDiff = 7
            End If
            Dim i As Short
            For i = 1 To iDiff
                ' giorno holds the weekday number with Monday as 1 and Sunday as 7.
                If rsCorrente("giorno") = Weekday(creW, FirstDayOfWeek.Monday) Then
                    'Occupata il giorno DEL DALLE in settimana
                    Return True
                End If
                creW = DateAdd(DateInterval.Day, 1, creW)
            Next
            ' After a loop that runs to the end, i is iDiff+1, so this condition is always true
            ' here.
            If i > iDiff Then
                Return False
            End If
        End If

        ' At this point idformula and giorno are zero and the row is not all zeros, so ore or
        ' idfascia is non-zero.
        If rsCorrente("ore") <> 0 Or rsCorrente("idfascia") <> 0 Then
            'Tutto ciò che è occupato solo in determinate ore e mai tutto il giorno
            If rsCorrente("dalle") <> "" And rsCorrente("alle") <> "" Then
                'Fascia oraria in aggiunta a occupazione giorno o formula
                Dim cconv1 As Date
                Dim cconv2 As Date
                Dim cconv3 As Date
                Dim cconv4 As Date
                ' The requested times and the row's times are both turned into Date values so they
                ' can be compared.
                cconv1 = FormattaInOreMinuti(dalle, Nothing)
                cconv2 = FormattaInOreMinuti(alle, Nothing)
                cconv3 = ConvertiDataOra(rsCorrente("dalle"))
                cconv4 = ConvertiDataOra(rsCorrente("alle"))
                ' This is an overlap test with inclusive bounds. Booking 09:00–11:00 against a
                ' request for 10:30–12:00 matches the first test. A request for 11:00–12:00 also
                ' counts as busy because the ends touch.
                If (cconv1 <= cconv4 And cconv1 >= cconv3) Or (cconv2 <= cconv4 And cconv2 >= cconv3) Or (cconv1 <= cconv3 And cconv2 >= cconv4) Then
                    isOccupato = True
                Else
                    isOccupato = False
                End If
            Else
                'Esistono ore o fascia ma non il dalle e/o alle
                isOccupato = True
            End If
        End If

        isArticoloOccupato = isOccupato
    End Function
    Public Function getPostiOccupatiArticolo(idArt As String, idpren As Long, tipoArt As Integer, dal As Date, al As Date, dalle As String, alle As String) As String
        ' Only the date range and article id are passed, so the tab filter falls back to
        ' nTabSelezionato.
        Dim strSQL As String = getQueryOccupazioni(dal, al, idArt)
        Dim rs As DataSet = New DataSet
        ' If this returns False, the function returns an empty string without reading any rows.
        Dim bo As Boolean = bNotDatasetEof(rs, strSQL, strConn, Nothing)
        Dim strPosti As String
        Dim nGiorni As Long
        If bo Then
            strPosti = ""
            ' This counts days inclusively, the same way as in isArticoloOccupato, so a same-day
            ' range gives 1.
            nGiorni = DateDiff(DateInterval.Day, dal, al, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1
            For Each rw As DataRow In rs.Tables(0).Rows
                ' If dalle or alle is not a valid date, the current time is used in its place.
                If isArticoloOccupato(dal, al, IIf(IsDate(dalle), dalle, Now), IIf(IsDate(alle), alle, Now), nGiorni, rw) Then
                    ' Rows from the booking being edited (idpren) are skipped, and only rows of
                    ' the article type tipoArt count.
                    If rw("idpren") <> idpren And rw("idarticolo") = tipoArt Then
                        ' Each seat is stored as "-posto;". The delimiters stop "-1;" from
                        ' matching inside "-11;", so each seat appears once.
                        If Not strPosti.Contains("-" & rw("posto") & ";") Then
                            strPosti = strPosti & "-" & rw("posto") & ";"
                        End If
                    End If
                End If
            Next
            rs.Clear()
            getPostiOccupatiArticolo = strPosti
        Else
            getPostiOccupatiArticolo = ""
        End If

    End Function
    Public Function getQueryAttivitaCorrente(idsala As String, data As Date, strWhere As String) As String
        Dim dataNn As String = getFormatoData(data, True)
        ' Selects activities in room idsala on the weekday of data, from calendars whose validity
        ' period dal–al includes data, for the current nTabSelezionato.
        Dim strSQL As String = "SELECT DISTINCT tblCalendarioAttivita.daora, tblCalendarioAttivita.aora, tblAttivita.descrizione as attivita, tblAttivita.responsabile1, tblAttivita.responsabile2, tblAttivita.responsabile3, tblAttivita.id, tblAttivita.nMax, tblCalendari.descrizione as calendario FROM tblCalendari INNER JOIN (tblAttivita INNER JOIN (tblCalendarioValidita INNER JOIN tblCalendarioAttivita ON tblCalendarioValidita.idcalendario = tblCalendarioAttivita.idcalendario) ON tblAttivita.id = tblCalendarioAttivita.idattivita) ON tblCalendari.id = tblCalendarioValidita.idcalendario WHERE tblCalendarioValidita.idsala=" & idsala & " AND giorno=" & Weekday(data, FirstDayOfWeek.Monday) & " AND dal <= #" & dataNn & "# AND al >= #" & dataNn & "#  AND tblCalendarioAttivita.nTab=" & nTabSelezionato & " AND tblAttivita.nTab=" & nTabSelezionato & " AND tblCalendarioValidita.nTab=" & nTabSelezionato
        If Not String.IsNullOrEmpty(strWhere) Then
            ' strWhere is appended directly, so it must begin with " AND ".
            strSQL = strSQL & strWhere
        End If
        Dim str2 As String = " ORDER BY daora"
        Return strSQL & str2
    End Function
End Module
