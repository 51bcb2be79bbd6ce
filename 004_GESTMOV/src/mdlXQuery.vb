' Turns the user's movement filters, held in public module fields, into SQL WHERE text and SELECT
' queries for four kinds of movement: bookings, rentals, entries and activity enrolments. The
' Carica loaders run those queries through the shared recordsets and write one grid row per
' movement with ScriviInGriglia, which works out the outstanding balance and the
' DEBITO/SALDATO/CREDITO state. calcolaTotali adds each written row into the public running
' totals. The filter fields and idLstProgramma must be set before a loader runs, and the grid must
' already have the 15-column layout from disegnaGriglia, because the writers address cells by
' fixed column index. Other routines draw and fill single-movement detail grids and build UPDATE
' statements that mark movements as settled.
Imports ADODB

Module mdlXQuery

    Public nMov As Int16 ' 0 TUTTE     1 NON TERMINATA    2 TERMINATE
    Public nPagam As Int16 ' 0 TUTTE  1 SALDATE    2 DEBITI
    ''' <summary>
    ''' Read by strWhereTempo: 1 filters giornaliero, 2 filters periodo and 3 filters stagionale.
    ''' Zero, negative values and anything above 3 add no clause.
    ''' </summary>
    Public nTempo As Int16
    Public nTipoMov As Int16

    ''' <summary>
    ''' Read by strWhereTipoPrenotazione: 0 keeps unconfirmed bookings, 1 keeps confirmed ones. -1
    ''' or any other value adds no clause.
    ''' </summary>
    Public nTipoPren As Int16
    ''' <summary>
    ''' Read by strWhereTipoIngresso: 1 keeps entries with neither a card nor a fingerprint, 2 keeps
    ''' fingerprint entries, and any other value adds no clause.
    ''' </summary>
    Public nTipoIngresso As Int16
    ''' <summary>
    ''' Zero means "no client filter". Any other value becomes a cod_cli equality in strWhereCliente
    ''' and in the credit-movement queries.
    ''' </summary>
    Public codCliente As Long
    ''' <summary>
    ''' Bounds of the date filter built by strWhereData. Both ends are inclusive: for single-date
    ''' tables dataA is widened by one day.
    ''' </summary>
    Public dataDa As Date, dataA As Date
    ''' <summary>
    ''' When True, strWhereData returns an empty clause whatever tipo it is given, so the queries
    ''' ignore dataDa and dataA entirely.
    ''' </summary>
    Public bNonEseguireQueryData As Boolean

    ''' <summary>
    ''' Always added as an nTab equality by getStrWhere. It also restricts every acconto and abbuono
    ''' lookup and is written into hidden grid column 12.
    ''' </summary>
    Public idLstProgramma As Int16
    ''' <summary>
    ''' Written into column 13 ("Gestione") of every row produced by ScriviInGriglia.
    ''' </summary>
    Public strLstProgramma As String
    Public Const GRID_ROW_HEIGHT As Int16 = 40

    ''' <summary>
    ''' Running totals filled by calcolaTotali as each row is written. Nothing in this module sets
    ''' them back to zero, so a caller that reloads a grid must zero them first or the sums double.
    ''' </summary>
    Public totaleMovimenti As Double
    Public totaleSaldo As Double
    Public totaleAbbuono As Double

    ''' <summary>
    ''' Upper bound of the filter array in getStrWhere. VB bounds are inclusive, so the array has
    ''' slots 0 to 7: slot 0 is handled first and slots 1 to 7 are merged by the loop.
    ''' </summary>
    Public Const N_FILTRI_IMPOSTABILI As Int16 = 7

    ''' <summary>
    ''' One shared Font instance, assigned as DefaultCellStyle.Font by every grid-drawing routine
    ''' here.
    ''' </summary>
    Public fontGriglie As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular, GraphicsUnit.Point)

    ''' <summary>
    ''' Builds the complete WHERE text for one movement table from the module filter fields. tipo is
    ''' passed on to strWhereData (1 for dal/al interval tables, 2 for single-date tables). tipoMov
    ''' only decides whether the entry-type filter is added. strTbl is copied before use, so the
    ''' caller's variable is not changed by this function.
    ''' </summary>
    Public Function getStrWhere(ByRef strTbl As String, ByRef tipo As Int16, ByVal tipoMov As tipoMovimenti) As String

        ' Declared together with strWhere, so the array is String. Slots never assigned stay
        ' Nothing, and VB string comparison treats Nothing as "", so the loop skips them just like
        ' empty clauses.
        Dim vtQueryFiltro(N_FILTRI_IMPOSTABILI), strWhere As String, bAggiungiAND As Boolean
        Dim i As Int16, strTblNew As String

        strWhere = ""
        strTblNew = strTbl
        vtQueryFiltro(0) = strWhereMovimento(strTblNew)
        bAggiungiAND = False

        ' Only the first non-empty clause may carry WHERE. bAggiungiAND records whether one has
        ' been written, so each later clause is joined with AND instead.
        If vtQueryFiltro(0) <> "" Then
            strWhere &= "WHERE " & vtQueryFiltro(0)
            bAggiungiAND = True
        End If

        vtQueryFiltro(1) = strWherePagamento(strTblNew)
        vtQueryFiltro(2) = strWhereCliente(strTblNew)
        vtQueryFiltro(3) = strWhereData(strTblNew, tipo)
        vtQueryFiltro(4) = strWhereTempo(strTblNew)
        ' This clause is never empty because idLstProgramma is numeric, so the result always
        ' contains at least "WHERE <tbl>.nTab=<n>". Callers can therefore append " and ..."
        ' safely. Example: nMov=1, other filters off, idLstProgramma=3, table tblNoleggi gives
        ' "WHERE tblNoleggi.terminata=false AND tblNoleggi.nTab=3".
        vtQueryFiltro(5) = strTblNew & ".nTab" & "=" & idLstProgramma

        ' Only entries get an extra type filter, placed in slot 7. For the other types, slots 6
        ' and 7 stay empty and add nothing.
        Select Case tipoMov
            Case tipoMovimenti.INGRESSO
                vtQueryFiltro(7) = strWhereTipoIngresso(strTblNew)
            Case tipoMovimenti.NOLEGGIO
            Case tipoMovimenti.PRENOTAZIONE
                vtQueryFiltro(6) = ""
            Case tipoMovimenti.ISCRIZIONE_ATTIVITA

            Case Else

        End Select

        For i = 1 To N_FILTRI_IMPOSTABILI
            If vtQueryFiltro(i) <> "" Then
                If bAggiungiAND Then
                    strWhere &= " AND " & vtQueryFiltro(i)
                Else
                    ' Reached only when slot 0 produced nothing. The leading space keeps the
                    ' clause separate from the SELECT text it is appended to.
                    strWhere &= " WHERE " & vtQueryFiltro(i)
                    bAggiungiAND = True
                End If
            End If
        Next

        getStrWhere = strWhere

    End Function

    ''' <summary>
    ''' Returns "&lt;tbl&gt;.cod_cli=&lt;code&gt;" when a client filter is set. It returns an empty
    ''' string when codCliente is zero.
    ''' </summary>
    Public Function strWhereCliente(ByRef tbl As String) As String
        If codCliente <> 0 Then
            strWhereCliente = tbl & ".cod_cli" & "=" & codCliente
        Else
            strWhereCliente = ""
        End If
    End Function

    ''' <summary>
    ''' Maps nMov to a clause on the terminata flag. Values other than 1 and 2, including 0, give no
    ''' clause.
    ''' </summary>
    Public Function strWhereMovimento(ByRef tbl As String) As String

        Select Case nMov
            Case 1
                strWhereMovimento = tbl & ".terminata" & "=false"
            Case 2
                strWhereMovimento = tbl & ".terminata" & "=true"
            Case Else
                strWhereMovimento = ""
        End Select

    End Function

    ''' <summary>
    ''' Maps nPagam to a clause on the saldato flag. Any value other than 1 or 2 gives no clause.
    ''' </summary>
    Public Function strWherePagamento(ByRef tbl As String) As String

        Select Case nPagam
            Case 1
                strWherePagamento = tbl & ".saldato" & "=true"
            Case 2
                strWherePagamento = tbl & ".saldato" & "=false"
            Case Else
                strWherePagamento = ""
        End Select

    End Function

    ''' <summary>
    ''' The outer test sends negative values to the empty result. Inside the Select, case 0 and any
    ''' unlisted value also return "", so only 1, 2 and 3 produce a filter.
    ''' </summary>
    Public Function strWhereTempo(ByRef tbl As String) As String

        If nTempo > -1 Then
            Select Case nTempo
                Case 0
                    strWhereTempo = ""
                Case 1
                    strWhereTempo = tbl & ".giornaliero" & "=true"
                Case 2
                    strWhereTempo = tbl & ".periodo" & "=true"
                Case 3
                    strWhereTempo = tbl & ".stagionale" & "=true"
                Case Else
                    strWhereTempo = ""
            End Select
        Else
            strWhereTempo = ""
        End If

    End Function

    ''' <summary>
    ''' Builds the date restriction as Access-style #date# literals from dataDa and dataA. tipo 1
    ''' keeps records whose dal..al interval overlaps the chosen range. tipo 2 keeps records whose
    ''' single data field falls inside it. Any other tipo, or bNonEseguireQueryData, gives no
    ''' clause.
    ''' </summary>
    Public Function strWhereData(ByRef tbl As String, ByRef tipo As Int16) As String
        '1 data F8 dal 2 biglietteria
        If Not bNonEseguireQueryData Then
            Select Case tipo
                Case 1
                    ' The three OR branches cover every overlap: dal inside the range, al inside
                    ' the range, or the record spanning the whole range. Example: range 10 to 20
                    ' against a record 5 to 25 matches only through the third branch. dal and al
                    ' are left unqualified, so the joined tables must not both expose those column
                    ' names.
                    strWhereData = " (dal BETWEEN #" & getFormatoData(dataDa, True) & "# AND #" & _
                    getFormatoData(dataA, True) & "# or al BETWEEN #" & getFormatoData(dataDa, True) & "# AND #" & _
                    getFormatoData(dataA, True) & "# or dal <= #" & getFormatoData(dataDa, True) & "# AND " & _
                    "al >= #" & getFormatoData(dataA, True) & "#)"
                Case 2
                    ' The upper bound is a strict "<" against the day after dataA, so records
                    ' carrying a time on dataA are still included. Example: dataA = 5 March gives
                    ' "data < #6 March#".
                    strWhereData = " (" & tbl & ".data >= #" & getFormatoData(dataDa, True) & "# AND " & tbl & ".data < #" & getFormatoData(DateAdd(DateInterval.Day, 1, dataA), True) & "#)"
                Case Else
                    strWhereData = ""
            End Select
        Else
            strWhereData = ""
        End If

    End Function

    ''' <summary>
    ''' Takes tbl ByVal, unlike the other clause builders. It maps nTipoPren onto the bconfermata
    ''' flag.
    ''' </summary>
    Public Function strWhereTipoPrenotazione(ByVal tbl As String) As String
        Select Case nTipoPren
            Case -1
                strWhereTipoPrenotazione = ""
            Case 0
                strWhereTipoPrenotazione = tbl & ".bconfermata" & "=false"
            Case 1
                strWhereTipoPrenotazione = tbl & ".bconfermata" & "=true"
            Case Else
                strWhereTipoPrenotazione = ""
        End Select
    End Function

    Public Function strWhereTipoIngresso(ByVal tbl As String) As String
        Select Case nTipoIngresso
            Case 1
                ' Case 1 needs both flags false, so an entry with either a card or a fingerprint
                ' is excluded.
                strWhereTipoIngresso = tbl & ".bTessera" & "=false and " & tbl & ".bImpronta=false"
            Case 2
                strWhereTipoIngresso = tbl & ".bImpronta" & "=true"
            Case Else
                strWhereTipoIngresso = ""
        End Select
    End Function

    ''' <summary>
    ''' Loads bookings into the main grid, one row per idpren. The LEFT JOIN with tblAcconti returns
    ''' one record per down payment, and the query orders by idpren, so repeats of a booking sit
    ''' next to each other. Only the first of each run is written. Acconto and abbuono are summed
    ''' with separate lookups rather than read from the joined rows.
    ''' </summary>
    Public Sub CaricaPrenotazioniAccessori(ByRef ms As DataGridView, Optional ByVal idpren As Object = Nothing)

        Dim idx As Int32, c As Long

        ' Every loader here sets the shared strConn to the general connection before its first
        ' query.
        strConn = objConnessioni.strConnGenerale

        With ms
            ' When idpren is omitted, CType(Nothing, String) yields Nothing, which compares equal
            ' to "" inside the query builder, so no id restriction is added.
            If Not bRsEOF(getQueryPrenotazioneAccessori(CType(idpren, String)), False) Then
                c = 0
                Do While Not rs.EOF
                    ' c = 0 marks "no booking written yet". After that, a row is written only when
                    ' idpren changes, which skips the extra join rows of the same booking.
                    If c = 0 Or CType(rs.Fields("idpren").Value, Long) <> c Then
                        c = CType(rs.Fields("idpren").Value, Long)
                        ' Column mapping: dataprenotazione goes to the operation date, dal and al
                        ' to the period, and the bConfermata label ('OFFERTA' or 'PRENOTAZIONE')
                        ' to the Tipo column. The discount column shows sconto when present and
                        ' otherwise ricarico. pagato is passed as the discounted total that
                        ' ScriviInGriglia prefers over totale.
                        ScriviInGriglia(ms, CType(rs.Fields("nominativo").Value, String), CType(rs.Fields("dataprenotazione").Value, String), CType(rs.Fields("dal").Value, String),
                              CType(rs.Fields("al").Value, String),
                                              getCampoDaRs("tblAcconti", "cod_cli=" & CType(rs.Fields("cod_cli").Value, String) _
                      & " AND idpren=" & CType(rs.Fields("idpren").Value, Long) & " AND nTab=" & idLstProgramma & " AND ntipo=" & _
                       tipoMovimenti.PRENOTAZIONE, "SUM(acconto)", Nothing, Nothing), Nullo(rs.Fields("totale")) _
                      , CType(rs.Fields("saldato").Value, String), CType(rs.Fields("bConfermata").Value, String), CStr(rs.Fields("idpren").Value), tipoMovimenti.PRENOTAZIONE, _
                      CType(IIf(Nullo(rs.Fields("sconto")) <> "", rs.Fields("sconto").Value, Nullo(rs.Fields("ricarico"))), String), _
                      Nullo(rs.Fields("pagato")), idx, CType(rs.Fields("cod_cli").Value, String), _
                       getCampoDaRs("tblTotali", "cod_cli=" & CType(rs.Fields("cod_cli").Value, String) _
                      & " AND idpren=" & CType(rs.Fields("idpren").Value, Long) & " AND nTab=" & idLstProgramma & " AND ntipo=" & _
                       tipoMovimenti.PRENOTAZIONE, "SUM(abbuono)", Nothing, Nothing))

                        ' ScriviInGriglia always appends at the end, so the last row index is the
                        ' one just written. calcolaTotali then adds it to the running totals.
                        idx = .RowCount - 1

                        calcolaTotali(ms, idx)

                    End If
                    ' CancelUpdate discards any pending edit on the current record, so moving to
                    ' the next record never writes anything back.
                    rs.CancelUpdate()
                    rs.MoveNext()
                Loop

            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads rentals with the same first-row-per-id rule, keyed on idnoleggio. The period columns
    ''' hold start and end times formatted by FormattaInOreMinuti, and the date is shown in short
    ''' form. No discount is passed, so the balance is computed from totale alone.
    ''' </summary>
    Public Sub CaricaNoleggi(ByRef ms As DataGridView, Optional ByVal idpren As Object = Nothing)

        Dim idx As Int32, idnol As Long

        strConn = objConnessioni.strConnGenerale

        With ms
            If Not bRsEOF(getQueryNoleggi(CType(idpren, String)), False) Then
                idnol = 0
                Do While Not rs.EOF
                    ' idnol = 0 marks "nothing written yet". The ORDER BY on idnoleggio keeps the
                    ' acconto join rows of one rental adjacent, so this change test writes each
                    ' rental once.
                    If idnol = 0 Or CType(rs.Fields("idnoleggio").Value, Long) <> idnol Then
                        idnol = CType(rs.Fields("idnoleggio").Value, Long)
                        ScriviInGriglia(ms, CType(rs.Fields("nominativo").Value, String),
                                        CType(rs.Fields("data").Value, Date).ToShortDateString,
                                        FormattaInOreMinuti(CType(rs.Fields("daora").Value, String), Nothing),
                                        FormattaInOreMinuti(CType(rs.Fields("aora").Value, String), Nothing), _
                                        getCampoDaRs("tblAcconti", "cod_cli=" & CType(rs.Fields("cod_cli").Value, String) _
                                        & " AND idpren=" & CType(rs.Fields("idnoleggio").Value, String) & " AND nTab=" & _
                                        idLstProgramma & " AND ntipo=" & tipoMovimenti.NOLEGGIO, "SUM(acconto)", Nothing, Nothing), Nullo(rs.Fields("totale")) _
                                        , CType(rs.Fields("saldato").Value, String), mdlParametriDaMain.vtStrMovimenti(0, tipoMovimenti.NOLEGGIO), _
                                        CStr(rs.Fields("idnoleggio").Value), tipoMovimenti.NOLEGGIO, "", "", idx, CType(rs.Fields("cod_cli").Value, String), _
                       getCampoDaRs("tblTotali", "cod_cli=" & CType(rs.Fields("cod_cli").Value, String) _
                        & " AND idpren=" & CType(rs.Fields("idnoleggio").Value, Long) & " AND nTab=" & idLstProgramma & " AND ntipo=" & _
                         tipoMovimenti.NOLEGGIO, "SUM(abbuono)", Nothing, Nothing))

                        idx = .RowCount - 1

                        calcolaTotali(ms, idx)

                    End If
                    rs.CancelUpdate()
                    rs.MoveNext()
                Loop

            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads entries keyed on idingresso. oraIn and oraOut fill the period columns, and prezzo is
    ''' used as the total. A missing oraOut leaves the exit time blank instead of being formatted.
    ''' </summary>
    Public Sub CaricaIngressi(ByRef ms As DataGridView, Optional ByVal idpren As Object = Nothing)

        Dim idx As Int32, idingr As Long, strOraOut As String

        strConn = objConnessioni.strConnGenerale

        With ms
            If Not bRsEOF(getQueryIngressi(CType(idpren, String)), False) Then
                idingr = 0
                strOraOut = ""
                idx = 0
                Do While Not rs.EOF
                    If idingr = 0 Or CType(rs.Fields("idingresso").Value, Long) <> idingr Then
                        idingr = CType(rs.Fields("idingresso").Value, Long)
                        ' Nullo returns "" for a null field, so a visitor who has not yet left
                        ' gets an empty exit-time cell. Formatting is skipped for that case.
                        If Nullo(rs.Fields("oraOut")) = "" Then
                            strOraOut = ""
                        Else
                            strOraOut = FormattaInOreMinuti(CStr(rs.Fields("oraOut").Value), Nothing)
                        End If
                        ScriviInGriglia(ms, CType(rs.Fields("nominativo").Value, String),
                                        CType(rs.Fields("data").Value, String),
                                        FormattaInOreMinuti(CStr(rs.Fields("oraIn").Value), Nothing),
                                        strOraOut,
                                        getCampoDaRs("tblAcconti", "cod_cli=" & rs.Fields("cod_cli").Value _
                                        & " AND idpren=" & rs.Fields("idingresso").Value & " AND nTab=" & idLstProgramma & " AND ntipo=" & _
                                        tipoMovimenti.INGRESSO, "SUM(acconto)", Nothing, Nothing), Nullo(rs.Fields("prezzo")) _
                                        , CType(rs.Fields("saldato").Value, String), mdlParametriDaMain.vtStrMovimenti(0, tipoMovimenti.INGRESSO), _
                                        CStr(rs.Fields("idingresso").Value), tipoMovimenti.INGRESSO, "", "", idx, CType(rs.Fields("cod_cli").Value, String), _
                       getCampoDaRs("tblTotali", "cod_cli=" & CType(rs.Fields("cod_cli").Value, String) _
                        & " AND idpren=" & CType(rs.Fields("idingresso").Value, Long) & " AND nTab=" & idLstProgramma & " AND ntipo=" & _
                         tipoMovimenti.INGRESSO, "SUM(abbuono)", Nothing, Nothing))
                        idx = .RowCount - 1
                        calcolaTotali(ms, idx)

                    End If
                    rs.CancelUpdate()
                    rs.MoveNext()
                Loop

            End If
        End With

    End Sub

    ''' <summary>
    ''' Query for down payments not tied to any movement (idpren=0) in the current nTab, with the
    ''' client's full name joined in. condizione is appended verbatim after " and ", so it must be a
    ''' complete boolean expression.
    ''' </summary>
    Public Function getQueryMovimentoCredito(Optional ByVal condizione As String = "") As String
        Dim strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String, strWhereCli As String

        strSQL = "" : strSQLWhere = "" : strOrderBy = ""
        strWhereCli = ""

        strSQL = "SELECT tblAcconti.*,tblClienti.nome + ' ' + tblClienti.cognome AS nominativo " & _
        " FROM tblAcconti " & _
        " INNER JOIN tblClienti ON tblAcconti.cod_cli = tblClienti.cod_cli "

        strSQLWhere = " WHERE nTab=" & idLstProgramma & " AND idpren=0 "

        strWhereCli = strWhereCliente("tblAcconti")
        If strWhereCli <> "" Then
            strSQLWhere &= " AND " & strWhereCli
        End If

        If condizione <> "" Then
            strSQLWhere &= " and " & condizione
        End If

        strOrderBy = " ORDER BY nTipo"
        strQuery = strSQL & strSQLWhere & strOrderBy


        getQueryMovimentoCredito = strQuery

    End Function

    ''' <summary>
    ''' Enrolment query using the dal/al overlap date filter (tipo 1). The acconto join can repeat
    ''' an enrolment once per payment. A non-numeric idpren makes the Long conversion throw.
    ''' </summary>
    Public Function getQueryAttivita(Optional ByVal idpren As String = "", Optional ByVal condizione As String = "") As String
        Dim strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String

        strSQL = "" : strSQLWhere = "" : strOrderBy = ""

        strSQL = "SELECT tblIscrizioni.cod_cli,tblIscrizioni.dataiscrizione,tblIscrizioni.dal,tblIscrizioni.al," & _
        "tblIscrizioni.id,tblIscrizioni.totale,iif(tblIscrizioni.saldato,'SALDATO','DEBITO') AS saldato, acconto, tblClienti.nome + ' ' + tblClienti.cognome AS nominativo " & _
        " FROM (tblIscrizioni LEFT JOIN tblAcconti ON tblIscrizioni.id = tblAcconti.idpren) " & _
        " INNER JOIN tblClienti ON tblIscrizioni.cod_cli = tblClienti.cod_cli "


        strSQLWhere = getStrWhere("tblIscrizioni", 1, tipoMovimenti.ISCRIZIONE_ATTIVITA)

        If idpren <> "" Then
            ' getStrWhere always starts a WHERE clause, so appending with "and" is always valid
            ' here.
            strSQLWhere &= " and tblIscrizioni.id=" & CType(idpren, Long)
        End If

        If condizione <> "" Then
            strSQLWhere &= " and " & condizione
        End If

        strOrderBy = " ORDER BY tblIscrizioni.dataiscrizione,dal"
        strQuery = strSQL & strSQLWhere & strOrderBy


        getQueryAttivita = strQuery

    End Function


    ''' <summary>
    ''' Entry query using the single-date filter on tblIngressi.data (tipo 2). The entry-type filter
    ''' applies only here, through the INGRESSO branch of getStrWhere. Rows come back in date and
    ''' entry-time order.
    ''' </summary>
    Public Function getQueryIngressi(Optional ByVal idpren As String = "", Optional ByVal condizione As String = "") As String
        Dim strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String

        strSQL = "" : strSQLWhere = "" : strOrderBy = ""

        strSQL = "SELECT tblIngressi.data, tblIngressi.cod_cli, tblClienti.nome + ' ' + " & _
                 "tblClienti.cognome AS nominativo, tblIngressi.idingresso, tblIngressi.oraIn, " & _
                 "tblIngressi.oraOut, tblIngressi.prezzo, iif(tblIngressi.saldato,'SALDATO','DEBITO') AS saldato, tblAcconti.acconto " & _
                 "FROM (tblIngressi LEFT JOIN tblAcconti ON tblIngressi.idingresso = tblAcconti.idpren) " & _
                 "INNER JOIN tblClienti ON tblIngressi.cod_cli = tblClienti.cod_cli "

        strSQLWhere = getStrWhere("tblIngressi", 2, tipoMovimenti.INGRESSO)

        If idpren <> "" Then
            strSQLWhere &= " and tblIngressi.idingresso=" & CType(idpren, Long)
        End If

        If condizione <> "" Then
            strSQLWhere &= " and " & condizione
        End If

        ' Repeated rows for one entry share data and oraIn, so this ordering keeps them together
        ' for the loader's change test.
        strOrderBy = " ORDER BY tblIngressi.data,oraIn"
        strQuery = strSQL & strSQLWhere & strOrderBy


        getQueryIngressi = strQuery

    End Function


    ''' <summary>
    ''' Rental query using the single-date filter (tipo 2), ordered by idnoleggio so the loader can
    ''' collapse the per-acconto repeats.
    ''' </summary>
    Public Function getQueryNoleggi(Optional ByVal idpren As String = "", Optional ByVal condizione As String = "") As String
        Dim strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String

        strSQL = "" : strSQLWhere = "" : strOrderBy = ""

        strSQL = "SELECT tblNoleggi.idnoleggio, tblNoleggi.cod_cli, " & _
        " iif(tblNoleggi.saldato,'SALDATO','DEBITO') AS saldato, tblNoleggi.data, tblNoleggi.totale, tblNoleggi.daora, tblNoleggi.aora, tblAcconti.acconto, " & _
        " tblClienti.nome + ' ' + tblClienti.cognome AS nominativo " & _
        " FROM (tblNoleggi LEFT JOIN tblAcconti ON tblNoleggi.idnoleggio = tblAcconti.idpren) " & _
        " INNER JOIN tblClienti ON tblNoleggi.cod_cli = tblClienti.cod_cli "

        strSQLWhere = getStrWhere("tblNoleggi", 2, tipoMovimenti.NOLEGGIO)

        If idpren <> "" Then
            strSQLWhere &= " and tblNoleggi.idnoleggio=" & CType(idpren, Long)
        End If

        If condizione <> "" Then
            strSQLWhere &= " and " & condizione
        End If

        strOrderBy = " ORDER BY tblNoleggi.idnoleggio"
        strQuery = strSQL & strSQLWhere & strOrderBy


        getQueryNoleggi = strQuery

    End Function

    ''' <summary>
    ''' Booking query over queryPrenotazioniSconti, which provides sconto, ricarico and pagato. When
    ''' soloCampo is given, it replaces the whole select list while the joins, filters and ordering
    ''' stay the same, for example to fetch a single aggregate. Filters use tblPrenotazioni names
    ''' with the overlap date rule (tipo 1).
    ''' </summary>
    Public Function getQueryPrenotazioneAccessori(Optional ByVal idpren As String = "", Optional ByVal condizione As String = "", Optional ByVal soloCampo As String = "") As String
        Dim strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String

        strSQL = "" : strSQLWhere = "" : strOrderBy = ""

        If soloCampo = "" Then
            strSQL = "SELECT queryPrenotazioniSconti.tblPrenotazioni.idpren, queryPrenotazioniSconti.cod_cli, queryPrenotazioniSconti.note, queryPrenotazioniSconti.dal, " & _
            "queryPrenotazioniSconti.al, queryPrenotazioniSconti.dataprenotazione, queryPrenotazioniSconti.totale, " & _
            " iif(queryPrenotazioniSconti.saldato,'SALDATO','DEBITO') AS saldato, queryPrenotazioniSconti.sconto, queryPrenotazioniSconti.ricarico, queryPrenotazioniSconti.pagato, tblAcconti.acconto, " & _
             " tblClienti.nome + ' ' + tblClienti.cognome AS nominativo, " & _
              " iif(queryPrenotazioniSconti.bConfermata=0,'OFFERTA','PRENOTAZIONE') AS bConfermata " & _
              " FROM (queryPrenotazioniSconti LEFT JOIN tblAcconti ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren) " & _
              " INNER JOIN tblClienti ON queryPrenotazioniSconti.cod_cli = tblClienti.cod_cli "
        Else
            strSQL = "SELECT " & soloCampo & _
              " FROM (queryPrenotazioniSconti LEFT JOIN tblAcconti ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren) " & _
              " INNER JOIN tblClienti ON queryPrenotazioniSconti.cod_cli = tblClienti.cod_cli "
        End If

        strSQLWhere = getStrWhere("tblPrenotazioni", 1, tipoMovimenti.PRENOTAZIONE)

        If idpren <> "" Then
            strSQLWhere &= " and tblPrenotazioni.idpren=" & CType(idpren, Long)
        End If

        If condizione <> "" Then
            strSQLWhere &= " and " & condizione
        End If

        strOrderBy = " ORDER BY queryPrenotazioniSconti.tblPrenotazioni.idpren"
        strQuery = strSQL & strSQLWhere & strOrderBy

        getQueryPrenotazioneAccessori = strQuery

    End Function

    ''' <summary>
    ''' Appends one movement row. It derives the Saldo column as the amount still owed: the
    ''' discounted total (totsconto) when non-zero, otherwise tot, minus the summed acconto.
    ''' Examples: tot 100 with acconto 30 gives 70 DEBITO; acconto 120 gives -20 CREDITO; acconto 0
    ''' gives 100 DEBITO. nR is overwritten with the new row index, so the value passed in is not
    ''' used.
    ''' </summary>
    Public Sub ScriviInGriglia(ByRef ms As DataGridView, ByVal nome As String, ByVal dataPren As String, _
    ByVal dal As String, ByVal al As String, ByVal acconto As String, ByVal tot As String, _
    ByVal saldato As String, ByVal tipomov As String, ByVal id As String, ByVal ntipo As String, _
    ByVal sconto As String, ByVal totsconto As String, ByVal nR As Int32, ByVal idCliente As String, _
    ByVal abbuono As String)

        Dim colore As Color, strStato As String, totAccont As Double, sScont As Double

        colore = Color.White
        With ms
            .Rows.Add()
            nR = .RowCount - 1
            .Item(0, nR).Value = nome
            .Item(1, nR).Value = dataPren
            .Item(2, nR).Value = dal
            .Item(3, nR).Value = al
            ' VuotoNumero turns the summed acconto and discounted-total strings into numbers; the
            ' code then treats them as 0 when absent.
            totAccont = VuotoNumero(acconto)
            sScont = VuotoNumero(totsconto)

            strStato = ""
            ' With no payment, the whole amount is still due: the discounted total when present,
            ' otherwise tot. A row is SALDATO here only when both are zero. tot must be numeric
            ' text on this branch because it goes through CType directly.
            If CType(totAccont, Double) = 0 Then
                If sScont <> 0 Then
                    totAccont = CType(VuotoNumero(sScont), Double)
                    strStato = "DEBITO"
                    colore = colSelezionato
                ElseIf CType(tot, Double) <> 0 Then
                    totAccont = CType(VuotoNumero(tot), Double)
                    strStato = "DEBITO"
                    colore = colSelezionato
                Else
                    strStato = "SALDATO"
                End If
            Else
                ' With a payment, the remaining amount decides the state: positive means DEBITO,
                ' zero means SALDATO and negative (overpaid) means CREDITO.
                If sScont <> 0 Then
                    totAccont = sScont - totAccont
                Else
                    totAccont = CType(VuotoNumero(tot), Double) - totAccont
                End If
                If totAccont > 0 Then
                    strStato = "DEBITO"
                    colore = colSelezionato
                ElseIf totAccont = 0 Then
                    strStato = "SALDATO"
                Else
                    strStato = "CREDITO"
                End If
            End If

            .Item(4, nR).Value = FormattaInEuro(totAccont)
            .Item(5, nR).Value = FormattaInEuro(tot)
            .Item(6, nR).Value = sconto
            ' Left blank when there is no discount. calcolaTotali reads a blank through
            ' VuotoNumero as 0 and falls back to column 5.
            .Item(7, nR).Value = IIf(sScont <> 0, FormattaInEuro(sScont), "")
            .Item(8, nR).Value = strStato
            .Item(9, nR).Value = Vuoto(tipomov)
            .Item(10, nR).Value = id
            .Item(11, nR).Value = ntipo
            .Item(12, nR).Value = idLstProgramma
            .Item(13, nR).Value = strLstProgramma
            .Item(14, nR).Value = abbuono

            ' Only DEBITO rows receive colSelezionato, and only the Stato cell is tinted.
            If colore = colSelezionato Then
                .Item(8, nR).Style.BackColor = colore
            End If

            ' In this overload the row Tag carries the client code. The 13-argument overload
            ' stores the movement id instead.
            .Rows(nR).Tag = idCliente
        End With

    End Sub

    ''' <summary>
    ''' Draws the five-column detail grid for booking accessories, with a hidden id column. One
    ''' placeholder row is created so the height loop has a row to size.
    ''' </summary>
    Public Sub disegnaGrigliaPrenotazioneAccessori(ByRef ms As DataGridView)

        Dim j As Int16

        With ms
            .SuspendLayout()
            .Rows.Clear()
            .RowCount = 1
            .ColumnCount = 5
            .DefaultCellStyle.Font = fontGriglie
            .Columns(0).HeaderText = "Articolo"
            .Columns(1).HeaderText = "Stagione"
            .Columns(2).HeaderText = "N/Q.tà"
            .Columns(3).HeaderText = "Prezzo"
            .Columns(4).HeaderText = "id"
            .Columns(4).Visible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            For j = 0 To .RowCount - 1
                .Rows(j).Height = GRID_ROW_HEIGHT
            Next
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Same layout as the accessory grid, with headers for rental detail: price per hour, time and
    ''' total, plus a hidden id.
    ''' </summary>
    Public Sub disegnaGrigliaNoleggi(ByRef ms As DataGridView)

        Dim j As Int16

        With ms
            .SuspendLayout()
            .Rows.Clear()
            .RowCount = 1
            .ColumnCount = 5
            .DefaultCellStyle.Font = fontGriglie
            .Columns(0).HeaderText = "Articolo"
            .Columns(1).HeaderText = "Prezzo/ora"
            .Columns(2).HeaderText = "Tempo (hh:mm)"
            .Columns(3).HeaderText = "Totale"
            .Columns(4).HeaderText = "id"
            .Columns(4).Visible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            For j = 0 To .RowCount - 1
                .Rows(j).Height = GRID_ROW_HEIGHT
            Next
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Fills the rental detail grid with a single row for rental id. The article and the rental are
    ''' both restricted to the same nTab, and nTab is recorded in the shared nTabSelezionato. Only
    ''' the first matching record is read before the connection is closed.
    ''' </summary>
    Public Sub CaricaDatiNoleggio(ByRef ms As DataGridView, ByRef id As Long, ByRef nTab As Int16)
        Dim strSQL As String

        nTabSelezionato = nTab
        strSQL = "SELECT tblArticoliNoleggio.descrizione, " & _
        "tblArticoliNoleggio.prezzo, tblNoleggi.idnoleggio, tblNoleggi.tempo, tblNoleggi.totale " & _
        "FROM tblArticoliNoleggio INNER JOIN tblNoleggi ON tblArticoliNoleggio.id = " & _
        "tblNoleggi.idarticolonoleggio " & _
        "WHERE tblNoleggi.idnoleggio=" & id & " AND tblNoleggi.nTab=" & nTab & _
        " AND tblArticoliNoleggio.nTab=" & nTab

        If Not bRsEOF(strSQL, False) Then

            With ms
                .SuspendLayout()
                .Rows.Clear()
                .Rows.Add(CType(rs.Fields("descrizione").Value, String),
                            FormattaInEuro(rs.Fields("prezzo")) & " €", _
                            CType(rs.Fields("tempo").Value, String), FormattaInEuro(rs.Fields("totale")) & " €", _
                            CType(rs.Fields("idnoleggio").Value, String))

                ' Columns 1 and 3 hold currency text with " €" appended, so they are right-aligned
                ' in this row.
                .Item(1, 0).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item(3, 0).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                .Rows(0).Height = GRID_ROW_HEIGHT
                chiudiConnessione(False)
                .ResumeLayout()
            End With

        End If

    End Sub

    ''' <summary>
    ''' Fills the accessory grid for one booking from the articles recordset rs. The booking's
    ''' dal/al are read through the second recordset, rs2, so rs stays on its first article while
    ''' the dates are fetched. DISTINCT removes identical article rows coming from the joins.
    ''' </summary>
    Public Sub CaricaDatiPrenotazioneAccessori(ByRef ms As DataGridView, ByRef id As Long, ByRef nTab As Int16)

        Dim strSQL As String, totalePren As Double = 0, dalPren As Date, alPren As Date

        nTabSelezionato = nTab
        strSQL = "SELECT DISTINCT tblListino.descrizione, tblPrenotazioniAccessori.nquant, tblListino.idaccessorio, tblListino.stagione, tblListino.prezzo, tblListino.idlistino " & _
        "FROM (tblPrenotazioni INNER JOIN tblPrenotazioniAccessori ON tblPrenotazioni.idpren = " & _
        "tblPrenotazioniAccessori.idpren) INNER JOIN tblListino ON " & _
        "tblPrenotazioniAccessori.idlistino = tblListino.idlistino " & _
        "WHERE tblPrenotazioni.idpren=" & id & " AND tblPrenotazioni.nTab=" & nTab & _
        " AND tblListino.nTab=" & nTab

        If Not bRsEOF(strSQL, False) Then

            With ms
                .SuspendLayout()
                ' Passing True routes this lookup to rs2, which the code reads next and closes
                ' with chiudiConnessione(True), leaving rs untouched.
                If Not bRsEOF("Select dal,al from tblPrenotazioni where idpren=" & id & " and nTab=" & nTab, True) Then
                    dalPren = CType(rs2.Fields(0).Value, Date)
                    alPren = CType(rs2.Fields(1).Value, Date)
                    chiudiConnessione(True)
                End If

                .RowCount = 1
                Do While Not rs.EOF
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' Each article row holds description, season, quantity, a price text and the
                    ' hidden idlistino used to identify the listino entry.
                    .Rows.Add(CType(rs.Fields("descrizione").Value, String), CType(rs.Fields("stagione").Value, String), CType(rs.Fields("nquant").Value, String), FormattaInEuro(totalePren) & " €", rs.Fields("idlistino").Value)

                    .Rows(.RowCount - 1).Height = GRID_ROW_HEIGHT

                    rs.MoveNext()
                Loop


                chiudiConnessione(False)
                .ResumeLayout()
            End With

        End If

    End Sub

    ''' <summary>
    ''' Draws the five-column entry detail grid: client, entry type, whether the visitor has left,
    ''' notes and a hidden id.
    ''' </summary>
    Public Sub disegnaGrigliaIngressi(ByRef ms As DataGridView)

        Dim j As Int16

        With ms
            .SuspendLayout()
            .Rows.Clear()
            .RowCount = 1
            .ColumnCount = 5
            .DefaultCellStyle.Font = fontGriglie
            .Columns(0).HeaderText = "Cliente"
            .Columns(1).HeaderText = "Tipo ingresso"
            .Columns(2).HeaderText = "Uscito"
            .Columns(3).HeaderText = "Note"
            .Columns(4).HeaderText = "id"
            .Columns(4).Visible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            For j = 0 To .RowCount - 1
                .Rows(j).Height = GRID_ROW_HEIGHT
            Next

            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Shows one entry's detail row. The entry type is TESSERA when the card flag is set, IMPRONTA
    ''' when only the fingerprint flag is set, and CASSA otherwise. Uscito is SI once oraOut has a
    ''' value.
    ''' </summary>
    Public Sub CaricaDatiIngressi(ByRef ms As DataGridView, ByRef id As Long, ByRef nTab As Int16)

        Dim strSQL As String, strTipoCliente As String

        nTabSelezionato = nTab
        strSQL = "SELECT * FROM tblIngressi " & _
        "WHERE idingresso=" & id & " AND nTab=" & nTab

        If Not bRsEOF(strSQL, False) Then

            strTipoCliente = ""

            With ms
                .SuspendLayout()
                .Rows.Clear()
                If CType(rs.Fields("bTessera").Value, Boolean) Then
                    strTipoCliente = "TESSERA"
                ElseIf CType(rs.Fields("bImpronta").Value, Boolean) Then
                    strTipoCliente = "IMPRONTA"
                Else
                    strTipoCliente = "CASSA"
                End If
                .Rows.Add(getCampoDaRs("tblClienti", "cod_cli=" & rs.Fields("cod_cli").Value, "nome,cognome", True, Nothing), _
                          strTipoCliente, _
                          IIf(Nullo(rs.Fields("oraOut")) = "", "NO", "SI"), _
                          Nullo(rs.Fields("note")), _
                          rs.Fields("idingresso").Value)
                .Rows(0).Height = GRID_ROW_HEIGHT
                chiudiConnessione(False)
                .ResumeLayout()
            End With

        End If

    End Sub


    ''' <summary>
    ''' Draws the eleven-column booking detail grid. Column 9 (fixed-price flag) and column 10
    ''' (idlistino) are hidden; the loader fills them for later use. altezzaRiga is ByRef, so a zero
    ''' from a caller's variable is replaced by 40 there too. The return value is the summed visible
    ''' column width when bSommaWidth is supplied, otherwise "0".
    ''' </summary>
    Public Function DisegnaGrigliaDettagliPrenotazione(ByRef ms As DataGridView, ByRef altezzaRiga As Int16, _
             ByRef bWidthMaggiore As Boolean, Optional ByRef bSommaWidth As Object = Nothing) As String
        Dim strWidthTotale As String

        With ms
            .SuspendLayout()
            .Rows.Clear()
            .DefaultCellStyle.Font = fontGriglie
            .RowCount = 0
            If altezzaRiga = 0 Then altezzaRiga = 40
            .RowTemplate.Height = altezzaRiga
            .ColumnCount = 11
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
            If bWidthMaggiore Then
                .Columns(0).Width = 40
                .Columns(1).Width = 250
                .Columns(2).Width = 45
                .Columns(3).Width = 145
                .Columns(4).Width = 90
                .Columns(5).Width = 90
                .Columns(6).Width = 150
                .Columns(7).Width = 150
                .Columns(8).Width = 100
            Else
                .Columns(0).Width = 40
                .Columns(1).Width = 250
                .Columns(2).Width = 45
                .Columns(3).Width = 145
                .Columns(4).Width = 90
                .Columns(5).Width = 90
                .Columns(6).Width = 150
                .Columns(7).Width = 150
                .Columns(8).Width = 100
            End If
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ResumeLayout()
        End With
        ' GetColumnsWidth adds up only the columns still visible, so the hidden columns 9 and 10
        ' do not count toward the returned width.
        If Not IsNothing(bSommaWidth) Then
            strWidthTotale = ms.Columns.GetColumnsWidth(DataGridViewElementStates.Visible)
        Else
            strWidthTotale = 0
        End If
        Return strWidthTotale
    End Function


    ''' <summary>
    ''' Fills the booking detail grid for idpren. Rows are created up front from rs.RecordCount and
    ''' then written by index i, which starts at 0, so the recordset must report its true count for
    ''' the indexed writes to stay in range. Each b-flag from tblListino decides whether the
    ''' matching attribute is shown or left blank.
    ''' </summary>
    Public Sub CaricaGrigliaDettagliPrenotazione(ByRef ms As DataGridView, ByRef idpren As Long, ByRef altezzaRiga As Int16)

        Dim strSQL As String, i As Int32

        With ms
            .SuspendLayout()

            strSQL = "SELECT tblPrenotazioniArticoli.idlistino, tblPrenotazioniArticoli.descrizione, tblPrenotazioniArticoli.nquant, " & _
                     "tblPrenotazioniArticoli.Prezzo, tblPrenotazioniArticoli.idpren, tblListino.ore, " & _
                     "tblListino.idfascia, tblListino.idformula, tblListino.giorno, tblListino.idsettore, tblListino.bore, " & _
                     "tblListino.bfascia, tblListino.bformula, tblListino.bgiorno, tblListino.bsettore, tblListino.bpacco, " & _
                     "tblListino.bprezzofisso, tblPrenotazioniArticoli.dalle, tblPrenotazioniArticoli.alle " & _
                     "FROM tblPrenotazioniArticoli INNER JOIN tblListino ON " & _
                     "tblPrenotazioniArticoli.idlistino = tblListino.idlistino " & _
                     "WHERE tblPrenotazioniArticoli.idpren=" & idpren

            If Not bRsEOF(strSQL, False) Then
                .RowCount = rs.RecordCount

                If altezzaRiga = 0 Then altezzaRiga = 40

                .RowTemplate.Height = altezzaRiga

                Do While Not rs.EOF
                    .Item(0, i).Value = rs.Fields("nquant").Value
                    .Item(1, i).Value = rs.Fields("descrizione").Value

                    .Item(2, i).Value = IIf(CBool(rs.Fields("bore").Value), rs.Fields("ore").Value, "")


                    ' The time-slot text comes from tblFasceOrarie, using the field expression
                    ' returned by getStrFormatoFascia. It is looked up only when bfascia is set.
                    .Item(3, i).Value = IIf(CBool(rs.Fields("bfascia").Value), getCampoDaRs("tblFasceOrarie", "id=" & rs.Fields("idfascia").Value, CStr(getStrFormatoFascia()), Nothing, Nothing), _
                                           "")

                    .Item(4, i).Value = Nullo(rs.Fields("dalle"))
                    .Item(5, i).Value = Nullo(rs.Fields("alle"))

                    ' A fixed weekday takes precedence over a formula in column 6. WeekdayName
                    ' with Monday as the first day maps giorno 1 to Monday's local name.
                    If CBool(rs.Fields("bgiorno").Value) Then
                        .Item(6, i).Value = WeekdayName(CType(rs.Fields("giorno").Value, Integer), False, FirstDayOfWeek.Monday)
                    ElseIf CBool(rs.Fields("bformula").Value) Then
                        .Item(6, i).Value = getCampoDaRs("tblFormule", "id=" & rs.Fields("idformula").Value, "descrizione", Nothing, Nothing)
                    Else
                        .Item(6, i).Value = ""
                    End If

                    .Item(7, i).Value = IIf(CBool(rs.Fields("bsettore").Value), getCampoDaRs("tblSettori", "idsettore=" & rs.Fields("idsettore").Value, "descrizione", Nothing, Nothing), "")

                    ' A zero price is shown as OMAGGIO instead of a formatted amount.
                    If rs.Fields("prezzo").Value = "0" Then
                        .Item(8, i).Value = "OMAGGIO"
                    Else
                        .Item(8, i).Value = FormattaInEuro(rs.Fields("Prezzo"))
                    End If

                    ' Stores a plain Boolean for the hidden prezzo fisso column so later code can
                    ' test it directly.
                    .Item(9, i).Value = IIf(CBool(rs.Fields("bprezzofisso").Value), True, False)
                    .Item(10, i).Value = rs.Fields("idlistino").Value

                    i += 1
                    rs.MoveNext()
                Loop

                chiudiConnessione(False)
            End If
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Dispatches on the movement type: it draws the matching detail grid, fills it, and returns
    ''' the owning client's cod_cli as text. An unknown type clears the grid and returns "". The
    ''' local codCliente holds a key-field name and hides the module-level client filter, so that
    ''' filter is left untouched.
    ''' </summary>
    Public Function caricaDettagliMovimento(ByRef ms As DataGridView, ByRef id As Long, ByRef tipo As tipoMovimenti _
        , ByRef idprog As Int16) As String
        Dim codCliente As String, strTbl As String

        strTbl = "" : codCliente = ""

        strConn = objConnessioni.strConnGenerale

        Select Case tipo
            Case tipoMovimenti.PRENOTAZIONE
                ' The booking detail query filters by idpren alone, so idprog is not used on this
                ' path. The literal 40 sets the row height.
                DisegnaGrigliaDettagliPrenotazione(ms, 40, False)
                CaricaGrigliaDettagliPrenotazione(ms, id, 40)
                strTbl = "tblPrenotazioni"
                codCliente = "idpren"
            Case tipoMovimenti.NOLEGGIO
                disegnaGrigliaNoleggi(ms)
                CaricaDatiNoleggio(ms, id, idprog)
                strTbl = "tblNoleggi"
                codCliente = "idnoleggio"
            Case tipoMovimenti.INGRESSO
                disegnaGrigliaIngressi(ms)
                CaricaDatiIngressi(ms, id, idprog)
                strTbl = "tblIngressi"
                codCliente = "idingresso"
            Case tipoMovimenti.ISCRIZIONE_ATTIVITA
                disegnaGrigliaAttivita(ms)
                CaricaDatiAttivita(ms, id, idprog)
                strTbl = "tblIscrizioni"
                codCliente = "id"
            Case Else
                ms.Rows.Clear()
                caricaDettagliMovimento = ""
                Exit Function
        End Select

        ' Looks up cod_cli in the chosen table through the key field set above. With a Long id,
        ' overload resolution picks the ByRef Long version.
        caricaDettagliMovimento = CStr(getCodiceClienteDaCampoTbl(strTbl, codCliente, id))

    End Function

    ''' <summary>
    ''' Returns the raw cod_cli value of the first matching row, or "" when no row matches.
    ''' </summary>
    Private Function getCodiceClienteDaCampoTbl(ByRef strTbl As String, ByRef strCampo As String, ByRef nId As Long) As Object

        If Not bRsEOF("Select cod_cli from " & strTbl & " where " & strCampo & "=" & nId, False) Then
            getCodiceClienteDaCampoTbl = rs.Fields(0).Value
            chiudiConnessione(False)
        Else
            getCodiceClienteDaCampoTbl = ""
        End If
    End Function


    ''' <summary>
    ''' Draws the six-column summary grid, one row per gestione, with income, acconti, balance and
    ''' abbuono. Column 4 holds the hidden ntab. Columns fill the grid width.
    ''' </summary>
    Public Sub disegnaGrigliaGenerale(ByRef ms As DataGridView)

        With ms
            .Rows.Clear()
            .RowCount = 0
            .ColumnCount = 6
            .DefaultCellStyle.Font = fontGriglie
            .Columns(0).HeaderText = "Gestione"
            .Columns(1).HeaderText = "Totale incasso"
            .Columns(2).HeaderText = "Acconti"
            .Columns(3).HeaderText = "Saldo"
            .Columns(4).HeaderText = "ntab"
            .Columns(5).HeaderText = "Abbuono"
            .Columns(0).Visible = True
            .Columns(1).Visible = True
            .Columns(2).Visible = True
            .Columns(3).Visible = True
            .Columns(4).Visible = False
            .Columns(5).Visible = True
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

    End Sub

    ''' <summary>
    ''' Builds and runs an UPDATE that marks movements as settled. bContoTotale settles every
    ''' movement of the client in that table; otherwise only the one with id idpren is settled.
    ''' Example: NOLEGGIO, single, idpren 12, nTab 3 gives "UPDATE tblNoleggi SET saldato=true Where
    ''' idnoleggio= 12 and nTab=3". The open connection is closed and strConn reset before the
    ''' statement runs.
    ''' </summary>
    Public Sub querySettaSaldato(ByRef bContoTotale As Boolean, ByVal tipoMovimento As Int32, _
    ByVal idpren As Long, ByVal nTab As Int32, ByVal idcliente As Long)
        Dim strSQL As String

        strSQL = ""
        Select Case tipoMovimento
            Case tipoMovimenti.PRENOTAZIONE
                strSQL = "UPDATE tblPrenotazioni SET saldato=true"
                If Not bContoTotale Then
                    strSQL &= " Where idpren= " & idpren
                End If
            Case tipoMovimenti.NOLEGGIO
                strSQL = "UPDATE tblNoleggi SET saldato=true"
                If Not bContoTotale Then
                    strSQL &= " Where idnoleggio= " & idpren
                End If
            Case tipoMovimenti.INGRESSO
                strSQL = "UPDATE tblIngressi SET saldato=true"
                If Not bContoTotale Then
                    strSQL &= " Where idingresso= " & idpren
                End If
            Case tipoMovimenti.ISCRIZIONE_ATTIVITA
                strSQL = "UPDATE tblIscrizioni SET saldato=true"
                If Not bContoTotale Then
                    strSQL &= " Where id= " & idpren
                End If
        End Select

        ' On the whole-account path, no id clause was added inside the Select, so the client
        ' clause opens the WHERE here.
        If bContoTotale Then
            strSQL &= " Where cod_cli=" & idcliente
        End If
        strSQL &= " and nTab=" & nTab

        chiudiConn()
        strConn = objConnessioni.strConnGenerale
        eseguiQuery(strSQL)

    End Sub

    ''' <summary>
    ''' Adds one grid row into the module totals. totaleMovimenti takes the discounted total (column
    ''' 7) when it is non-zero, otherwise the total (column 5). totaleSaldo takes the outstanding
    ''' amount (column 4), and totaleAbbuono takes column 14. Rows with an empty client name are
    ''' skipped. When strAcconto is given, only that amount is added, to totaleSaldo.
    ''' </summary>
    Private Sub calcolaTotali(ByVal ms As DataGridView, ByVal nR As Int32, Optional ByVal strAcconto As String = "")

        With ms
            If strAcconto = "" Then
                If .Item(0, nR).Value <> "" Then
                    ' Example: total 100, no discount and balance 70 add 100 to totaleMovimenti
                    ' and 70 to totaleSaldo. A discounted total of 90 would add 90 instead of 100.
                    If VuotoNumero(CType(.Item(7, nR).Value, String)) = 0 Then
                        If .Item(5, nR).Value <> "" Then
                            totaleMovimenti += CType(.Item(5, nR).Value, Double)
                        End If
                    Else
                        totaleMovimenti += CType(.Item(7, nR).Value, Double)
                    End If
                    If .Item(4, nR).Value <> "" Then
                        totaleSaldo += CType(.Item(4, nR).Value, Double)
                    End If
                    If .Item(14, nR).Value <> "" Then
                        totaleAbbuono += CType(.Item(14, nR).Value, Double)
                    End If
                End If
            Else
                totaleSaldo += CType(strAcconto, Double)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads the free-standing down payments (idpren=0) of the current gestione, optionally for one
    ''' client, in nTipo order, and hands the finished query to ScriviMovimentiCredito.
    ''' </summary>
    Public Sub CaricaMovimentiCredito(ByRef ms As DataGridView)

        Dim strWhere As String, strSQL As String, strOrderBy As String, strWhereCli As String

        With ms
            strWhere = "" : strSQL = "SELECT * FROM tblAcconti " : strOrderBy = "" : strWhereCli = ""

            strWhere = " WHERE nTab=" & idLstProgramma & " AND idpren=0 "

            strWhereCli = strWhereCliente("tblAcconti")
            If strWhereCli <> "" Then
                strWhere &= " AND " & strWhereCliente("tblAcconti")
            End If

            strOrderBy = " ORDER BY nTipo"

            chiudiConn()

            ScriviMovimentiCredito(ms, objConnessioni.strConnGenerale, strSQL & strWhere & strOrderBy)

        End With

    End Sub

    ''' <summary>
    ''' Writes one row per unattached down payment using the 13-argument ScriviInGriglia. Total and
    ''' discount are empty, so the balance becomes minus the acconto: a payment of 50 shows Saldo
    ''' -50 with state CREDITO. calcolaTotali is not called here, so these rows leave the module
    ''' totals unchanged.
    ''' </summary>
    Private Sub ScriviMovimentiCredito(ByRef ms As DataGridView, ByVal strConnessione As String, ByVal query As String)
        Dim idPren As Int32

        idPren = 0
        strConn = strConnessione
        chiudiConn()


        With ms
            If Not bRsEOF(query, False) Then

                Do While Not rs.EOF
                    idPren = CType(rs.Fields("idpren").Value, Int32)
                    ScriviInGriglia(ms, getCampoDaRs("tblClienti", "cod_cli=" & rs.Fields("cod_cli").Value.ToString, "nome,cognome", True, Nothing), _
                                    rs.Fields("data").Value.ToString, _
                                    "", "", _
                                    rs.Fields("acconto").Value.ToString, _
                                   "", "", vtStrMovimenti(0, CType(rs.Fields("ntipo").Value, Int32)), _
                                    rs.Fields("idpren").Value.ToString, rs.Fields("ntipo").Value.ToString, _
                                    "", "")
                    rs.MoveNext()
                Loop
            End If
        End With

    End Sub


    ''' <summary>
    ''' Loads enrolments into the main grid with the overlap date filter, newest first. idpren is
    ''' appended without conversion. strFiltro is appended with no separator, so it must begin with
    ''' its own " AND ". Only the first recordset row of each run of equal ids is written.
    ''' </summary>
    Public Sub CaricaAttivita(ByRef ms As DataGridView, Optional ByVal idpren As Object = Nothing, Optional ByVal strFiltro As Object = Nothing)

        strConn = objConnessioni.strConnGenerale

        Dim oldIdPren As Long, strQuery As String, strSQL As String, strSQLWhere As String, strOrderBy As String

        Dim idx As Int32

        oldIdPren = 0

        With ms
            strSQLWhere = "" : strSQL = "SELECT tblIscrizioni.cod_cli,dataiscrizione,dal,al,id,totale,saldato, acconto "


            strSQL &= " FROM tblIscrizioni " & _
                      " LEFT JOIN tblAcconti ON tblIscrizioni.id = tblAcconti.idpren "

            strSQLWhere = getStrWhere("tblIscrizioni", 1, tipoMovimenti.ISCRIZIONE_ATTIVITA)

            If Not IsNothing(idpren) Then
                strSQLWhere &= " AND tblIscrizioni.id=" & idpren
            End If

            If Not IsNothing(strFiltro) Then
                ' No space or AND is inserted before strFiltro, so the caller's text is joined
                ' straight onto the WHERE clause.
                strSQLWhere &= strFiltro
            End If

            strOrderBy = " ORDER BY tblIscrizioni.dataiscrizione desc,dal desc"

            strQuery = strSQL & strSQLWhere & strOrderBy

            If Not bRsEOF(strQuery, False) Then
                idx = 0
                Do While Not rs.EOF

                    If (oldIdPren = 0) Or rs.Fields("id").Value <> oldIdPren Then
                        oldIdPren = CType(rs.Fields("id").Value, Long)
                        ' Totale is formatted before the call, and Saldato becomes SI/NO from
                        ' either a numeric 1 or a Boolean True. The empty abbuono leaves column 14
                        ' blank, which calcolaTotali skips.
                        ScriviInGriglia(ms, getCampoDaRs("tblClienti", "cod_cli=" & rs.Fields("cod_cli").Value, "nome,cognome", True, Nothing), _
                                        CType(rs.Fields("dataiscrizione").Value, String), _
                                        CType(rs.Fields("dal").Value, String), _
                                        CType(rs.Fields("al").Value, String), _
                                       getCampoDaRs("tblAcconti", "cod_cli=" & rs.Fields("cod_cli").Value & " AND idpren=" & rs.Fields("id").Value & " AND nTab=" & _
                       idLstProgramma & " AND ntipo=" & tipoMovimenti.ISCRIZIONE_ATTIVITA, "SUM(acconto)", Nothing, Nothing), _
                                      FormattaInEuro(Nullo(rs.Fields("totale"))), _
                                    IIf((rs.Fields("saldato").Value = 1) Or (rs.Fields("saldato").Value = True), "SI", "NO"), _
                                    vtStrMovimenti(0, CType(tipoMovimenti.ISCRIZIONE_ATTIVITA, Int32)), rs.Fields("id").Value, _
                                    CType(tipoMovimenti.ISCRIZIONE_ATTIVITA, Int32), "", "", 0, _
                                       rs.Fields("cod_cli").Value, "")


                        idx = .RowCount - 1

                        calcolaTotali(ms, idx)

                    End If
                    rs.CancelUpdate()
                    rs.MoveNext()
                Loop

            End If
        End With

    End Sub

    ''' <summary>
    ''' Shorter overload used for credit rows. The balance rules match the 15-argument version, but
    ''' acconto and the discounted total pass through FormattaInEuro first. Column 7 is always
    ''' written, column 14 is left alone, and the row Tag carries the movement id instead of the
    ''' client code.
    ''' </summary>
    Public Sub ScriviInGriglia(ByRef ms As DataGridView, ByVal nome As String, ByVal dataPren As String, _
       ByVal dal As String, ByVal al As String, ByVal acconto As String, ByVal tot As String, _
       ByVal saldato As String, ByVal tipomov As String, ByVal id As String, ByVal ntipo As String, _
       ByVal sconto As String, ByVal totsconto As String)

        Dim colore As Color, nR As Int32, strStato As String, totAccont As Double, sScont As Double

        colore = Color.White

        With ms
            .Rows.Add()
            nR = .RowCount - 1
            .Item(0, nR).Value = nome
            .Item(1, nR).Value = dataPren
            .Item(2, nR).Value = dal
            .Item(3, nR).Value = al
            totAccont = FormattaInEuro(VuotoNumero(acconto))
            sScont = VuotoNumero(FormattaInEuro(totsconto))

            strStato = ""
            If CType(totAccont, Double) = 0 Then
                If sScont <> 0 Then
                    totAccont = CType(VuotoNumero(sScont), Double)
                    strStato = "DEBITO"
                    colore = colSelezionato
                ElseIf CType(tot, Double) <> 0 Then
                    totAccont = CType(VuotoNumero(tot), Double)
                    strStato = "DEBITO"
                    colore = colSelezionato
                Else
                    strStato = "SALDATO"
                End If
            Else
                If sScont <> 0 Then
                    totAccont = sScont - totAccont
                Else
                    totAccont = CType(VuotoNumero(tot), Double) - totAccont
                End If
                If totAccont > 0 Then
                    strStato = "DEBITO"
                    colore = colSelezionato
                ElseIf totAccont = 0 Then
                    strStato = "SALDATO"
                Else
                    strStato = "CREDITO"
                End If
            End If

            .Item(4, nR).Value = FormattaInEuro(totAccont)
            .Item(5, nR).Value = FormattaInEuro(tot)
            .Item(6, nR).Value = sconto
            ' Unlike the 15-argument overload, column 7 is formatted even when the discount is
            ' zero, so the cell is never blank.
            .Item(7, nR).Value = FormattaInEuro(VuotoNumero(totsconto))
            .Item(8, nR).Value = strStato
            .Item(9, nR).Value = Vuoto(tipomov)
            .Item(10, nR).Value = id
            .Item(11, nR).Value = ntipo
            .Item(12, nR).Value = idLstProgramma
            .Item(13, nR).Value = strLstProgramma

            If colore = colSelezionato Then
                .Item(8, nR).Style.BackColor = colore
            End If

            .Rows(nR).Tag = id
        End With

    End Sub

    ''' <summary>
    ''' Draws the three-column enrolment detail grid. The cost column fills the space left after the
    ''' fixed widths of the first two columns.
    ''' </summary>
    Public Sub disegnaGrigliaAttivita(ByRef ms As DataGridView)

        With ms
            .SuspendLayout()
            .Rows.Clear()
            .ColumnCount = 3
            .DefaultCellStyle.Font = fontGriglie
            .Columns(0).HeaderText = "Attività"
            .Columns(1).HeaderText = "Max partecipanti"
            .Columns(2).HeaderText = "Costo"

            .Columns(0).Width = 300
            .Columns(1).Width = 200
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            .ResumeLayout()

        End With

    End Sub

    ''' <summary>
    ''' Shows the activities of one enrolment. idattivita is a ";"-separated list and quota is the
    ''' enrolment fee. The enrolment record is read with no EOF test, so it must exist. Each
    ''' activity is then looked up through rs2; an id with no tblAttivita match becomes a QUOTA
    ''' ISCRIZIONE row showing quota.
    ''' </summary>
    Public Sub CaricaDatiAttivita(ByRef ms As DataGridView, ByRef id As Long, ByRef nTab As Int16)

        Dim strSQL As String, strIdAttivita() As String, j As Int16, quota As Double

        nTabSelezionato = nTab
        strSQL = "SELECT idattivita,quota from tblIscrizioni " & _
        "where id=" & id & " and nTab=" & nTab

        apriConnessione(strSQL, False)

        ' A list ending in ";" splits into one extra empty element. Example: "x1;x2;" gives three
        ' elements with UBound 2.
        strIdAttivita = Split(CType(rs.Fields("idattivita").Value, String), ";")
        quota = CType(rs.Fields("quota").Value, Double)

        chiudiConnessione(False)

        With ms
            .SuspendLayout()
            .Rows.Clear()
            ' The loop stops at UBound - 1, which drops the element after the final ";".
            ' Mid(...,2) drops the first character of each token before it is used as the
            ' tblAttivita id.
            For j = 0 To UBound(strIdAttivita) - 1
                apriConnessione("Select descrizione,prezzo,nMax from tblAttivita " & _
                "where id=" & Mid(strIdAttivita(j), 2) & " and nTab=" & nTab, True)
                If rs2.EOF Then
                    .Rows.Add("QUOTA ISCRIZIONE", "-", FormattaInEuro(quota) & " €")
                Else
                    .Rows.Add(rs2.Fields(0).Value, rs2.Fields(2).Value, FormattaInEuro(rs2.Fields(1)) & " €")
                End If
                .Rows(.RowCount - 1).Height = GRID_ROW_HEIGHT
                chiudiConnessione(True)
            Next
            .ResumeLayout()
        End With

    End Sub

    ''' <summary>
    ''' Overload taking ByVal Int32 and returning String. It converts cod_cli to text and returns ""
    ''' when no row matches.
    ''' </summary>
    Private Function getCodiceClienteDaCampoTbl(ByVal strTbl As String, ByVal strCampo As String, ByVal nId As Int32) As String
        Dim codCliente As String
        codCliente = ""

        If Not bRsEOF("Select cod_cli from " & strTbl & " where " & strCampo & "=" & nId, False) Then
            codCliente = CType(rs.Fields(0).Value, String)
            chiudiConnessione(False)
            Return codCliente
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Draws the main fifteen-column movement grid. Its column indices are the ones ScriviInGriglia
    ''' writes and calcolaTotali reads. Hidden columns 10 to 12 and 14 carry the id, ntipo, ntab and
    ''' abbuono for later use without displaying them.
    ''' </summary>
    Public Sub disegnaGriglia(ByRef ms As DataGridView)

        Dim j As Int16

        With ms
            .Rows.Clear()
            ' Rows added later by ScriviInGriglia take this height from the template, so no
            ' per-row height loop is needed here.
            .RowTemplate.Height = GRID_ROW_HEIGHT
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .MultiSelect = False

            ImpostaPermessiUtenteGriglia(ms, False, False, False, True, False, False, True)

            .DefaultCellStyle.Font = fontGriglie

            .ColumnCount = 15
            .Columns(0).HeaderText = "Cliente"
            .Columns(1).HeaderText = "Data operazione"
            .Columns(2).HeaderText = "Dal"
            .Columns(3).HeaderText = "Al"
            .Columns(4).HeaderText = "Saldo"
            .Columns(5).HeaderText = "Totale"
            .Columns(6).HeaderText = "Sconto"
            .Columns(7).HeaderText = "Tot scontato"
            .Columns(8).HeaderText = "Stato"
            .Columns(9).HeaderText = "Tipo"
            .Columns(10).HeaderText = "id"
            .Columns(11).HeaderText = "ntipo"
            .Columns(12).HeaderText = "ntab"
            .Columns(13).HeaderText = "Gestione"
            .Columns(14).HeaderText = "abbuono"


            .Columns(0).Width = 150
            .Columns(1).Width = 120
            .Columns(2).Width = 90
            .Columns(3).Width = 90
            .Columns(4).Width = 80
            .Columns(5).Width = 80
            .Columns(6).Width = 80
            .Columns(7).Width = 90
            .Columns(8).Width = 100
            .Columns(9).Width = 120
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Width = 100
            .Columns(14).Visible = False

            .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Dal/Al and Stato are centred, the amount columns 4 to 7 are right-aligned, and the
            ' remaining columns are left-aligned.
            For j = 2 To 3
                .Columns(j).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
            For j = 4 To 7
                .Columns(j).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            .Columns(8).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            For j = 9 To .ColumnCount - 1
                .Columns(j).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            Next

        End With

    End Sub

    ''' <summary>
    ''' Overload with a tipoMovimenti argument. It maps the type to its table and key field, then
    ''' builds one UPDATE with the WHERE always present. Example: ISCRIZIONE_ATTIVITA, whole
    ''' account, client 7, nTab 2 gives "UPDATE tblIscrizioni SET saldato=true WHERE cod_cli=7 AND
    ''' nTab=2". It neither closes the connection nor sets strConn, so it runs on whatever strConn
    ''' currently holds.
    ''' </summary>
    Public Sub querySettaSaldato(ByVal bContoTotale As Boolean, ByVal tipoMovimento As tipoMovimenti, _
    ByVal idpren As Long, ByVal nTab As Int32, ByVal idcliente As Long)
        Dim strSQL As String
        Dim strTbl As String, strCampoPren As String

        strTbl = "" : strCampoPren = ""

        Select Case tipoMovimento
            Case tipoMovimenti.PRENOTAZIONE
                strTbl = "tblPrenotazioni"
                strCampoPren = "idpren"
            Case tipoMovimenti.NOLEGGIO
                strTbl = "tblNoleggi"
                strCampoPren = "idnoleggio"
            Case tipoMovimenti.INGRESSO
                strTbl = "tblIngressi"
                strCampoPren = "idingresso"
            Case tipoMovimenti.ISCRIZIONE_ATTIVITA
                strTbl = "tblIscrizioni"
                strCampoPren = "id"
        End Select

        strSQL = "UPDATE " & strTbl & " SET saldato=true WHERE "

        ' A single movement is picked by its key field; the whole-account path uses the client
        ' code instead. In both cases the nTab restriction is added afterwards.
        If Not bContoTotale Then
            strSQL &= strCampoPren & "= " & idpren
        Else
            strSQL &= "cod_cli=" & idcliente
        End If
        strSQL &= " AND nTab=" & nTab

        eseguiQuery(strSQL)

    End Sub

End Module
