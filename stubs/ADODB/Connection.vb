' Stands in for ADODB/Jet (the Access database engine): an ADO Connection handed on to a SQLite file.
Public Class Connection
    Public Property ConnectionString As String = ""
    Public Property ConnectionTimeout As Integer = 15
    Public Property Mode As ConnectModeEnum = ConnectModeEnum.adModeUnknown
    Friend Db As SqliteConnection
    Friend ReadOnly Aperti As New List(Of Recordset)

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    Public Sub Open(Optional ByVal ConnectionString As String = "")
        If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
        Db = Jet.OpenDb(Me.ConnectionString)
    End Sub

    ''' <summary>As in ADO, closing the connection also closes the recordsets open on it.</summary>
    Public Sub Close()
        For Each r In Aperti.ToArray
            r.Close()
        Next
        If Db IsNot Nothing Then Db.Close()
        Db = Nothing
    End Sub

    Public Function Execute(ByVal CommandText As String) As Recordset
        Jet.ExecuteNonQuery(Db, CommandText)
        Return Nothing
    End Function
End Class

Public Class ConnectionClass
    Inherits Connection
End Class
