' Stands in for ADODB/Jet (the Access database engine): the one place that opens the SQLite file,
' reads and writes rows and converts values between Jet and SQLite. JetSql.vb translates the SQL.
Imports System.Globalization
Imports System.IO

Friend Module Jet

    Friend Class Result
        Public Names As New List(Of String)
        Public DeclTypes As New List(Of String)
        Public Rows As New List(Of Object())
        Public RowIds As New List(Of Long)
        Public Table As String

        Public Function IndexOf(ByVal name As String) As Integer
            For i As Integer = 0 To Names.Count - 1
                If String.Equals(Names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Function ToDataTable() As DataTable
            Dim t As New DataTable("Table")
            For i As Integer = 0 To Names.Count - 1
                ' the declared type, else the values' own type, else Object where they differ
                Dim ty As Type = KindType(Kind(DeclTypes(i)))
                Dim seen As Type = Nothing
                For Each r In Rows
                    If IsDBNull(r(i)) Then Continue For
                    If seen Is Nothing Then seen = r(i).GetType
                    If r(i).GetType IsNot seen Then seen = GetType(Object) : Exit For
                Next
                If ty Is Nothing OrElse (seen IsNot Nothing AndAlso seen IsNot ty) Then ty = If(seen, GetType(String))
                t.Columns.Add(Names(i), ty)
            Next
            For Each r In Rows
                t.Rows.Add(r)
            Next
            t.AcceptChanges()
            Return t
        End Function
    End Class

    Private _registered As Boolean
    Private ReadOnly _schemas As New Dictionary(Of String, Dictionary(Of String, Dictionary(Of String, String)))
    Private ReadOnly _tables As New Dictionary(Of Object, HashSet(Of String))

    ''' <summary>Opens the SQLite file named by the Data Source of a Jet connection string; the password is ignored.</summary>
    Function OpenDb(ByVal connectionString As String) As SqliteConnection
        Dim path As String = ""
        For Each part In connectionString.Split(";"c)
            Dim kv = part.Split(New Char() {"="c}, 2)
            If kv.Length = 2 AndAlso kv(0).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then path = kv(1).Trim.Trim(""""c)
        Next
        path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not File.Exists(path) Then Throw New IOException("Impossibile trovare il file '" & path & "'.")
        If Not _registered Then
            For Each t In GetType(Jet).Assembly.GetTypes
                If t.IsSubclassOf(GetType(SqliteFunction)) Then SqliteFunction.RegisterFunction(t)
            Next
            _registered = True
        End If
        Dim db As New SqliteConnection("Data Source=" & path & ";Version=3")
        db.Open()
        Using c As New SqliteCommand("PRAGMA busy_timeout=10000", db)
            c.ExecuteNonQuery()
        End Using
        Return db
    End Function

    ''' <summary>Declared column types of every table and view: table -> column -> type.</summary>
    Function Schema(ByVal db As SqliteConnection) As Dictionary(Of String, Dictionary(Of String, String))
        Dim s As Dictionary(Of String, Dictionary(Of String, String)) = Nothing
        Dim key As String
        Using c As New SqliteCommand("PRAGMA schema_version", db)
            key = db.ConnectionString & "|" & CStr(c.ExecuteScalar)
        End Using
        If _schemas.TryGetValue(key, s) Then Return s
        s = New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim tables As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim names As New List(Of String)
        Using c As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view')", db)
            Using r = c.ExecuteReader
                While r.Read
                    names.Add(r.GetString(0))
                    If r.GetString(1) = "table" Then tables.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each n In names
            Dim cols As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using c As New SqliteCommand("PRAGMA table_info(""" & n & """)", db)
                Using r = c.ExecuteReader
                    While r.Read
                        cols(CStr(r("name"))) = If(IsDBNull(r("type")), "", CStr(r("type")))
                    End While
                End Using
            End Using
            s(n) = cols
        Next
        _schemas(key) = s
        _tables(s) = tables
        Return s
    End Function

    Function IsTable(ByVal db As SqliteConnection, ByVal name As String) As Boolean
        Return _tables(Schema(db)).Contains(name)
    End Function

    Private Function NewCommand(ByVal db As SqliteConnection, ByVal sql As String, ByVal args As Dictionary(Of String, Object)) As SqliteCommand
        Dim c As New SqliteCommand(sql, db)
        If args IsNot Nothing Then
            For Each kv In args
                c.Parameters.AddWithValue("@" & kv.Key, ToDb(kv.Value))
            Next
        End If
        Return c
    End Function

    Function ExecuteNonQuery(ByVal db As SqliteConnection, ByVal sql As String, Optional ByVal args As Dictionary(Of String, Object) = Nothing) As Integer
        Dim q = JetSql.Translate(db, sql, args)
        Using c = NewCommand(db, q, args)
            Return c.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Runs a SELECT and keeps its rows; with withRowId the rowid of a one-table SELECT comes too, for write-back.</summary>
    Function Query(ByVal db As SqliteConnection, ByVal sql As String, ByVal withRowId As Boolean, Optional ByVal args As Dictionary(Of String, Object) = Nothing) As Result
        Dim res As New Result
        Dim q = JetSql.Translate(db, sql, args)
        If withRowId Then
            ' Only a SELECT over one base table gets a rowid, so a recordset over a join or a view
            ' cannot be written back in this stub, where Jet can update many join queries.
            res.Table = JetSql.SingleTable(q)
            If res.Table IsNot Nothing AndAlso IsTable(db, res.Table) Then
                q = JetSql.WithRowId(q)
            Else
                res.Table = Nothing
            End If
        End If
        Dim first As Integer = If(res.Table Is Nothing, 0, 1)
        Using c = NewCommand(db, q, args)
            Using r = c.ExecuteReader
                For i As Integer = first To r.FieldCount - 1
                    res.Names.Add(Text.RegularExpressions.Regex.Replace(r.GetName(i), ":\d+$", ""))
                    res.DeclTypes.Add(If(r.GetDataTypeName(i), ""))
                Next
                JetNames(r, res.Names, first)
                While r.Read
                    Dim row(res.Names.Count - 1) As Object
                    For i As Integer = 0 To row.Length - 1
                        row(i) = FromDb(RawValue(r, i + first), res.DeclTypes(i))
                    Next
                    res.Rows.Add(row)
                    res.RowIds.Add(If(first = 0 OrElse r.IsDBNull(0), 0L, r.GetInt64(0)))
                End While
            End Using
        End Using
        Return res
    End Function

    ''' <summary>A value as stored; text that the declared type cannot parse comes back as text.</summary>
    Private Function RawValue(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
        Try
            Return r.GetValue(i)
        Catch ex As FormatException
            ' Mono.Data.Sqlite parses DATETIME text itself; the stored text is read through its own GetText.
            Const bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
            Dim st = GetType(SqliteDataReader).GetField("_activeStatement", bf).GetValue(r)
            Dim base = st.GetType.GetField("_sql", bf).GetValue(st)
            Return base.GetType.GetMethod("GetText", bf).Invoke(base, New Object() {st, i})
        End Try
    End Function

    ''' <summary>Jet names a column that stands twice in the result "table.column".</summary>
    Private Sub JetNames(ByVal r As SqliteDataReader, ByVal names As List(Of String), ByVal first As Integer)
        Dim dup As New List(Of Integer)
        For i As Integer = 0 To names.Count - 1
            If names.FindAll(Function(n) String.Equals(n, names(i), StringComparison.OrdinalIgnoreCase)).Count > 1 Then dup.Add(i)
        Next
        If dup.Count = 0 Then Return
        Dim st = r.GetSchemaTable
        For Each i In dup
            Dim t = st.Rows(i + first)("BaseTableName")
            ' Expr numbers here come from the column's position, so the third column becomes
            ' Expr1002 even when it is the first unnamed expression, where Jet numbers unnamed
            ' expressions in turn from Expr1000.
            names(i) = If(IsDBNull(t) OrElse CStr(t) = "", "Expr" & (1000 + i), CStr(t) & "." & names(i))
        Next
    End Sub

    ''' <summary>Writes the changed fields of a row back to its table; rowid 0 inserts. Returns the rowid.</summary>
    Function WriteRow(ByVal db As SqliteConnection, ByVal table As String, ByVal fields As Fields, ByVal row As Object(), ByVal dirty As HashSet(Of Integer), ByVal rowid As Long) As Long
        If table Is Nothing Then Throw New InvalidOperationException("Impossibile aggiornare. Il database o l'oggetto è di sola lettura.")
        Dim cols = Schema(db)(table)
        Dim names As New List(Of String)
        Using c As New SqliteCommand("", db)
            For Each i In dirty
                If cols.ContainsKey(fields(i).Name) Then
                    names.Add("""" & fields(i).Name & """")
                    c.Parameters.AddWithValue("@p" & names.Count, ToDb(row(i)))
                End If
            Next
            c.Parameters.AddWithValue("@rid", rowid)
            If rowid = 0 Then
                Dim ps As New List(Of String)
                For k As Integer = 1 To names.Count : ps.Add("@p" & k) : Next
                c.CommandText = If(names.Count = 0, "INSERT INTO """ & table & """ DEFAULT VALUES",
                    "INSERT INTO """ & table & """ (" & String.Join(",", names) & ") VALUES (" & String.Join(",", ps) & ")")
                c.ExecuteNonQuery()
                c.CommandText = "SELECT last_insert_rowid()"
                rowid = CLng(c.ExecuteScalar)
                c.Parameters("@rid").Value = rowid
                c.CommandText = "SELECT * FROM """ & table & """ WHERE _rowid_=@rid"
                Using r = c.ExecuteReader
                    If r.Read Then
                        For i As Integer = 0 To fields.Count - 1
                            Dim k = r.GetOrdinal(fields(i).Name)
                            If k >= 0 Then row(i) = FromDb(RawValue(r, k), r.GetDataTypeName(k))
                        Next
                    End If
                End Using
            ElseIf names.Count > 0 Then
                Dim sets As New List(Of String)
                For k As Integer = 1 To names.Count : sets.Add(names(k - 1) & "=@p" & k) : Next
                c.CommandText = "UPDATE """ & table & """ SET " & String.Join(",", sets) & " WHERE _rowid_=@rid"
                c.ExecuteNonQuery()
            End If
        End Using
        Return rowid
    End Function

    ''' <summary>D date, B boolean, I integer, N number, X binary, T text (or no declared type).</summary>
    Function Kind(ByVal decl As String) As Char
        Dim d = If(decl, "").ToUpperInvariant
        If d.Contains("DATE") OrElse d.Contains("TIME") Then Return "D"c
        If d.Contains("BOOL") OrElse d = "BIT" OrElse d.Contains("YESNO") Then Return "B"c
        If d.Contains("INT") OrElse d.Contains("LONG") OrElse d.Contains("COUNTER") Then Return "I"c
        ' Currency and decimal columns count as Double here, where Jet keeps Currency as a
        ' fixed-point type and ADO hands it over as Decimal.
        If d.Contains("DOUB") OrElse d.Contains("REAL") OrElse d.Contains("FLOA") OrElse d.Contains("CURR") OrElse d.Contains("NUM") OrElse d.Contains("DEC") OrElse d.Contains("MONEY") Then Return "N"c
        If d.Contains("BLOB") OrElse d.Contains("BINARY") OrElse d.Contains("OLE") Then Return "X"c
        Return If(d = "", " "c, "T"c)
    End Function

    Private Function KindType(ByVal k As Char) As Type
        Select Case k
            Case "D"c : Return GetType(Date)
            Case "B"c : Return GetType(Boolean)
            Case "I"c : Return GetType(Integer)
            Case "N"c : Return GetType(Double)
            Case "T"c : Return GetType(String)
        End Select
        Return Nothing
    End Function

    Function AdoType(ByVal decl As String) As DataTypeEnum
        Select Case Kind(decl)
            Case "D"c : Return DataTypeEnum.adDate
            Case "B"c : Return DataTypeEnum.adBoolean
            Case "I"c : Return DataTypeEnum.adInteger
            Case "N"c : Return DataTypeEnum.adDouble
            Case "X"c : Return DataTypeEnum.adLongVarBinary
        End Select
        Return DataTypeEnum.adVarWChar
    End Function

    ''' <summary>A value read from SQLite, as Jet gives it for the declared type.</summary>
    Function FromDb(ByVal v As Object, ByVal decl As String) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Select Case Kind(decl)
            Case "D"c
                If TypeOf v Is String Then
                    Dim d As Date
                    If TryParseDate(CStr(v), False, d) Then Return d
                End If
            Case "B"c
                If TypeOf v Is String Then
                    Dim n As Double
                    Return If(Double.TryParse(CStr(v), NumberStyles.Any, CultureInfo.InvariantCulture, n), n <> 0, CBool(v))
                End If
                Return CBool(v)
            Case "T"c
                If Not TypeOf v Is String Then Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Select
        If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
        Return v
    End Function

    ''' <summary>A value written into a column of the declared type, Italian date and number strings converted.</summary>
    Function ToColumnValue(ByVal v As Object, ByVal decl As String) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim k = Kind(decl)
        If TypeOf v Is String Then
            Dim s = CStr(v)
            Select Case k
                Case "D"c
                    Dim d As Date
                    If s.Trim = "" Then Return DBNull.Value
                    If TryParseDate(s, False, d) Then Return d
                Case "I"c, "N"c
                    Dim n As Double
                    If s.Trim = "" Then Return DBNull.Value
                    If TryParseNumber(s, n) Then Return If(k = "I"c, CObj(CInt(Math.Round(n))), n)
                Case "B"c
                    Return CBool(s)
            End Select
            Return s
        End If
        Select Case k
            Case "B"c : Return CBool(v)
            Case "I"c : If TypeOf v Is Boolean OrElse TypeOf v Is [Enum] Then Return CInt(v)
            Case "T"c : If Not TypeOf v Is Byte() Then Return CStr(v)
        End Select
        Return v
    End Function

    ''' <summary>What SQLite stores: dates as 'yyyy-MM-dd HH:mm:ss' (a time alone on 1899-12-30), booleans as 1/0.</summary>
    Function ToDb(ByVal v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' True is stored as 1 here, where Jet stores a yes/no True as -1. FromDb reads any nonzero
        ' value back as True.
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        If TypeOf v Is [Enum] Then Return CInt(v)
        Return v
    End Function

    ''' <summary>
    ''' Every date pattern here has a four-digit year, so text such as '1/2/20' fails to parse in
    ''' this stub, where Jet accepts two-digit years.
    ''' </summary>
    Private ReadOnly _dateFormats As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss",
        "d/M/yyyy", "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm", "d-M-yyyy", "d.M.yyyy", "d-M-yyyy H:mm:ss", "d.M.yyyy H.mm.ss"}
    Private ReadOnly _timeFormats As String() = {"H:mm:ss", "H:mm", "H.mm", "H.mm.ss", "h:mm:ss tt", "h:mm tt"}

    ''' <summary>ISO or Italian (day first) date text; monthFirst reads a/b/yyyy month first when it can, as Jet's #…# does.</summary>
    Function TryParseDate(ByVal s As String, ByVal monthFirst As Boolean, ByRef d As Date) As Boolean
        s = s.Trim
        Dim inv = CultureInfo.InvariantCulture
        If monthFirst AndAlso Date.TryParseExact(s, {"M/d/yyyy", "M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy h:mm:ss tt", "M-d-yyyy", "M.d.yyyy"}, inv, DateTimeStyles.None, d) Then Return True
        If Date.TryParseExact(s, _dateFormats, inv, DateTimeStyles.None, d) Then Return True
        Dim t As Date
        If Date.TryParseExact(s, _timeFormats, inv, DateTimeStyles.NoCurrentDateDefault, t) Then
            d = New Date(1899, 12, 30) + t.TimeOfDay
            Return True
        End If
        Return False
    End Function

    ''' <summary>"1.234,56" and "12,50" (Italian) as well as "12.5" (invariant).</summary>
    Function TryParseNumber(ByVal s As String, ByRef n As Double) As Boolean
        s = s.Trim
        If s.Contains(",") AndAlso s.LastIndexOf(","c) > s.LastIndexOf("."c) Then
            s = s.Replace(".", "").Replace(",", ".")
        Else
            s = s.Replace(",", "")
        End If
        Return Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n)
    End Function
End Module
