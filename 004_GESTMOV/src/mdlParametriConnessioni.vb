' Central data access: each query routine opens its own OleDb connection, runs one statement and
' closes the connection in Finally. ApriDataset and bNotDatasetEof load SELECT results into a
' DataSet and can bind the first table to a DataGridView. EseguiQueryDataset and
' EseguiQueryParametri run commands; after an INSERT INTO they read SELECT@@IDENTITY on the same
' connection and store it through UltimoIDInserito. ApriDataset and EseguiQueryDataset catch
' errors, pass them to GestisciEccezione and show the message, while EseguiQueryParametri lets
' exceptions reach the caller.
Imports ADODB.OleDb
Imports System.Convert


Module mdlParametriConnessioni

    Public dsDB As New DataSet
    ''' <summary>
    ''' Holds the id captured after the last INSERT INTO; it is read and written only through the
    ''' two UltimoIDInserito overloads.
    ''' </summary>
    Private ultimoID As Integer

    ''' <summary>
    ''' Returns True only when the first table has at least one row. With no tables, for example
    ''' after a failed query, or with zero rows, it clears and disposes ds and returns False.
    ''' </summary>
    Public Function bNotDatasetEof(ByRef ds As DataSet, ByVal strQuery As String, ByVal strConn As String, Optional ByRef dgv As System.Windows.Forms.DataGridView = Nothing) As Boolean
        ApriDataset(ds, strQuery, strConn, dgv)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            ds.Clear()
            ds.Dispose()
            bNotDatasetEof = False
        Else
            If Not dgv Is Nothing Then dgv.DataSource = ds.Tables(0)
            bNotDatasetEof = True
        End If
    End Function
    ''' <summary>
    ''' Uses the shared strConn. ds.Clear removes rows but keeps existing tables, so Fill reloads
    ''' into the caller's tables.
    ''' </summary>
    Public Sub ApriDataset(ByRef ds As DataSet, ByVal strQuery As String, Optional ByRef dgv As DataGridView = Nothing)

        Dim oDbConnection As OleDbConnection = Nothing
        Dim oDbDataAdapter As OleDbDataAdapter

        Dim sSql As String = strQuery

        Try

            'Apro la connessione
            oDbConnection = New OleDbConnection(strConn)
            oDbConnection.Open()

            'Setto le query
            oDbDataAdapter = New OleDbDataAdapter(sSql, oDbConnection)

            'Eseguo la query
            ds.Clear()
            oDbDataAdapter.Fill(ds)

            'Chiudo la connessione
            oDbConnection.Close()

            'Se sul dataset c'è
            If Not dgv Is Nothing Then dgv.DataSource = ds.Tables(0)

        Catch ex As Exception
            GestisciEccezione(ex)
            MsgBox(ex.Message)
        Finally
            ' Closing an already closed OleDbConnection does nothing, so this second Close only
            ' matters on the error path.
            If oDbConnection IsNot Nothing Then oDbConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Unlike the overload above, this one replaces the caller's DataSet through ByRef, discarding
    ''' earlier tables and schema, and takes the connection string from the caller.
    ''' </summary>
    Public Sub ApriDataset(ByRef ds As DataSet, ByVal strQuery As String, ByVal strConn As String, Optional ByRef dgv As DataGridView = Nothing)

        Dim oDbConnection As OleDbConnection = Nothing
        Dim oDbDataAdapter As OleDbDataAdapter

        Dim sSql As String = strQuery

        Try

            'Apro la connessione
            oDbConnection = New OleDbConnection(strConn)
            oDbConnection.Open()

            'Setto le query
            oDbDataAdapter = New OleDbDataAdapter(sSql, oDbConnection)

            'Eseguo la query
            ds = Nothing
            ds = New DataSet
            oDbDataAdapter.Fill(ds)

            'Chiudo la connessione
            oDbConnection.Close()

            'Se sul dataset c'è
            If Not dgv Is Nothing Then dgv.DataSource = ds.Tables(0)

        Catch ex As Exception
            GestisciEccezione(ex)
            MsgBox(ex.Message)
        Finally
            If oDbConnection IsNot Nothing Then oDbConnection.Close()
        End Try

    End Sub
    Public Sub EseguiQueryDataset(ByVal strQuery As String, ByVal bCatturaID As Boolean, ByVal strConn As String)

        Dim oDbConnection As OleDbConnection = Nothing
        Dim oDbCommand As OleDbCommand

        Dim sSql As String = strQuery

        Try

            'Apro la connessione
            oDbConnection = New OleDbConnection(strConn)
            oDbConnection.Open()

            'Setto le query
            oDbCommand = New OleDbCommand(sSql, oDbConnection)

            'Eseguo la query
            oDbCommand.ExecuteNonQuery()

            'Cattura l'id cliente dell'ultimo record inserito
            If bCatturaID AndAlso sSql.Contains("INSERT INTO") Then

                'Imposta nuova query
                Dim oDbCMM As New OleDbCommand("SELECT@@IDENTITY", oDbConnection)
                UltimoIDInserito(CType(oDbCMM.ExecuteScalar, Integer))

            End If

            'Chiudo la connessione
            oDbConnection.Close()

        Catch ex As Exception
            GestisciEccezione(ex)
            MsgBox(ex.Message)
        Finally
            If oDbConnection IsNot Nothing Then oDbConnection.Close()
        End Try

    End Sub

    Public Function UltimoIDInserito() As Integer
        Return ultimoID
    End Function
    ''' <summary>
    ''' The setter overload is the only writer of ultimoID.
    ''' </summary>
    Public Sub UltimoIDInserito(ByVal id As Integer)
        ultimoID = id
    End Sub
    ''' <summary>
    ''' Runs strQuery on strConn with @p0, @p1… bound in order to valori. A SELECT returns its rows;
    ''' any other statement returns an empty table, and an INSERT INTO keeps its new id for UltimoIDInserito.
    ''' </summary>
    Public Function EseguiQueryParametri(ByVal strQuery As String, ByVal ParamArray valori() As Object) As DataTable
        Dim oDbConnection As New OleDbConnection(strConn)
        Dim ds As New DataSet
        oDbConnection.Open()
        Try
            Dim oDbCommand As New OleDbCommand(strQuery, oDbConnection)
            ' OleDb matches parameters by position, so the order of valori must follow the
            ' placeholders in strQuery, whatever their names.
            For i As Integer = 0 To valori.Length - 1
                oDbCommand.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            ' Leading spaces and case are ignored here, so " select ..." returns rows, whereas the
            ' INSERT INTO test below is case-sensitive.
            If strQuery.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
                Call New OleDbDataAdapter(oDbCommand).Fill(ds)
                ' Returning from inside Try still runs Finally, so the connection is closed before
                ' the caller gets the table.
                Return ds.Tables(0)
            End If
            oDbCommand.ExecuteNonQuery()
            If strQuery.Contains("INSERT INTO") Then UltimoIDInserito(CType(New OleDbCommand("SELECT@@IDENTITY", oDbConnection).ExecuteScalar, Integer))
            Return New DataTable
        Finally
            oDbConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Branches on the attributes of the method that threw, taken from e.TargetSite.
    ''' </summary>
    Public Sub GestisciEccezione(ByVal e As Exception)

        Select Case e.TargetSite.Attributes
            Case &H93
        End Select

    End Sub
    ''' <summary>
    ''' Overload resolution is done at compile time, so the Catch blocks above, which pass an
    ''' Exception variable, reach the first overload even for this exception type.
    ''' </summary>
    Public Sub GestisciEccezione(ByVal e As UnauthorizedAccessException)

        Select Case e.TargetSite.Attributes
            Case &H93
        End Select

    End Sub

End Module
