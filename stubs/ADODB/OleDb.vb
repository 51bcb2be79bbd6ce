' Stands in for ADODB/Jet (the Access database engine): the few System.Data.OleDb classes the code calls,
' handed on to SQLite (Mono's System.Data.OleDb is not implemented).
Namespace OleDb

    Public Enum OleDbType
        Binary = 128
    End Enum

    Public Class OleDbConnection
        Friend Db As SqliteConnection
        Public Property ConnectionString As String

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Db = Jet.OpenDb(ConnectionString)
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = name}
            MyBase.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = name, .Value = value}
            MyBase.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Friend ReadOnly Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText : Me.Connection = connection
        End Sub

        Friend Function Args() As Dictionary(Of String, Object)
            Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each p In Parameters
                ' Parameters are keyed by name, without the @. The real OleDbCommand for Jet
                ' ignores the names and binds the values by their order in the collection.
                d(p.ParameterName.TrimStart("@"c)) = p.Value
            Next
            Return d
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Jet.ExecuteNonQuery(Connection.Db, CommandText, Args())
        End Function

        Public Function ExecuteScalar() As Object
            Dim r = Jet.Query(Connection.Db, CommandText, False, Args())
            If r.Rows.Count = 0 Then Return Nothing
            Return r.Rows(0)(0)
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Jet.Query(Connection.Db, CommandText, False, Args()))
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly _r As Jet.Result
        Private _pos As Integer = -1

        Friend Sub New(ByVal r As Jet.Result)
            _r = r
        End Sub

        Public Function Read() As Boolean
            _pos += 1
            Return _pos < _r.Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _r.Rows(_pos)(_r.IndexOf(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return _r.Rows(_pos)(i)
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _cmd As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            _cmd = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            _cmd = selectCommand
        End Sub

        Public Function Fill(ByVal ds As DataSet) As Integer
            Dim t = Jet.Query(_cmd.Connection.Db, _cmd.CommandText, False, _cmd.Args()).ToDataTable()
            If ds.Tables.Contains(t.TableName) Then ds.Tables(t.TableName).Merge(t) Else ds.Tables.Add(t)
            Return t.Rows.Count
        End Function
    End Class

End Namespace
