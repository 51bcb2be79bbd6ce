' Stands in for ADODB/Jet (the Access database engine): an ADO Connection handed on to a SQLite file.
Public Class Connection
    Public Property ConnectionString As String = ""
    Public Property ConnectionTimeout As Integer = 15
    Public Property Mode As ConnectModeEnum = ConnectModeEnum.adModeUnknown
    Friend Db As SqliteConnection

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    Public Sub Open(Optional ByVal ConnectionString As String = "")
        If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
        Db = Jet.OpenDb(Me.ConnectionString)
    End Sub

    Public Sub Close()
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
