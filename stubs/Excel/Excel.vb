' STAND-IN for Microsoft Excel, which the program drives through CreateObject("Excel.Application")
' (008 mdlEsportaExcel, 007 mdlExcel and mdlIstat). There is no COM here: the Visual Basic runtime
' finds this class by its ProgId among the assemblies in the program's folder. It holds only the
' members those modules call and writes real workbooks through the NPOI package (.xls).
' A workbook that is never saved is written to the temporary folder and opened when the
' application is made visible, as Excel would show it to the user.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks
    Public Property Interactive As Boolean = True
    Private bVisibile As Boolean

    Public ReadOnly Property ActiveWorkbook As Workbook
        Get
            Return Workbooks.Attivo
        End Get
    End Property

    Public Property Visible As Boolean
        Get
            Return bVisibile
        End Get
        Set(value As Boolean)
            bVisibile = value
            If Not value Then Return
            For Each wb As Workbook In Workbooks.Elenco
                If wb.Percorso IsNot Nothing Then Continue For
                Dim n As Integer = 1
                Do While File.Exists(Path.Combine(Path.GetTempPath(), "Cartel" & n & ".xls"))
                    n += 1
                Loop
                wb.SaveAs(Path.Combine(Path.GetTempPath(), "Cartel" & n & ".xls"))
                Try
                    Process.Start(wb.Percorso)
                Catch ex As Exception
                    ' No program on this machine opens spreadsheets: the file stays in the temporary folder.
                End Try
            Next
        End Set
    End Property
End Class

Public Class Workbooks
    Friend ReadOnly Elenco As New List(Of Workbook)
    Friend Attivo As Workbook

    Default Public ReadOnly Property Item(Index As Object) As Workbook
        Get
            ' Only a 1-based number is accepted. Excel also takes a workbook's name, which here
            ' fails in CInt.
            Return Elenco(CInt(Index) - 1)
        End Get
    End Property

    Public Function Add() As Workbook
        Dim wb As New HSSFWorkbook()
        wb.CreateSheet("Foglio1")
        Return Aggiungi(New Workbook(wb, Nothing, Me))
    End Function

    Public Function Open(Filename As String) As Workbook
        Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read)
            Return Aggiungi(New Workbook(WorkbookFactory.Create(fs), Filename, Me))
        End Using
    End Function

    Private Function Aggiungi(wb As Workbook) As Workbook
        Elenco.Add(wb)
        Attivo = wb
        Return wb
    End Function
End Class

Public Class Workbook
    Friend ReadOnly Libro As IWorkbook
    Friend Percorso As String
    Private ReadOnly Padre As Workbooks
    Private stile As ICellStyle

    Friend Sub New(libro As IWorkbook, percorso As String, padre As Workbooks)
        Me.Libro = libro
        Me.Percorso = percorso
        Me.Padre = padre
    End Sub

    Public ReadOnly Property Sheets As New Sheets(Me)

    Public ReadOnly Property Worksheets As Sheets
        Get
            Return Sheets
        End Get
    End Property

    Public Sub SaveAs(Filename As String)
        Using fs As New FileStream(Filename, FileMode.Create, FileAccess.Write)
            Libro.Write(fs)
        End Using
        Percorso = Filename
    End Sub

    Public Sub Close(Optional SaveChanges As Object = Nothing)
        ' Excel asks the user about unsaved changes, or for a name when a new workbook is closed
        ' with SaveChanges True. Here those changes are dropped silently.
        If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) AndAlso Percorso IsNot Nothing Then SaveAs(Percorso)
        Padre.Elenco.Remove(Me)
        If Padre.Attivo Is Me Then Padre.Attivo = If(Padre.Elenco.Count > 0, Padre.Elenco(Padre.Elenco.Count - 1), Nothing)
    End Sub

    Friend Function StileData() As ICellStyle
        If stile Is Nothing Then
            stile = Libro.CreateCellStyle()
            stile.DataFormat = Libro.CreateDataFormat().GetFormat("dd/mm/yyyy")
        End If
        Return stile
    End Function
End Class

Public Class Sheets
    Private ReadOnly wb As Workbook

    Friend Sub New(wb As Workbook)
        Me.wb = wb
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Worksheet
        Get
            ' A sheet name that does not exist gives a Worksheet over Nothing from NPOI's
            ' GetSheet, which fails only when a cell is written. Excel raises an error at once.
            If TypeOf Index Is String Then Return New Worksheet(wb.Libro.GetSheet(CStr(Index)), wb)
            Return New Worksheet(wb.Libro.GetSheetAt(CInt(Index) - 1), wb)
        End Get
    End Property
End Class

Public Class Worksheet
    Friend ReadOnly Foglio As ISheet
    Friend ReadOnly wb As Workbook

    Friend Sub New(foglio As ISheet, wb As Workbook)
        Me.Foglio = foglio
        Me.wb = wb
    End Sub

    Public Function Cells(RowIndex As Object, ColumnIndex As Object) As Range
        Return New Range(Me, CInt(RowIndex), CInt(ColumnIndex), CInt(RowIndex), CInt(ColumnIndex))
    End Function

    ''' <summary>
    ''' Only two Range objects are taken. Excel also accepts address strings such as "A1" here.
    ''' </summary>
    Public Function Range(Cell1 As Range, Cell2 As Range) As Range
        Return New Range(Me, Math.Min(Cell1.Riga, Cell2.Riga), Math.Min(Cell1.Colonna, Cell2.Colonna),
                         Math.Max(Cell1.Riga, Cell2.Riga), Math.Max(Cell1.Colonna, Cell2.Colonna))
    End Function
End Class

Public Class Range
    Private ReadOnly ws As Worksheet
    Friend ReadOnly Riga, Colonna, UltimaRiga, UltimaColonna As Integer

    Friend Sub New(ws As Worksheet, riga As Integer, colonna As Integer, ultimaRiga As Integer, ultimaColonna As Integer)
        Me.ws = ws
        Me.Riga = riga
        Me.Colonna = colonna
        Me.UltimaRiga = ultimaRiga
        Me.UltimaColonna = ultimaColonna
    End Sub

    ''' <summary>
    ''' A two-dimensional array fills the range from its top-left cell, one element a cell; any
    ''' other value goes into every cell of the range.
    ''' </summary>
    Public WriteOnly Property Value As Object
        Set(v As Object)
            Dim a As Array = TryCast(v, Array)
            For r As Integer = Riga To UltimaRiga
                For c As Integer = Colonna To UltimaColonna
                    If a Is Nothing OrElse a.Rank <> 2 Then
                        Scrivi(r, c, v)
                    ElseIf r - Riga <= a.GetUpperBound(0) - a.GetLowerBound(0) AndAlso c - Colonna <= a.GetUpperBound(1) - a.GetLowerBound(1) Then
                        Scrivi(r, c, a.GetValue(a.GetLowerBound(0) + r - Riga, a.GetLowerBound(1) + c - Colonna))
                    End If
                Next
            Next
        End Set
    End Property

    Private Sub Scrivi(r As Integer, c As Integer, v As Object)
        Dim riga As IRow = If(ws.Foglio.GetRow(r - 1), ws.Foglio.CreateRow(r - 1))
        Dim cella As ICell = riga.GetCell(c - 1)
        If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v) = "") Then
            If cella IsNot Nothing Then riga.RemoveCell(cella)
            Return
        End If
        If cella Is Nothing Then cella = riga.CreateCell(c - 1)
        If TypeOf v Is String Then
            ' A leading apostrophe marks text in Excel and is not part of the value.
            Dim s As String = CStr(v)
            cella.SetCellValue(If(s.StartsWith("'"), s.Substring(1), s))
        ElseIf TypeOf v Is Boolean Then
            cella.SetCellValue(CBool(v))
        ElseIf TypeOf v Is Date Then
            cella.SetCellValue(CDate(v))
            cella.CellStyle = ws.wb.StileData()
        ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
               TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
            cella.SetCellValue(CDbl(v))
        Else
            cella.SetCellValue(v.ToString())
        End If
    End Sub
End Class
