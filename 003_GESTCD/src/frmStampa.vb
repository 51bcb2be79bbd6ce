' The form lets the user choose which fields of the clients or employees table to include and type
' a filter value per field in the grid dgCampi, then turns those choices into an SQL query.
' visualizza must run first: it sets the table, mode and optional record code, fills the field
' grid, checks the default fields and shows the form modally. The toolbar then exports, prints a
' list or a single-record sheet, or, in advanced-search mode, hands the built query back to the
' caller. CaricaClientiInGriglia is the shared query builder; on any invalid input it shows a
' message and returns an empty string, and every caller stops on empty. In dgCampi, column 0 is
' the include checkbox, 1 the user-facing label, 2 the "=" sign and 3 the filter value.
Imports fgen.mdlGrafica
Friend Class frmStampa
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' 1 selects tblClienti and allows the certificates join, 2 selects tblDipendenti; set from the
    ''' tipo argument of visualizza.
    ''' </summary>
    Private nApertura As Short
    Private nStop As Short
    Private tblApertura As String
    ''' <summary>
    ''' Labels checked by default. The match is by containment, so a grid label counts if it appears
    ''' anywhere inside an entry, ignoring case: a label "CODICE" is found inside "CODICE FISCALE".
    ''' </summary>
    Private strPredefiniti As String() = {"COGNOME", "NOME", "DATA ISCRIZIONE", "DATA ASSUNZIONE", "CITTA'", _
                                        "PROVINCIA", "CODICE FISCALE", "PARTITA IVA", "N° DOCUMENTO", "CODICE", "CODICE CLIENTE", "CODICE DIPENDENTE", "TELEFONO"}
    ''' <summary>
    ''' When set, queries are restricted to that single record and the print button produces a
    ''' one-record sheet instead of a list.
    ''' </summary>
    Private cod_cli As String = "" 'va valorizzata quando il form è richiamato all'interno di un certo cliente.
    Private bRicercaAvanzata As Boolean
    ''' <summary>
    ''' Read by visualizza after the dialog closes; stays empty unless confermaRicerca produced a
    ''' valid query.
    ''' </summary>
    Private strRitorno As String = "" 'per ritornare come stringa la query su SL o IND.
    ''' <summary>
    ''' Sets the include checkbox of every row to the same value, backing the select-all and
    ''' select-none buttons.
    ''' </summary>
    Private Sub bCheck(ByRef valore As Boolean)
        Dim i As Integer
        For i = 0 To dgCampi.Rows.Count - 1
            dgCampi.Rows(i).Cells(0).Value = valore
        Next i
    End Sub
    ''' <summary>
    ''' Clears every checkbox first, so only rows matching strPredefiniti end up checked, whatever
    ''' was checked before.
    ''' </summary>
    Private Sub chekkaPredefiniti()
        Dim i As Short
        Dim j As Short
        With dgCampi
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = False
                For j = 0 To strPredefiniti.Length - 1
                    If InStr(strPredefiniti(j), .Rows(i).Cells(1).Value, CompareMethod.Text) Then
                        .Rows(i).Cells(0).Value = True
                    End If
                Next j
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Decides whether a filter cell was filled in. Numbers count only when non-zero, so typing 0
    ''' sets no filter. DBNull is empty, any date counts, and other values count unless they equal
    ''' "", which Nothing does too.
    ''' </summary>
    Private Function isNotVuoto(ByVal strTmp As Object) As Boolean
        If IsNumeric(strTmp) Then
            If strTmp = 0 Then
                isNotVuoto = False
            Else
                isNotVuoto = True
            End If
        ElseIf Not IsDBNull(strTmp) Then
            If IsDate(strTmp) Then
                isNotVuoto = True
            Else
                If strTmp <> "" Then
                    isNotVuoto = True
                Else
                    isNotVuoto = False
                End If
            End If
        Else
            isNotVuoto = False
        End If
    End Function
    'Metodo che tira fuori solo gli utenti da importare.
    Private Function CaricaClientiInGriglia(ByRef strFiltriUsati As String) As String
        ' Builds the SELECT list from checked rows and the WHERE clause from every row whose
        ' filter is filled, checked or not. strFiltriUsati is filled as "label = value, ..." for
        ' the printed subtitle.
        Dim i As Short
        Dim strNomeCampo As String = ""
        Dim strCondizione As Object = Nothing
        Dim strCampiSQL As String = ""
        Dim strWhere As String = ""
        Dim strSql As String
        strFiltriUsati = ""
        For i = 0 To dgCampi.Rows.Count - 1
            ' Column 1 holds the user label, so it is mapped back to the database field name
            ' before use.
            strNomeCampo = getStrCampoDaUtente(dgCampi.Rows(i).Cells(1).Value)
            strCondizione = dgCampi.Rows(i).Cells(3).Value
            If dgCampi.Rows(i).Cells(0).Value Then
                ' Any field whose name contains "DATA", ignoring case, is treated as a date, both
                ' here and in the filter branch below.
                If InStr(1, strNomeCampo, "DATA", CompareMethod.Text) = 0 Then
                    strCampiSQL = strCampiSQL & strNomeCampo & ","
                Else
                    ' Date columns are formatted day/month/year in the query itself, so the export
                    ' and the print receive text already formatted.
                    strCampiSQL = strCampiSQL & "format(" & strNomeCampo & ",'dd/mm/yyyy')" & ","
                End If
            End If
            If isNotVuoto(strCondizione) Then
                strFiltriUsati = strFiltriUsati & dgCampi.Rows(i).Cells(1).Value & " = " & strCondizione & ", "
                If InStr(1, strNomeCampo, "DATA", CompareMethod.Text) Then
                    'ha messo qualcosa diverso dalla data anche se richiesta la data
                    If Not IsDate(strCondizione) Then
                        ' A non-date value in a date field aborts the whole build; the empty
                        ' return tells every caller to stop.
                        MsgBox("La data inserita non è corretta per il campo: '" & dgCampi.Rows(i).Cells(1).Value & "', verificare e riprovare!", MsgBoxStyle.Exclamation, "DATA NON VALIDA")
                        Return ""
                    Else
                        ' Dates are compared for equality using # delimiters around the value from
                        ' getFormatoData.
                        strWhere = strWhere & strNomeCampo & "=#" & getFormatoData(strCondizione, True) & "# AND "
                    End If
                ElseIf Not InStr(1, strNomeCampo, "COD_CLI", CompareMethod.Text) = 0 Or Not InStr(1, strNomeCampo, "CANCELLATO", CompareMethod.Text) = 0 Then
                    If InStr(1, strNomeCampo, "COD_CLI", CompareMethod.Text) Then
                        If IsNumeric(strCondizione) Then
                            strWhere = strWhere & strNomeCampo & "=" & strCondizione & " AND "
                        Else
                            MsgBox("Il codice cliente può contenere solo numeri, verificare e riprovare!", MsgBoxStyle.Exclamation, "CODICE CLIENTE NON VALIDO")
                            Return ""
                        End If
                    End If
                    If InStr(1, strNomeCampo, "CANCELLATO", CompareMethod.Text) Then
                        If strCondizione IsNot Nothing Then
                            ' The check is on the lower-cased text, so "Sì", "TRUE" and "Vero" all
                            ' give =true; any other word aborts the build.
                            Select Case LCase(strCondizione)
                                Case "si", "sì", "1", "true", "vero"
                                    strWhere = strWhere & strNomeCampo & "=true AND "
                                Case "no", "0", "false", "falso"
                                    strWhere = strWhere & strNomeCampo & "=false AND "
                                Case Else
                                    MsgBox("Il campo 'CANCELLATO' può contenere solo valori che indicano il vero o il falso, verificare e riprovare!", MsgBoxStyle.Exclamation, "VALORE NON VALIDO")
                                    Return ""
                            End Select
                        End If
                    End If
                Else
                    ' Substring match on both sides; single quotes are doubled, so D'Angelo
                    ' becomes D''Angelo inside the literal.
                    strWhere = strWhere & strNomeCampo & " like '%" & Replace(CStr(strCondizione), "'", "''") & "%' AND "
                End If

            End If
        Next i
        ' At least one checked field is required, even in advanced search where the column list is
        ' replaced below.
        If strCampiSQL = "" Then
            MsgBox("Selezionare almeno un campo per l'esportazione!", MsgBoxStyle.Exclamation, "NESSUN CAMPO SELEZIONATO")
            Return ""
        Else
            If strFiltriUsati <> "" Then strFiltriUsati = getStringaSenzaFinale(strFiltriUsati, 2)
            strCampiSQL = getStringaSenzaFinale(strCampiSQL, 1)
            If strWhere <> "" Then strWhere = " WHERE " & getStringaSenzaFinale(strWhere, 4)
            strSql = "Select " & strCampiSQL & " from " & tblApertura
            ' The field name is qualified with the table, because with the certificates join both
            ' tables have a cod_cli column.
            If InStr(1, strSql, "COD_CLI", CompareMethod.Text) Then
                strSql = Replace(strSql, "COD_CLI", tblApertura & ".cod_cli")
            End If
            If InStr(1, strWhere, "COD_CLI", CompareMethod.Text) Then
                strWhere = Replace(strWhere, "COD_CLI", tblApertura & ".cod_cli")
            End If
            ' Clients always get the certificates join here, so date fields coming from
            ' tblCertificati can be selected and filtered.
            If nApertura = 1 Then
                strSql = strSql & " left join tblCertificati on " & tblApertura & ".cod_cli=tblCertificati.cod_cli"
            End If
            strSql = strSql & strWhere
            strSql = strSql & " order by cognome,nome"

            ' Advanced search keeps the same WHERE but returns only a combined name and the code,
            ' ordered like the normal query.
            If bRicercaAvanzata Then
                'Me lo seleziono con un solo campo: nome e cognome ed il cod_cli.
                strSql = "Select nome + ' ' + cognome as Nominativo,cod_cli from " & tblApertura & strWhere & " order by cognome,nome"
            End If

            Return strSql
        End If
    End Function
    ''' <summary>
    ''' Builds the query, opens the connection, passes the shared recordset rs to the Excel export
    ''' with the checked labels as headers, then closes the connection.
    ''' </summary>
    Private Sub esporta()
        Dim strFiltriUsati As String = ""
        Dim sSql As String = CaricaClientiInGriglia(strFiltriUsati)
        Dim strCampi As String
        'verifico che nel metodo di caricamento precedente, avvenuto attraverso  la routine condivisa,
        'tutti le condizioni siano risultate vere e dunque sia uscito il flusso dei clienti
        If sSql = "" Then Exit Sub
        strCampi = getStrCampiUtente()
        apriConnessione(sSql, False)
        Call getEsportazioneExcel(rs, "", strCampi)
        chiudiConnessione(False)
    End Sub
    ''' <summary>
    ''' Returns the checked labels in grid order, the same order CaricaClientiInGriglia uses for the
    ''' SELECT list, so header positions match the query's columns.
    ''' </summary>
    Private Function getStrCampiUtente() As String
        Dim strCampi As String
        Dim numCampi As Short
        Dim i As Short
        strCampi = ""
        numCampi = -1
        For i = 0 To dgCampi.Rows.Count - 1
            If dgCampi.Rows(i).Cells(0).Value Then
                numCampi = numCampi + 1
                strCampi = strCampi & dgCampi.Rows(i).Cells(1).Value & ","
            End If
        Next i
        'rimuovo l'ultima ','
        getStrCampiUtente = getStringaSenzaFinale(strCampi, 1)
    End Function
    ''' <summary>
    ''' Prints the filtered records as a list in dgvStampa: one column per checked label, one row
    ''' per record.
    ''' </summary>
    Private Sub stampaDgv()
        'stampa la griglia che mostra l'elenco utilizzando dgi e non flex grid
        Dim strTemp As String
        Dim row As DataGridViewRow
        Dim strSql As String
        Dim strFiltriUsati As String = ""
        Dim strCampi As String

        strSql = CaricaClientiInGriglia(strFiltriUsati)
        If strSql = "" Then Exit Sub
        strCampi = getStrCampiUtente()

        With dgvStampa
            ' bRsEOF is False when the query returned rows; rs is then read here and the
            ' connection is closed only on this path.
            If bRsEOF(strSql, False) = False Then
                Dim arrCampi() As String = Split(strCampi, ",")
                .Rows.Clear()
                .RowCount = 1
                .ColumnCount = arrCampi.Length
                Dim indiceAttuale As Integer
                For indiceAttuale = 0 To arrCampi.Length - 1
                    ' The label is passed ByRef, so getColWidthCampoDgv may shorten it in the
                    ' array before it becomes the header: "CODICE CLIENTE" gets header "COD." and
                    ' width 50.
                    .Columns(indiceAttuale).Width = getColWidthCampoDgv(arrCampi(indiceAttuale))
                    .Columns(indiceAttuale).HeaderText = arrCampi(indiceAttuale)
                Next

                Dim ii As Integer
                Do Until rs.EOF
                    row = New DataGridViewRow()
                    row.CreateCells(dgvStampa)
                    For ii = 0 To rs.Fields.Count - 1
                        'Fa schifo perchè ho dei problemi con la versione beta di access 2010.
                        row.Cells(ii).Value = rs.Fields(ii).Value.ToString
                    Next
                    .Rows.Add(row)
                    rs.MoveNext()
                Loop
                chiudiConnessione(False)
                ' Title from the table name: "tblClienti" becomes "tblclienti" and then "Lista
                ' clienti".
                strTemp = "Lista " & Replace(LCase(tblApertura), "tbl", "")
                If strFiltriUsati <> "" Then
                    ' The list of used filters is reused as the print subtitle, or "nessuno" when
                    ' no filter was set.
                    strCampi = "Filtri usati: " & strFiltriUsati
                Else
                    strCampi = "Filtri usati: nessuno"
                End If
                StampaGriglia(dgvStampa, strTemp, strCampi, True, True, False)
            Else
                MessageBox.Show("Nessun nominativo trovato con i parametri impostati. Stampa annullata.", "NESSUN NOMINATIVO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns the print width for a label and may abbreviate the label in place. Unknown labels
    ''' get width 100.
    ''' </summary>
    Private Function getColWidthCampoDgv(ByRef campo As String) As Integer
        Select Case UCase(campo)
            Case "CODICE", "CODICE CLIENTE"
                campo = "COD."
                Return 50
            Case "CODICE IMPRONTA"
                campo = "COD. IMPRONTA"
                Return 110
            Case "COGNOME", "NOME"
                Return 130
            Case "TELEFONO", "CELLULARE", "FAX"
                Return 100
            Case "E-MAIL"
                Return 150
            Case "FOTO"
                Return 150
            Case "DATA ISCRIZIONE", "DATA ASSUNZIONE", "DATA CERTIFICATO"
                Return 100
            ' For these two labels only the ISCRIZIONE replacement applies: "DATA RINNOVO
            ' ISCRIZIONE" becomes "DATA RINNOVO ISCRIZ.".
            Case "DATA RINNOVO ISCRIZIONE", "DATA PRIMA ISCRIZIONE"
                campo = campo.Replace("PRESENTAZIONE", "PRESENT.")
                campo = campo.Replace("ISCRIZIONE", "ISCRIZ.")
                campo = campo.Replace("SCADENZA", "SCAD.")
                Return 150
            Case "DATA PRESENTAZIONE CERTIFICATO", "ORA PRESENTAZIONE CERTIFICATO", "DATA SCADENZA CERTIFICATO"
                ' "DATA SCADENZA CERTIFICATO" becomes "DATA SCAD. CERTIF." and "ORA PRESENTAZIONE
                ' CERTIFICATO" becomes "ORA PRESENT. CERTIF.".
                campo = campo.Replace("PRESENTAZIONE", "PRESENT.")
                campo = campo.Replace("ISCRIZIONE", "ISCRIZ.")
                campo = campo.Replace("SCADENZA", "SCAD.")
                campo = campo.Replace("CERTIFICATO", "CERTIF.")
                Return 150
            Case "INDIRIZZO"
                Return 300
            Case "CITTA'"
                Return 100
            Case "PROVINCIA"
                campo = "PROV."
                Return 50
            Case "CAP"
                Return 50
            Case "CODICE FISCALE", "PARTITA IVA", "N° DOCUMENTO"
                ' "CODICE FISCALE" becomes "COD. FISCALE", "PARTITA IVA" becomes "P. IVA"; "N°
                ' DOCUMENTO" keeps its text.
                campo = campo.Replace("CODICE", "COD.")
                campo = campo.Replace("PARTITA", "P.")
                Return 130
            Case "NOTE"
                Return 300
            Case "N° TESSERA"
                Return 100
            Case "CANCELLATO"
                Return 100
            Case "CODICE INTERNO"
                Return 110
            Case Else
                Return 100
        End Select
    End Function
    ''' <summary>
    ''' Prints one record as a two-column sheet: labels of the checked fields in column 0 and that
    ''' record's values in column 1. It ignores the filter column and uses cod_cli to choose the
    ''' record.
    ''' </summary>
    Private Sub stampaSchedaDgv()
        Dim sFiltriUsati As String = ""
        Dim strCampi As String = getStrCampiUtente()
        Dim strTemp As String
        Dim sIntestazione As String

        Dim arrCampi() As String
        Dim strSql As String
        With dgvStampa
            arrCampi = Split(strCampi, ",")
            .Rows.Clear()
            ' Two fixed columns: a 200-wide label column and a 700-wide value column.
            .ColumnCount = 2
            .Columns(0).Width = 200
            .Columns(1).Width = 700
            Dim indiceAttuale As Integer
            For indiceAttuale = 0 To arrCampi.Length - 1
                sFiltriUsati = sFiltriUsati & getStrCampoDaUtente(arrCampi(indiceAttuale)) & ","
                ' One sheet row per checked label, added in the same order as the SELECT list, so
                ' row i receives field i below.
                .Rows.Add(arrCampi(indiceAttuale) & ":")
            Next
            sFiltriUsati = getStringaSenzaFinale(sFiltriUsati, 1)
            If InStr(1, sFiltriUsati, "COD_CLI", CompareMethod.Text) Then
                sFiltriUsati = Replace(sFiltriUsati, "COD_CLI", tblApertura & ".cod_cli")
            End If

            'carica la griglia
            strSql = ""
            ' Unlike CaricaClientiInGriglia, the certificates join is added only when the form was
            ' opened in certificate mode, matching the field list built by CaricaGrigliaCampi.
            If nApertura = 1 And bCert Then
                strSql = "Select " & sFiltriUsati & " from " & tblApertura & " left join tblCertificati on " & tblApertura & ".cod_cli=tblCertificati.cod_cli"
            Else
                strSql = "Select " & sFiltriUsati & " from " & tblApertura
            End If
            If cod_cli <> "" Then strSql = strSql & " where " & tblApertura & ".cod_cli=" & cod_cli

            If strSql = "" Then Exit Sub
            strTemp = ""
            Select Case nApertura
                Case 1
                    strTemp = "cliente"
                Case 2
                    strTemp = "dipendente"
            End Select
            If bRsEOF(strSql, False) = False Then
                Dim indiceRec As Integer
                For indiceRec = 0 To rs.Fields.Count - 1
                    ' Only the first record is read; Nullo wraps each field before ToString.
                    .Rows(indiceRec).Cells(1).Value = Nullo(rs.Fields(indiceRec)).ToString
                Next
                ' The header is the configured name, with a P.IVA line added only when one is set.
                sIntestazione = intestazioneStampe.nome & IIf(intestazioneStampe.piva = "", "", vbCrLf & "P.IVA: " & intestazioneStampe.piva)
                ' The title reads the nome and cognome fields by name, so both must be among the
                ' checked fields for the query to contain them.
                strSql = vbCrLf & "Scheda " & strTemp & ": " & Nullo(rs.Fields("nome")) & " " & Nullo(rs.Fields("cognome"))
                StampaGriglia(dgvStampa, sIntestazione, strSql, False, False, True)
                chiudiConnessione(False)
            End If
        End With
    End Sub

    Private Sub frmStampa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub
    Private Sub inizializzaForm()
        ' Advanced search hides buttons 1 and 2, the quick-selection panel and the checkbox
        ' column, and shows button 4 instead.
        _Toolbar1_Button1.Visible = Not (bRicercaAvanzata)
        _Toolbar1_Button2.Visible = Not (bRicercaAvanzata)
        _Toolbar1_Button4.Visible = bRicercaAvanzata
        panSelRapide.Visible = Not (bRicercaAvanzata)
        dgCampi.Columns(0).Visible = Not (bRicercaAvanzata)
        Me.Text = IIf(bRicercaAvanzata, "RICERCA AVANZATA", "STAMPA / ESPORTA NOMINATIVI")
    End Sub
    ''' <summary>
    ''' Order matters: the table and flags must be set before CaricaGrigliaCampi queries them, and
    ''' the defaults are checked only once the grid has rows. ShowDialog blocks until the form
    ''' closes, after which strRitorno is returned. A tipo other than 1 or 2 leaves tblApertura
    ''' unset.
    ''' </summary>
    Public Function visualizza(ByRef tipo As tipoApertura, Optional ByRef bRicerca As Boolean = False, Optional ByRef bCertificato As Boolean = False, Optional ByRef idcliente As String = "") As Object
        nApertura = CShort(tipo)
        Call setNomePC()
        Select Case nApertura
            Case 1
                tblApertura = "tblClienti"
            Case 2
                tblApertura = "tblDipendenti"
        End Select
        bCert = bCertificato
        bRicercaAvanzata = bRicerca
        cod_cli = idcliente
        Call inizializzaForm()
        Call CaricaGrigliaCampi()
        Call chekkaPredefiniti()
        Me.ShowDialog()
        visualizza = strRitorno
    End Function
    ''' <summary>
    ''' Hides any field whose name contains "tessera" plus idtemplate, data_presentazione and
    ''' ora_presentazione, ignoring case; so from the certificates join only data_cert reaches the
    ''' grid.
    ''' </summary>
    Private Function bIncludiCampo(ByVal strCampo As String) As Boolean
        Dim bRis As Boolean = False
        strCampo = LCase(strCampo)
        If InStr(1, LCase(strCampo), "tessera", CompareMethod.Text) = 0 And _
            Not strCampo = "idtemplate" And _
            Not strCampo = "data_presentazione" And _
            Not strCampo = "ora_presentazione" Then
            bRis = True
        Else
            bRis = False
        End If
        bIncludiCampo = bRis
    End Function
    ''' <summary>
    ''' Builds one grid row per field returned by the query, so the offered fields follow the
    ''' table's actual columns rather than a fixed list.
    ''' </summary>
    Private Sub CaricaGrigliaCampi()
        Dim i As Short
        Dim strSql As String
        With dgCampi
            .Rows.Clear()
            If nApertura = 1 And bCert Then
                strSql = "Select " & tblApertura & ".*,tblCertificati.data_cert,tblCertificati.data_presentazione,tblCertificati.ora_presentazione" & " from " & tblApertura & " left join tblCertificati on " & tblApertura & ".cod_cli=tblCertificati.cod_cli"
            Else
                strSql = "Select * from " & tblApertura
            End If

            ' The record code is appended unquoted, so the cod_cli comparison is numeric.
            If cod_cli <> "" Then strSql = strSql & " where " & tblApertura & ".cod_cli=" & cod_cli
            Call apriConnessione(strSql, False)
            For i = 0 To rs.Fields.Count - 1
                If bIncludiCampo(rs.Fields(i).Name) Then
                    ' With a cod_cli the condition column is prefilled with that record's current
                    ' values. Otherwise, or when no record has that code, it starts blank.
                    .Rows.Add(False, getStrUtenteDaCampo(rs.Fields(i).Name), "=", If(cod_cli = "" OrElse rs.EOF, "", rs.Fields(i).Value))
                End If
            Next i
            chiudiConnessione(False)
        End With
    End Sub
    ''' <summary>
    ''' 0 re-applies the default checks, 1 checks all, 2 unchecks all, 3 clears every filter value.
    ''' </summary>
    Private Sub eseguiOperazione(ByRef Index As Short)
        Select Case Index
            Case 0
                Call chekkaPredefiniti()
            Case 1
                Call bCheck(True)
            Case 2
                Call bCheck(False)
            Case 3
                Call pulisciCampiTesto()
        End Select
    End Sub
    Private Sub pulisciCampiTesto()
        With dgCampi
            Dim i As Short
            For i = 0 To .Rows.Count - 1
                ' Clearing to "" makes isNotVuoto treat each filter as empty, so no WHERE
                ' condition is built.
                .Rows(i).Cells(3).Value = ""
            Next i
        End With
    End Sub
    Private Sub confermaRicerca()
        Dim strFiltriUsati As String = ""
        'agginugo questa riga perchè in fase di edit non aggiornava l'ultima cella editata.
        If dgCampi.CurrentCell IsNot Nothing Then dgCampi.CurrentCell.Value = dgCampi.CurrentCell.EditedFormattedValue
        strRitorno = CaricaClientiInGriglia(strFiltriUsati)
        'Verifico se l'utente ha settato qualche campo e gli condizioni val mi ha fatto uscire la query per prelevare
        'questi nominativi. Se uscita cioè è diversa da stringa vuota chiudo la maschera e ritorno su codice da chiamante.
        If strRitorno <> "" Then Me.Close()
    End Sub
    ''' <summary>
    ''' One handler serves all four toolbar buttons and dispatches on each button's Tag, so the tags
    ''' must match these strings exactly.
    ''' </summary>
    Private Sub _Toolbar1_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click
        Dim button As System.Windows.Forms.ToolStripItem = CType(sender, System.Windows.Forms.ToolStripItem)
        Select Case button.Tag
            Case "esporta"
                Call esporta()
            Case "stampa"
                ' With a record code set, printing switches from the filtered list to the
                ' single-record sheet.
                If cod_cli = "" Then
                    Call stampaDgv()
                Else
                    Call stampaSchedaDgv()
                End If
            Case "ricerca"
                Call confermaRicerca()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        eseguiOperazione(3)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        eseguiOperazione(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        eseguiOperazione(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        eseguiOperazione(2)
    End Sub
End Class
