' Stands in for ADODB/Jet (the Access database engine): translates the Jet SQL that the code sends into SQLite SQL.
Imports System.Text.RegularExpressions

Friend Module JetSql

    Private Class Tok
        Public Code As Boolean
        Public Text As String
        Public Fixed As Boolean ' a string from a #date# literal: no further conversion
    End Class

    ''' <summary>The table of a one-table SELECT (no join, no DISTINCT, no GROUP BY), else Nothing.</summary>
    Function SingleTable(ByVal sql As String) As String
        Dim m = Regex.Match(sql, "^\s*SELECT\s+(?!DISTINCT\b).*?\bFROM\s+""?(\w+)""?(\s+(AS\s+)?(?!WHERE\b|ORDER\b|LIMIT\b)\w+)?\s*(\bWHERE\b.*|\bORDER\b.*|\bLIMIT\b.*|;)?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not m.Success OrElse Regex.IsMatch(sql, "\bGROUP\s+BY\b", RegexOptions.IgnoreCase) Then Return Nothing
        Return m.Groups(1).Value
    End Function

    Function WithRowId(ByVal sql As String) As String
        Return Regex.Replace(sql, "^\s*SELECT\s", "SELECT _rowid_ AS ""__rowid__"", ", RegexOptions.IgnoreCase)
    End Function

    Function Translate(ByVal db As SqliteConnection, ByVal sql As String, Optional ByVal args As Dictionary(Of String, Object) = Nothing) As String
        If Regex.IsMatch(sql, "^\s*\[?\w+\]?\s*$") Then sql = "SELECT * FROM " & sql ' a Recordset opened on a table name
        Dim toks = Tokenize(sql)
        Dim schema = Jet.Schema(db)
        Dim top As String = Nothing
        For Each t In toks
            If Not t.Code Then Continue For
            Dim s = t.Text
            ' Jet stores True as -1, but this stub writes 1, so SQL that compares a Yes/No column
            ' with -1 finds no rows here.
            s = Regex.Replace(s, "\bTrue\b", "1", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bFalse\b", "0", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "@@IDENTITY\b", " last_insert_rowid()", RegexOptions.IgnoreCase)
            ' Jet's & treats Null as an empty string, so "a" & Null gives "a"; SQLite's || gives
            ' NULL when either side is NULL.
            s = s.Replace("&", "||")
            s = Regex.Replace(s, "\bLEFT\s*\(", "JETLEFT(", RegexOptions.IgnoreCase) ' LEFT is a keyword in SQLite
            Dim m = Regex.Match(s, "\bTOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If m.Success Then top = m.Groups(1).Value : s = s.Remove(m.Index, m.Length)
            ' query.table.column: the column that Jet named "table.column" in a saved query
            s = Regex.Replace(s, "\b([A-Za-z_]\w*)\.([A-Za-z_]\w*)\.([A-Za-z_]\w*)\b", "$1.""$2.$3""")
            If args IsNot Nothing AndAlso Not sql.Contains("@") Then ' Jet binds unknown bare names to the parameters
                For Each k In args.Keys
                    s = Regex.Replace(s, "(?<![@\w.""])" & Regex.Escape(k) & "\b(?!"")", "@" & k, RegexOptions.IgnoreCase)
                Next
            End If
            t.Text = s
        Next
        ' string + string is concatenation
        For i As Integer = 0 To toks.Count - 1
            If toks(i).Code OrElse toks(i).Fixed Then Continue For
            ' Only a + next to a quoted literal becomes ||. Jet also concatenates two text columns
            ' joined by +, but here that stays SQLite's numeric addition.
            If i > 0 AndAlso toks(i - 1).Code Then toks(i - 1).Text = Regex.Replace(toks(i - 1).Text, "\+\s*$", "|| ")
            If i < toks.Count - 1 AndAlso toks(i + 1).Code Then toks(i + 1).Text = Regex.Replace(toks(i + 1).Text, "^\s*\+", " ||")
        Next
        ConvertLiterals(toks, schema)
        SavedQueryNames(db, toks, schema)
        Dim sb As New Text.StringBuilder
        For Each t In toks
            sb.Append(If(t.Code, t.Text, "'" & t.Text.Replace("'", "''") & "'"))
        Next
        Dim q = sb.ToString
        ' Jet's TOP n also returns the rows that tie with the last one on the ORDER BY, while
        ' LIMIT n cuts at exactly n rows.
        If top IsNot Nothing Then q = Regex.Replace(q, "[\s;]*$", "") & " LIMIT " & top
        Return q
    End Function

    ''' <summary>Splits off 'strings', turning #dates# into strings and [names] into "names".</summary>
    Private Function Tokenize(ByVal sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok)
        Dim code As New Text.StringBuilder
        Dim i As Integer = 0
        While i < sql.Length
            Dim ch = sql(i)
            If ch = "'"c OrElse ch = "#"c Then
                Dim sb As New Text.StringBuilder
                Dim j = i + 1
                While j < sql.Length
                    If sql(j) = ch Then
                        If ch = "'"c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                            sb.Append("'"c) : j += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(sql(j)) : j += 1
                End While
                toks.Add(New Tok With {.Code = True, .Text = code.ToString}) : code.Clear()
                Dim lit = sb.ToString
                If ch = "#"c Then
                    Dim d As Date
                    If Jet.TryParseDate(lit, True, d) Then lit = CStr(Jet.ToDb(d))
                End If
                toks.Add(New Tok With {.Code = False, .Text = lit, .Fixed = (ch = "#"c)})
                i = j + 1
            ElseIf ch = "["c Then
                Dim j = sql.IndexOf("]"c, i)
                If j < 0 Then j = sql.Length
                code.Append(""""c).Append(sql.Substring(i + 1, j - i - 1)).Append(""""c)
                i = j + 1
            Else
                code.Append(ch) : i += 1
            End If
        End While
        toks.Add(New Tok With {.Code = True, .Text = code.ToString})
        Return toks
    End Function

    ''' <summary>The tables of FROM, JOIN, UPDATE and INSERT INTO, by their name and their alias.</summary>
    Private Function FromNames(ByVal toks As List(Of Tok)) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each t In toks
            If Not t.Code Then Continue For
            For Each m As Match In Regex.Matches(t.Text, "\b(?:FROM|JOIN|UPDATE|INTO)\s+[(\s]*""?(\w+)""?(?:\s+(?:AS\s+)?(?!(?:WHERE|ON|INNER|LEFT|RIGHT|JOIN|ORDER|GROUP|SET|VALUES)\b)(\w+))?", RegexOptions.IgnoreCase)
                d(m.Groups(1).Value) = m.Groups(1).Value
                If m.Groups(2).Success Then d(m.Groups(2).Value) = m.Groups(1).Value
            Next
        Next
        Return d
    End Function

    Private Function ColumnType(ByVal schema As Dictionary(Of String, Dictionary(Of String, String)), ByVal from As Dictionary(Of String, String), ByVal table As String, ByVal col As String) As String
        Dim cols As Dictionary(Of String, String) = Nothing
        Dim t As String = Nothing
        For Each n In If(table Is Nothing, from.Values, {If(from.ContainsKey(table), from(table), table)})
            If schema.TryGetValue(n, cols) AndAlso cols.TryGetValue(col, t) Then Return t
        Next
        Return Nothing
    End Function

    ''' <summary>Italian date and number strings compared with, set into or inserted into date/number columns.</summary>
    Private Sub ConvertLiterals(ByVal toks As List(Of Tok), ByVal schema As Dictionary(Of String, Dictionary(Of String, String)))
        Dim ins = Regex.Match(toks(0).Text, "^\s*INSERT\s+INTO\s+""?(\w+)""?\s*(\(([^)]*)\))?\s*VALUES\s*\(", RegexOptions.IgnoreCase)
        Dim insCols As New List(Of String)
        If ins.Success Then
            If ins.Groups(3).Success Then
                For Each c In ins.Groups(3).Value.Split(","c) : insCols.Add(c.Trim.Trim(""""c)) : Next
            ElseIf schema.ContainsKey(ins.Groups(1).Value) Then
                insCols.AddRange(schema(ins.Groups(1).Value).Keys)
            End If
        End If
        Dim from = FromNames(toks)
        Dim item As Integer = 0, depth As Integer = 1
        For i As Integer = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.Code Then
                Dim s = If(i = 0 AndAlso ins.Success, t.Text.Substring(ins.Length), t.Text)
                For Each ch In s
                    If ch = "("c Then depth += 1
                    If ch = ")"c Then depth -= 1
                    If ch = ","c AndAlso depth = 1 Then item += 1
                Next
                Continue For
            End If
            If t.Fixed Then Continue For
            Dim decl As String = Nothing
            If ins.Success AndAlso depth = 1 AndAlso item < insCols.Count Then
                decl = ColumnType(schema, from, ins.Groups(1).Value, insCols(item))
            ElseIf i > 0 Then
                Dim m = Regex.Match(toks(i - 1).Text, "(?:""?(\w+)""?\.)?""?(\w+)""?\s*(=|<>|<=|>=|<|>)\s*$")
                If m.Success Then decl = ColumnType(schema, from, If(m.Groups(1).Success, m.Groups(1).Value, Nothing), m.Groups(2).Value)
            End If
            If decl Is Nothing OrElse t.Text.Trim = "" Then Continue For
            Dim v = Jet.ToColumnValue(t.Text, decl)
            If TypeOf v Is Date Then
                t.Text = CStr(Jet.ToDb(v))
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Integer Then
                t.Code = True : t.Text = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
            End If
        Next
    End Sub

    ''' <summary>With a saved query (view) in FROM, table.column names that the view took in are read from the view.</summary>
    Private Sub SavedQueryNames(ByVal db As SqliteConnection, ByVal toks As List(Of Tok), ByVal schema As Dictionary(Of String, Dictionary(Of String, String)))
        Dim inFrom = FromNames(toks)
        Dim views As New List(Of String)
        For Each n In inFrom.Values
            If schema.ContainsKey(n) AndAlso Not Jet.IsTable(db, n) AndAlso Not views.Contains(n) Then views.Add(n)
        Next
        If views.Count = 0 Then Return
        For Each t In toks
            If Not t.Code Then Continue For
            t.Text = Regex.Replace(t.Text, "(?<![\w"".])([A-Za-z_]\w*)\.([A-Za-z_]\w*)\b(?!"")",
                Function(m)
                    If inFrom.ContainsKey(m.Groups(1).Value) Then Return m.Value
                    For Each v In views
                        If schema(v).ContainsKey(m.Value) Then Return v & ".""" & m.Value & """"
                        If schema(v).ContainsKey(m.Groups(2).Value) Then Return v & "." & m.Groups(2).Value
                    Next
                    Return m.Value
                End Function)
        Next
    End Sub
End Module
