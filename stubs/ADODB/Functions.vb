' Stands in for ADODB/Jet (the Access database engine): the Jet functions that SQLite lacks, registered on
' every connection: IIf, InStr (Jet argument order), Left, Format and DateDiff.
Imports System.Globalization

<SqliteFunction(Name:="IIF", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class JetIIf
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim c = args(0), n As Double
        Dim t = Not IsDBNull(c) AndAlso If(TypeOf c Is String, Jet.TryParseNumber(CStr(c), n) AndAlso n <> 0, Convert.ToDouble(c) <> 0)
        Return If(t, args(1), args(2))
    End Function
End Class

<SqliteFunction(Name:="INSTR", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Friend Class JetInStr
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim start As Integer = 1, k As Integer = 0
        If args.Length > 2 Then start = CInt(args(0)) : k = 1
        If IsDBNull(args(k)) OrElse IsDBNull(args(k + 1)) Then Return DBNull.Value
        Dim s = CStr(args(k)), t = CStr(args(k + 1))
        If start > s.Length + 1 Then Return 0
        Return s.IndexOf(t, start - 1, StringComparison.OrdinalIgnoreCase) + 1
    End Function
End Class

<SqliteFunction(Name:="JETLEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class JetLeft
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        Return Strings.Left(CStr(args(0)), CInt(args(1)))
    End Function
End Class

''' <summary>Format(x, 'hh:mm' | 'hhmm' | 'yyyymmdd' | 'dd/mm/yyyy' | '#,##0.00'), also on date text.
''' Null gives "" (so that Null &amp; ' - ' gives " - "); an all-digit result such as 'hhmm' comes back as a number, as Jet compares it.</summary>
<SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class JetFormat
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If IsDBNull(args(0)) Then Return ""
        Dim pat = CStr(args(1)), v = args(0)
        If pat.IndexOfAny("#0".ToCharArray) >= 0 Then
            Dim n As Double
            If TypeOf v Is String Then Jet.TryParseNumber(CStr(v), n) Else n = Convert.ToDouble(v)
            Return n.ToString(pat, CultureInfo.CurrentCulture)
        End If
        Dim d As Date
        If Not Jet.TryParseDate(Convert.ToString(v, CultureInfo.InvariantCulture), False, d) Then Return Convert.ToString(v, CultureInfo.InvariantCulture)
        Dim fmt As New Text.StringBuilder, afterHour As Boolean
        Dim i As Integer = 0
        While i < pat.Length
            Dim c = Char.ToLowerInvariant(pat(i))
            Dim n As Integer = 1
            While i + n < pat.Length AndAlso Char.ToLowerInvariant(pat(i + n)) = c : n += 1 : End While
            ' The letters y, d, s, h, n and m are placeholders here and everything else becomes a
            ' literal, so named formats such as 'Short Date' are read letter by letter, unlike
            ' Jet's Format, which knows them by name.
            Select Case c
                Case "y"c, "d"c, "s"c : fmt.Append(c, n)
                Case "h"c : fmt.Append("H"c, n) : afterHour = True : i += n : Continue While
                Case "n"c : fmt.Append("m"c, n)
                Case "m"c : fmt.Append(If(afterHour, "m"c, "M"c), n)
                Case Else : fmt.Append("\"c).Append(pat(i))
                    n = 1
            End Select
            If c <> "h"c AndAlso Char.IsLetter(c) Then afterHour = False
            i += n
        End While
        Dim r = d.ToString(fmt.ToString, CultureInfo.InvariantCulture)
        Dim l As Long
        If Not pat.Any(Function(ch) Not Char.IsLetter(ch)) AndAlso Long.TryParse(r, l) Then Return l
        Return r
    End Function
End Class

<SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class JetDateDiff
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim a, b As Date
        If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
        If Not Jet.TryParseDate(CStr(args(1)), False, a) OrElse Not Jet.TryParseDate(CStr(args(2)), False, b) Then Return DBNull.Value
        ' Whole elapsed units are counted here: 23:00 to 01:00 the next day gives 7200 \ 86400 = 0
        ' days, where Jet's DateDiff counts the midnights crossed and gives 1; any interval other
        ' than n, h or d, months and years included, returns seconds.
        Dim secs = CLng((b - a).TotalSeconds)
        Select Case LCase(CStr(args(0)))
            Case "n" : Return secs \ 60
            Case "h" : Return secs \ 3600
            Case "d" : Return secs \ 86400
        End Select
        Return secs
    End Function
End Class

''' <summary>Sum also over money kept as Italian text ('12,50'), as Jet converts it.</summary>
<SqliteFunction(Name:="SUM", Arguments:=1, FuncType:=FunctionType.Aggregate)>
Friend Class JetSum
    Inherits SqliteFunction
    Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
        Dim v = args(0), n As Double
        If IsDBNull(v) Then Return
        If TypeOf v Is String Then
            If Not Jet.TryParseNumber(CStr(v), n) Then Return
            v = n
        End If
        If contextData Is Nothing Then contextData = 0L
        If TypeOf v Is Long AndAlso TypeOf contextData Is Long Then contextData = CLng(contextData) + CLng(v) Else contextData = Convert.ToDouble(contextData) + Convert.ToDouble(v)
    End Sub
    Public Overrides Function Final(ByVal contextData As Object) As Object
        Return If(contextData, DBNull.Value)
    End Function
End Class
