''' <summary>
''' Builds SQL filters from the module's shared filter fields, runs the resulting queries and writes
''' each record as a row of a DataGridView with client, dates, remaining balance and payment state.
''' disegnaGriglia sets up the 14-column movement grid, and ScriviInGriglia fills it by column
''' index, so the two must keep the same column order. CaricaAttivita and CaricaMovimentiCredito
''' pass each fetched record to ScriviInGriglia, while caricaDettagliMovimento draws and fills a
''' separate three-column activity grid. The filter fields, and strConn for the detail methods, must
''' be set before loading. querySettaSaldato marks records as paid.
''' </summary>
Module mdlXQueryRidotto

    ''' <summary>
    ''' Shared filter state read by getStrWhere and the loaders; callers set these fields before
    ''' loading a grid.
    ''' </summary>
    Public nMov As Int16
    Public nPagam As Int16
    Public nTempo As Int16
    Public nTipoMov As Int16
    Public codCliente As Long
    Public dataDa As Date
    Public dataA As Date
    ''' <summary>
    ''' idLstProgramma goes into every filter as nTab and into hidden column 12; strLstProgramma is
    ''' written to column 13.
    ''' </summary>
    Public idLstProgramma As Int16
    Public strLstProgramma As String

    ''' <summary>
    ''' Each strWhere* helper yields an empty string when its filter does not apply; non-empty
    ''' pieces are joined with AND, and the first one gets the WHERE keyword.
    ''' </summary>
    Public Function getStrWhere(strTbl As String, tipo As tipoMovimenti) As String
        Dim strFiltro(5) As String, strWhere As String = "", bPrimo As Boolean = False

        strFiltro(0) = strWhereMovimento(nMov, strTbl)
        bPrimo = False

        If strFiltro(0) <> "" Then
            strWhere = strWhere & "WHERE " & strFiltro(0)
            bPrimo = True
        End If

        strFiltro(1) = strWherePagamento(nPagam, strTbl)
        strFiltro(2) = strWhereCliente(codCliente, strTbl)
        strFiltro(3) = strWhereData(dataDa, dataA, strTbl)
        strFiltro(4) = strWhereTempo(nTempo, strTbl)
        ' This piece is never empty, so the result always has a WHERE clause; callers depend on
        ' that when they append further " AND ..." text.
        strFiltro(5) = strTbl & ".nTab=" & idLstProgramma

        ' Starts at 1 because filter 0 was handled above; for example, with only the client and
        ' program filters set the result is " WHERE <client> AND tbl.nTab=<program>".
        Dim f As Int16 = 1
        Do While f <= UBound(strFiltro)
            If strFiltro(f) <> "" Then
                If bPrimo Then
                    strWhere = strWhere & " AND " & strFiltro(f)
                Else
                    strWhere = strWhere & " WHERE " & strFiltro(f)
                    bPrimo = True
                End If
            End If
            f = f + 1
        Loop

        Return strWhere
    End Function
    Public Sub CaricaMovimentiCredito(ByRef ms As DataGridView)
        Dim objGrid As DataGridView = ms
        Dim strWhere1 As String = "", strWhere2 As String = ""
        Dim strQuery As String = "SELECT * FROM tblAcconti "

        ' idpren=0 selects deposit receipts not tied to any booking; the client condition is added
        ' only when a client filter is active.
        strWhere1 = " WHERE nTab=" & idLstProgramma & " AND idpren=0 " 'ricevuta non associata ad acconto
        strWhere2 = strWhereCliente(codCliente, "tblAcconti")
        If strWhere2 <> "" Then
            strWhere1 = strWhere1 & " AND " & strWhereCliente(codCliente, "tblAcconti")
        End If

        ' Sorting by nTipo keeps receipts of the same type together in the grid.
        Dim strOrderby As String = " ORDER BY nTipo"
        ScriviMovimentiCredito(ms, objConnessioni.strConnGenerale, strQuery & strWhere1 & strOrderby)
        objGrid = Nothing
    End Sub
    Private Sub ScriviMovimentiCredito(ByRef ms As DataGridView, strConnessione As String, query As String)
        Dim idpren As Integer = 0
        ' Sets the shared strConn that CaricaDatiAttivita and getCodiceClienteDaCampoTbl also
        ' read.
        strConn = strConnessione

        Dim dg As DataGridView = ms
        Dim ds As New DataSet
        ' Rows are read only when bNotDatasetEof returns True.
        If bNotDatasetEof(ds, query, strConn, Nothing) Then
            For Each Dr As DataRow In ds.Tables(0).Rows
                idpren = Dr.Item("idpren")
                ' Total and discounted total are passed empty, so ScriviInGriglia works out the
                ' balance from the receipt amount alone; the client name comes from a separate
                ' tblClienti lookup per row.
                ScriviInGriglia(ms, getCampoDaRs("tblClienti", "cod_cli=" & Dr.Item("cod_cli"), "nome,cognome", True, Nothing), Dr.Item("data"), "", "", Dr.Item("acconto"), "", "", vtStrMovimenti(0, Dr.Item("ntipo")), Dr.Item("idpren"), Dr.Item("ntipo"), "", "")
            Next
        End If
        dg = Nothing
    End Sub
    Public Sub CaricaAttivita(ByRef ms As DataGridView, Optional idpren As Object = Nothing, Optional strFiltro As Object = Nothing)
        strConn = objConnessioni.strConnGenerale
        Dim strJoin As String, strWhere As String = "", strOrderby As String

        Dim lastId As Long = 0
        Dim dg As DataGridView = ms

        ' The LEFT JOIN returns one row per deposit, so an enrolment with three deposits comes
        ' back three times; the loop below writes it once.
        strJoin = "SELECT tblIscrizioni.cod_cli,dataiscrizione,dal,al,id,totale,saldato, acconto " & _
            " FROM tblIscrizioni " & _
            " LEFT JOIN tblAcconti ON tblIscrizioni.id = tblAcconti.idpren "
        strWhere = getStrWhere("tblIscrizioni", tipoMovimenti.ISCRIZIONE_ATTIVITA)

        ' The appended AND relies on getStrWhere always producing a WHERE clause.
        If Not IsNothing(idpren) Then
            strWhere = strWhere & " AND tblIscrizioni.id=" & idpren
        End If
        ' The extra filter text is appended as is, so it must start with its own " AND".
        If Not IsNothing(strFiltro) Then
            strWhere = strWhere & strFiltro
        End If

        strOrderby = " ORDER BY tblIscrizioni.dataiscrizione desc,dal desc"
        Dim ds As New DataSet
        If bNotDatasetEof(ds, strJoin & strWhere & strOrderby, strConn, Nothing) Then
            For Each Dr As DataRow In ds.Tables(0).Rows
                ' Rows of one enrolment share the same dates, so the sort puts them next to each
                ' other and only the first of each id is written.
                If lastId = 0 Or Dr.Item("id") <> lastId Then
                    lastId = Dr.Item("id")
                    ' The deposit value is recomputed as SUM(acconto) over this enrolment's
                    ' deposits of this type and program instead of using the joined column;
                    ' saldato is accepted as either 1 or True.
                    ScriviInGriglia(ms, getCampoDaRs("tblClienti", "cod_cli=" & Dr.Item("cod_cli"), "nome,cognome", True, Nothing), Dr.Item("dataiscrizione"), Dr.Item("dal"), Dr.Item("al"), getCampoDaRs("tblAcconti", "cod_cli=" & Dr.Item("cod_cli") & " AND idpren=" & Dr.Item("id") & " AND nTab=" & idLstProgramma & " AND ntipo=" & tipoMovimenti.ISCRIZIONE_ATTIVITA, "SUM(acconto)", Nothing, Nothing), FormattaInEuro(VuotoNumero(Dr.Item("totale"))), IIf(Dr.Item("saldato") = 1 Or Dr.Item("saldato") = True, "SI", "NO"), vtStrMovimenti(0, tipoMovimenti.ISCRIZIONE_ATTIVITA), Dr.Item("id"), tipoMovimenti.ISCRIZIONE_ATTIVITA, "", "")
                End If
            Next
            ds.Clear()
        End If

        dg = Nothing
    End Sub
    ''' <summary>
    ''' Writes one row with column indexes matching disegnaGriglia; the saldato argument is not
    ''' written, since the state shown is derived from the amounts.
    ''' </summary>
    Public Sub ScriviInGriglia(ByRef ms As DataGridView, nome As String, dataPren As String, dal As String, al As String, acconto As String, tot As String, saldato As String, tipomov As String, id As String, ntipo As String, sconto As String, totsconto As String)
        Dim dg As DataGridView = ms
        Dim colore As Color = Color.White
        dg.Rows.Add()
        Dim lastRow As Integer = dg.RowCount - 1

        dg(0, lastRow).Value = nome
        dg(1, lastRow).Value = dataPren
        dg(2, lastRow).Value = dal
        dg(3, lastRow).Value = al

        ' The discounted total takes precedence over the plain total when it is non-zero; for
        ' example total 100 and deposit 30 give a balance of 70 marked DEBITO, total 100 and
        ' deposit 120 give -20 marked CREDITO.
        Dim debito As Double = FormattaInEuro(VuotoNumero(acconto)), colTot As Double = VuotoNumero(FormattaInEuro(totsconto)), strSaldo As String = ""
        ' With no deposit the whole amount is still owed, unless both totals are zero, which
        ' counts as SALDATO.
        If debito = 0 Then
            If colTot <> 0 Then
                debito = VuotoNumero(colTot)
                strSaldo = "DEBITO"
                colore = colSelezionato
            Else
                If VuotoNumero(tot) <> 0 Then
                    debito = VuotoNumero(tot)
                    strSaldo = "DEBITO"
                    colore = colSelezionato
                Else
                    strSaldo = "SALDATO"
                End If
            End If
        Else
            If colTot <> 0 Then
                debito = colTot - debito
            Else
                debito = VuotoNumero(tot) - debito
            End If
            If debito > 0 Then
                strSaldo = "DEBITO"
                colore = colSelezionato
            ElseIf debito = 0 Then
                strSaldo = "SALDATO"
            Else
                strSaldo = "CREDITO"
            End If
        End If

        dg(4, lastRow).Value = FormattaInEuro(debito)

        dg(5, lastRow).Value = FormattaInEuro(tot)
        dg(6, lastRow).Value = sconto
        dg(7, lastRow).Value = FormattaInEuro(VuotoNumero(totsconto))
        dg(8, lastRow).Value = strSaldo
        dg(9, lastRow).Value = Vuoto(tipomov)
        dg(10, lastRow).Value = id
        dg(11, lastRow).Value = ntipo
        dg(12, lastRow).Value = idLstProgramma
        dg(13, lastRow).Value = strLstProgramma
        ' Only the state cell is coloured, and only for rows still in debt.
        If colore = colSelezionato Then dg.Item(8, lastRow).Style.BackColor = colore
        dg = Nothing
    End Sub

    Public Sub disegnaGrigliaAttivita(ByRef ms As DataGridView)
        Dim gr As DataGridView = ms
        ' SuspendLayout and ResumeLayout group the column changes into one layout pass.
        gr.SuspendLayout()
        gr.Rows.Clear()

        gr.ColumnCount = 3
        gr.Columns.Item(0).HeaderText = "Attività"
        gr.Columns.Item(1).HeaderText = "Max partecipanti"
        gr.Columns.Item(2).HeaderText = "Costo"

        gr.Columns(0).Width = 300
        gr.Columns(1).Width = 200
        gr.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The alignment is set on the cell template, so it applies to rows added afterwards.
        gr.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        gr.ResumeLayout()
        gr = Nothing
    End Sub
    Public Sub CaricaDatiAttivita(ByRef ms As DataGridView, ByRef id As Integer, ByRef nTab As Int16)
        Dim strQuery As String = "SELECT idattivita,quota from tblIscrizioni where id=" & id
        Dim vtIdAttivita(0) As String, quota As Double = 0

        Dim ds As New DataSet
        If bNotDatasetEof(ds, strQuery, strConn, Nothing) Then
            ' idattivita holds entries separated by semicolons; only the first row of the result
            ' is used.
            vtIdAttivita = Split(ds.Tables(0).Rows(0).Item("idattivita"), ";")
            quota = ds.Tables(0).Rows(0).Item("quota")
            ds.Clear()
        End If

        Dim gr As DataGridView = ms
        gr.SuspendLayout()

        ' Row height is set on the template before rows are added, so every new row gets it.
        gr.RowTemplate.Height = 40
        gr.Rows.Clear()
        ' The last element after the final separator is skipped, so "x1;x2;" gives two rows, not
        ' three.
        For f = 0 To UBound(vtIdAttivita) - 1
            ' Mid drops the first character of each entry and Val turns the rest into the id, so
            ' an entry "A12" looks up activity 12.
            strQuery = "Select descrizione,prezzo,nMax from tblAttivita where id=" & CLng(Val(Mid(vtIdAttivita(f), 2)))

            If bNotDatasetEof(ds, strQuery, strConn, Nothing) Then

                gr.Rows.Add(ds.Tables(0).Rows(0).Item(0), ds.Tables(0).Rows(0).Item(2), FormattaInEuro(ds.Tables(0).Rows(0).Item(1)) & " €")
                ' Clearing the rows lets the same DataSet be reused on the next pass.
                ds.Clear()

            Else
                ' An entry with no matching activity is shown as the enrolment quota row instead.
                gr.Rows.Add("QUOTA ISCRIZIONE", "-", FormattaInEuro(quota) & " €")
            End If
        Next

        gr.ResumeLayout()
        gr = Nothing
    End Sub
    Public Function caricaDettagliMovimento(ByRef ms As DataGridView, id As Integer, tipo As tipoMovimenti, idprog As Int16) As String
        ' The three columns must exist before CaricaDatiAttivita adds rows; the client code of the
        ' enrolment is returned to the caller.
        disegnaGrigliaAttivita(ms)
        CaricaDatiAttivita(ms, id, idprog)
        Return getCodiceClienteDaCampoTbl("tblIscrizioni", "id", id)
    End Function
    Private Function getCodiceClienteDaCampoTbl(strTbl As String, strCampo As String, nId As Integer) As String
        Dim ds As New DataSet, strQuery As String, cod As String = ""
        strQuery = "Select cod_cli from " & strTbl & " where " & strCampo & "=" & nId
        ' Returns the first row's cod_cli, or an empty string when no record matches the id.
        If bNotDatasetEof(ds, strQuery, strConn, Nothing) Then
            cod = ds.Tables(0).Rows(0).Item(0)
            ds.Clear()
            Return cod
        End If
        Return ""
    End Function

    Public Sub disegnaGriglia(ByRef ms As DataGridView)
        Dim dg As DataGridView = ms
        dg.Rows.Clear()
        dg.MultiSelect = False
        ' Permissions are applied before the columns are rebuilt.
        ImpostaPermessiUtenteGriglia(ms, False, False, False, True, False, True, True)

        dg.ColumnCount = 14
        dg.Columns.Item(0).HeaderText = "Cliente"
        dg.Columns.Item(1).HeaderText = "Data operazione"
        dg.Columns.Item(2).HeaderText = "Dal"
        dg.Columns.Item(3).HeaderText = "Al"
        dg.Columns.Item(4).HeaderText = "Saldo"
        dg.Columns.Item(5).HeaderText = "Totale"
        dg.Columns.Item(6).HeaderText = "Sconto"
        dg.Columns.Item(7).HeaderText = "Tot scontato"
        dg.Columns.Item(8).HeaderText = "Stato"
        dg.Columns.Item(9).HeaderText = "Tipo"
        dg.Columns.Item(10).HeaderText = "id"
        dg.Columns.Item(11).HeaderText = "ntipo"
        dg.Columns.Item(12).HeaderText = "ntab"
        dg.Columns.Item(13).HeaderText = "Gestione"

        dg.Columns(0).Width = 200
        dg.Columns(1).Width = 120
        dg.Columns(2).Width = 90
        dg.Columns(3).Width = 90
        dg.Columns(4).Width = 80
        dg.Columns(5).Width = 80
        dg.Columns(6).Width = 80
        dg.Columns(7).Width = 80
        dg.Columns(8).Width = 100
        dg.Columns(9).Width = 150
        ' Hidden columns keep the record id, movement type and program number for each row written
        ' by ScriviInGriglia.
        dg.Columns(10).Visible = False
        dg.Columns(11).Visible = False
        dg.Columns(12).Visible = False
        dg.Columns(13).Width = 150

        dg.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        For f As Int16 = 2 To 3
            dg.Columns(f).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        For f As Int16 = 4 To 7
            dg.Columns(f).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        dg.Columns(8).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Columns 9 to 13 (type, hidden ids and program) are left aligned.
        For f As Int16 = 9 To dg.ColumnCount - 1
            dg.Columns(f).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next

        dg = Nothing
    End Sub
    Public Sub querySettaSaldato(bContoTotale As Boolean, tipoMovimento As tipoMovimenti, idpren As Long, nTab As Integer, idcliente As Long)
        Dim strQuery As String, strTable As String = "", strCampo As String = ""

        ' Each movement type maps to its table and key column; ISCRIZIONE_ATTIVITA uses
        ' tblIscrizioni keyed by id.
        Select Case tipoMovimento
            Case tipoMovimenti.PRENOTAZIONE
                strTable = "tblPrenotazioni" : strCampo = "idpren"
            Case tipoMovimenti.NOLEGGIO
                strTable = "tblNoleggi" : strCampo = "idnoleggio"
            Case tipoMovimenti.INGRESSO
                strTable = "tblIngressi" : strCampo = "idingresso"
            Case tipoMovimenti.ISCRIZIONE_ATTIVITA
                strTable = "tblIscrizioni" : strCampo = "id"
        End Select

        strQuery = "UPDATE " & strTable & " SET saldato=true WHERE "
        ' With bContoTotale every record of the client is marked paid; otherwise only the record
        ' whose key equals idpren.
        If Not bContoTotale Then
            strQuery = strQuery & strCampo & "= " & idpren
        Else
            strQuery = strQuery & "cod_cli=" & idcliente
        End If
        ' Restricting by nTab keeps the update inside the current program.
        strQuery = strQuery & " AND nTab=" & nTab
        eseguiQuery(strQuery)
    End Sub

End Module
