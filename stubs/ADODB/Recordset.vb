' Stands in for ADODB/Jet (the Access database engine): an ADO Recordset whose rows are kept in memory
' and written back, by rowid, to the table of a one-table SELECT.
Public Class Recordset
    Private _fields As Fields
    Private _rows As New List(Of Object())
    Private _rowids As New List(Of Long)
    Private _pos As Integer
    Private _table As String
    Private _db As SqliteConnection
    Private _cn As Connection
    Private _editing As Boolean
    Private _adding As Boolean
    Private _dirty As New HashSet(Of Integer)

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(_fields Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    Public ReadOnly Property Fields As Fields
        Get
            Return _fields
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Return _fields(Index)
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return _pos >= _rows.Count
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            ' The count is always the number of rows loaded. ADO gives -1 for the default
            ' forward-only cursor.
            Return _rows.Count
        End Get
    End Property

    ''' <summary>
    ''' CursorType and LockType are ignored. ADO's default read-only lock would refuse AddNew and
    ''' Update, but here any recordset is written back.
    ''' </summary>
    Public Sub Open(ByVal Source As Object, ByVal ActiveConnection As Object, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified)
        Dim cn As Connection = TryCast(ActiveConnection, Connection)
        If cn Is Nothing Then
            cn = New Connection
            cn.Open(CStr(ActiveConnection))
        End If
        _db = cn.Db
        Dim res = Jet.Query(_db, CStr(Source), True)
        _table = res.Table
        _rows = res.Rows
        _rowids = res.RowIds
        _fields = New Fields(Me, res.Names, res.DeclTypes)
        _pos = 0
        _cn?.Aperti.Remove(Me)
        _cn = cn : cn.Aperti.Add(Me)
    End Sub

    Public Sub Close()
        If _cn IsNot Nothing Then _cn.Aperti.Remove(Me) : _cn = Nothing
        _editing = False : _adding = False : _dirty.Clear()
        _fields = Nothing
        _rows = New List(Of Object())
        _rowids = New List(Of Long)
    End Sub

    Public Sub MoveNext()
        If _editing Then Update()
        ' ADO raises an error on MoveNext when EOF is already True; here the position just goes
        ' further past the end.
        _pos += 1
    End Sub

    Public Sub MoveFirst()
        If _editing Then Update()
        _pos = 0
    End Sub

    Public Sub MoveLast()
        If _editing Then Update()
        _pos = Math.Max(0, _rows.Count - 1)
    End Sub

    Public Sub AddNew()
        If _editing Then Update()
        _rows.Add(New Object(_fields.Count - 1) {})
        For i As Integer = 0 To _fields.Count - 1
            _rows(_rows.Count - 1)(i) = DBNull.Value
        Next
        _rowids.Add(0)
        _pos = _rows.Count - 1
        _editing = True : _adding = True
    End Sub

    Public Sub Update()
        If Not _editing Then Return
        Dim orig = _fields.Originals
        If Not _adding AndAlso orig IsNot Nothing Then _dirty.RemoveWhere(Function(i) Object.Equals(_rows(_pos)(i), orig(i)))
        If _adding OrElse _dirty.Count > 0 Then _rowids(_pos) = Jet.WriteRow(_db, _table, _fields, _rows(_pos), _dirty, If(_adding, 0L, _rowids(_pos)))
        _editing = False : _adding = False : _dirty.Clear()
    End Sub

    Public Sub CancelUpdate()
        If _adding Then
            _rows.RemoveAt(_pos) : _rowids.RemoveAt(_pos)
            _pos = Math.Max(0, _rows.Count - 1)
        ElseIf _editing Then
            Dim orig = _fields.Originals
            If orig IsNot Nothing Then _rows(_pos) = orig
        End If
        _editing = False : _adding = False : _dirty.Clear()
    End Sub

    Friend Function GetValue(ByVal i As Integer) As Object
        If _pos < 0 OrElse _pos >= _rows.Count Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
        Return _rows(_pos)(i)
    End Function

    Friend Sub SetValue(ByVal i As Integer, ByVal v As Object)
        Dim row = _rows(_pos)
        If Not _editing Then
            _fields.Originals = CType(row.Clone, Object())
            _editing = True
        End If
        row(i) = v
        _dirty.Add(i)
    End Sub

    Friend Function GetOriginal(ByVal i As Integer) As Object
        If _editing AndAlso Not _adding AndAlso _fields.Originals IsNot Nothing Then Return _fields.Originals(i)
        Return GetValue(i)
    End Function
End Class
