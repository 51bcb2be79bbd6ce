Option Explicit On
Module mdlEsportaExcel

    Private oExcel As Object
    Private objExlSht As Object
    Private stCell As ExlCell

    Private Structure ExlCell
        Dim Row As Integer
        Dim Col As Integer
    End Structure

    Public Sub ToExcel(ByRef Sn As ADODB.Recordset, ByRef strCaption As String, Optional ByRef strCampi As Object = Nothing)
        'esporto il recordset passato come parametro in Excel

        'creo un nuovo documento
        If CreaOggettoExcel() Is Nothing Then Exit Sub

        Try
            'creo il foglio excel
            CreaWorkSheet(strCaption)

            'copio i dati della query nel foglio
            'Default VALORI
            If IsNothing(strCampi) Then
                CopyRecords(Sn, objExlSht, stCell)
            Else
                CopyRecords(Sn, objExlSht, stCell, strCampi)
            End If
        Finally
            DistruggiOggettoExcel()
        End Try
        ' Sn is ByRef, so the caller's recordset variable is cleared.
        Sn = Nothing

    End Sub

    ''' <summary>
    ''' The grid goes out through the main program's grid export (mdlExcel), which has no field list.
    ''' </summary>
    Public Sub ToExcel(ByRef ms As DataGridView, ByRef strCaption As String, Optional ByRef strCampi As Object = Nothing)
        mdlExcel.EsportaExcel(ms, strCaption)
    End Sub

    Private Function CreaOggettoExcel() As Object
        'crea un oggetto excel
        System.Windows.Forms.Application.DoEvents()

        On Error Resume Next
        ' Reuse a running Excel if there is one. An error (429 on Windows, 5 under Mono's runtime)
        ' means none is running, so a new one is started.
        oExcel = GetObject(, "Excel.Application")
        If Err.Number <> 0 Then
            Err.Clear()
            oExcel = CreateObject("Excel.Application")
            If Err.Number <> 0 Then
                MsgBox(Err.Number & ": Impossibile esportare il file su Excel." & vbCrLf & _
                       "Microsoft Office Excel non risulta installato", vbExclamation + vbOKOnly, "EXCEL NON INSTALLATO")
                Return Nothing
            End If
        End If
        Return oExcel
    End Function


    Private Sub CreaWorkSheet(ByVal strCaption As String)
        'crea un nuovo workSheet

        Dim oWb As Object

        oExcel.Workbooks.Add()
        oWb = oExcel.ActiveWorkbook
        objExlSht = oWb.Sheets(1)

        'inizializzo la struttura contenente la riga e la colonna dell'oggetto Excel a 1
        stCell.Row = 1
        stCell.Col = 1
    End Sub

    Private Sub CopiaRecord(ByRef Sn As ADODB.Recordset, Optional ByRef strCampi As Object = Nothing)
        'Copia un recordset all'interno del foglio Excel
        If IsNothing(strCampi) Then
            CopyRecords(Sn, objExlSht, stCell)
        Else
            CopyRecords(Sn, objExlSht, stCell, strCampi)
        End If

    End Sub

    ''' <summary>
    ''' Excel is handed to the user visible and interactive before the references are released, so
    ''' it stays open.
    ''' </summary>
    Private Sub DistruggiOggettoExcel()
        'rendo l'oggetto excel visibile all'utente ed interattivo
        'defaults
        oExcel.Visible = True
        oExcel.Interactive = True

        'distruggo l'oggetto foglio di lavoro
        objExlSht = Nothing

        'distruggo l'oggetto applicazione
        oExcel = Nothing

    End Sub

    Private Sub CopyRecords(ByRef rs As ADODB.Recordset, ByRef ws As Object, ByRef StartingCell As ExlCell, Optional ByRef strCampi As Object = Nothing)
        '----------------------------------------------------------------------------------------
        '   Routine:
        '   Copies the entire contents of a recordset to a worksheet starting at the
        '   specified cell.  Also writes the column headings.
        '   Parameters:
        '   rs = recordset
        '   ws = worksheet object to copy to
        '   StartingCell = upper left cell
        '   strCampi = optional comma separated column headings
        '----------------------------------------------------------------------------------------

        Dim i As Integer
        Dim iCol As Integer
        Dim fldCur As ADODB.Field
        Dim iLow As Short
        Dim vaAllData(1, 1) As Object
        Dim vaCampi() As String


        '   Optimization: dump the entire recordset into
        '   a 2 dimensional array
        '   dimensiono il recordset allocando lo spazio dinamicamente
        If rs.RecordCount <> 0 Then rs.MoveLast()
        ' ReDim bounds are inclusive, so this leaves one spare row and column. With 3 records and
        ' 2 fields the array is 5 x 3, but only 4 rows x 2 columns are written.
        ReDim vaAllData(rs.RecordCount + 1, rs.Fields.Count)
        iCol = 0

        If IsNothing(strCampi) Then
            For Each fldCur In rs.Fields
                vaAllData(0, iCol) = fldCur.Name
                iCol = iCol + 1
            Next
        Else
            ' Headings map to fields in order. Spaces after commas are kept as part of the
            ' heading.
            vaCampi = Split(strCampi, ",")
            For iLow = 0 To UBound(vaCampi)
                vaAllData(0, iCol) = vaCampi(iLow)
                iCol = iCol + 1
            Next
        End If

        ' Go back to the first record, since MoveLast left the cursor at the end.
        If rs.RecordCount <> 0 Then rs.MoveFirst()
        For i = 1 To rs.RecordCount
            For iCol = 0 To rs.Fields.Count - 1
                If IsDBNull(rs.Fields(iCol).Value) Then
                    ' Null fields become empty cells.
                    vaAllData(i, iCol) = ""
                Else
                    ' The leading apostrophe makes Excel store numbers as text, so leading zeros
                    ' and long codes are kept as written.
                    vaAllData(i, iCol) = IIf(IsNumeric(rs.Fields(iCol).Value), "'" & rs.Fields(iCol).Value, rs.Fields(iCol).Value)
                End If
            Next iCol
            rs.MoveNext()
        Next i
        '   Now copy the array to the worksheet in one operation:
        ws.Range(ws.Cells(StartingCell.Row, StartingCell.Col), _
                 ws.Cells(StartingCell.Row + rs.RecordCount, StartingCell.Col + rs.Fields.Count - 1)).Value = vaAllData

    End Sub


End Module
