''' <summary>
''' Exports a DataGridView to a new Excel workbook through late-bound COM automation. EsportaExcel
''' gets or starts Excel, copies the grid into the first worksheet, asks where to save and then
''' clears the Excel reference. oExcel and objWorkBook live at module level and carry the objects
''' between these steps, so CopiaDatiDaGriglia and SalvaFileExcel need CreaOggettoExcel to have
''' succeeded first. strTitolo holds the suggested file name.
''' </summary>
Module mdlExcel
    Public oExcel, objWorkBook As Object
    Dim strTitolo As String

    Public Sub EsportaExcel(ByRef dgv As DataGridView, ByVal titolo As String)
        If CreaOggettoExcel() Is Nothing Then Exit Sub

        strTitolo = titolo
        CopiaDatiDaGriglia(dgv)
        Call SalvaFileExcel(String.Empty)
        DistruggiOggettoExcel()
    End Sub

    ''' <summary>
    ''' Reuses a running Excel when GetObject finds one, otherwise creates one. On failure it shows
    ''' a message and returns Nothing, which makes EsportaExcel stop.
    ''' </summary>
    Function CreaOggettoExcel() As Object
        Application.DoEvents()
        'creo oggetto ex
        On Error Resume Next
        oExcel = GetObject(, "Excel.Application")
        If Err.Number <> 0 Then
            Err.Clear()
            oExcel = CreateObject("Excel.Application")
            If Err.Number <> 0 Then
                MsgBox(Err.Number & ": Impossibile esportare il file su Excel." & vbNewLine & _
                       "Microsoft Office Excel non risulta installato", _
                       MsgBoxStyle.Exclamation, "EXCEL NON INSTALLATO")
                Return Nothing
            End If
        End If
        On Error GoTo 0
        Return oExcel
    End Function

    Private Sub CopiaDatiDaGriglia(ByRef dgv As DataGridView)
        With dgv
            oExcel.Workbooks.Add
            objWorkBook = oExcel.Workbooks(1)

            'copio l'intestazione del dgv
            For iCol As Integer = 0 To .Columns.Count - 1
                If .Columns(iCol).Visible Then
                    objWorkBook.Worksheets(1).Cells(1, iCol + 1).Value = .Columns(iCol).HeaderText
                End If
            Next

            'copio le  righe, ma solo quelle visibili
            Dim iRow As Integer
            ' Data starts at row 2; visibility is checked only for columns, and each grid row is
            ' copied.
            For iRow = 0 To .Rows.Count - 1
                For iCol As Integer = 0 To .Columns.Count - 1
                    If .Columns(iCol).Visible Then
                        objWorkBook.Worksheets(1).Cells(iRow + 2, iCol + 1).Value = .Item(iCol, iRow).Value
                    End If
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' strFileDest only decides whether strTitolo is suggested; the path always comes from the
    ''' dialog. On save the workbook is closed and the user may open the file through explorer. On
    ''' cancel or error the reference is dropped, so objWorkBook is Nothing afterwards.
    ''' </summary>
    Public Sub SalvaFileExcel(ByVal strFileDest As String)
        Dim SaveFileDialog1 As New SaveFileDialog
        With SaveFileDialog1
            .Filter = "Microsoft Office Excel (*.xls)|*.xls"
            If String.IsNullOrEmpty(strFileDest) = True Then
                ' If setting FileName throws, a warning is shown and the dialog still opens.
                Try
                    .FileName = strTitolo
                Catch ex As Exception
                    MessageBox.Show("Il nome del listino presenta caratteri non validi." & vbNewLine & _
                                    "Scegliere un altro nome per il salvataggio.", "ATTENZIONE!", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            Try
                If .ShowDialog() <> DialogResult.Cancel Then
                    objWorkBook.SaveAs(.FileName)
                    objWorkBook.Close(True)
                    objWorkBook = Nothing
                    If MsgBox("Aprire il file appena creato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                        Call Shell("explorer """ & .FileName & """", AppWinStyle.NormalFocus)
                    End If
                Else
                    objWorkBook = Nothing
                End If
            Catch ex As Exception
                If objWorkBook IsNot Nothing Then
                    MessageBox.Show("Impossibile salvare il file Excel." & vbNewLine & ex.Message, "ATTENZIONE!", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Try
                        objWorkBook.Close(False)
                    Catch
                    End Try
                    objWorkBook = Nothing
                End If
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Only clears the reference; Quit is never called on Excel here.
    ''' </summary>
    Public Sub DistruggiOggettoExcel()
        oExcel = Nothing
    End Sub
End Module
