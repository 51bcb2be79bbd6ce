' Stands in for ADODB/Jet (the Access database engine): the Fields collection and the Field of an ADO Recordset.
Public Class Fields
    Implements IEnumerable

    Private ReadOnly _list As New List(Of Field)
    Private ReadOnly _byName As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
    Friend Originals As Object()

    Friend Sub New(ByVal rs As Recordset, ByVal names As List(Of String), ByVal declTypes As List(Of String))
        For i As Integer = 0 To names.Count - 1
            _list.Add(New Field(rs, i, names(i), declTypes(i)))
            If Not _byName.ContainsKey(names(i)) Then _byName.Add(names(i), i)
        Next
        ' A Jet-style "table.column" name is also found by its column alone, as Jet finds it.
        For i As Integer = 0 To names.Count - 1
            Dim breve = names(i).Substring(names(i).LastIndexOf("."c) + 1)
            If Not _byName.ContainsKey(breve) Then _byName.Add(breve, i)
        Next
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _list.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            If TypeOf Index Is String Then
                Dim i As Integer
                If _byName.TryGetValue(CStr(Index), i) Then Return _list(i)
                Throw New IndexOutOfRangeException("Impossibile trovare l'elemento corrispondente al nome o al numero ordinale richiesto: " & CStr(Index))
            End If
            ' An ordinal out of range throws the List's ArgumentOutOfRangeException here, where
            ' ADO raises a COM error instead.
            Return _list(CInt(Index))
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _list.GetEnumerator()
    End Function
End Class

Public Class Field
    Private ReadOnly _rs As Recordset
    Private ReadOnly _index As Integer
    Private ReadOnly _decl As String

    Friend Sub New(ByVal rs As Recordset, ByVal index As Integer, ByVal name As String, ByVal declType As String)
        _rs = rs : _index = index : Me.Name = name : _decl = declType
    End Sub

    Public ReadOnly Property Name As String

    Public Property Value As Object
        Get
            Return _rs.GetValue(_index)
        End Get
        Set(ByVal v As Object)
            _rs.SetValue(_index, Jet.ToColumnValue(v, _decl))
        End Set
    End Property

    Public ReadOnly Property OriginalValue As Object
        Get
            Return _rs.GetOriginal(_index)
        End Get
    End Property

    Public ReadOnly Property Type As DataTypeEnum
        Get
            ' Each declared type maps to one of six values here, so a currency column reports
            ' adDouble, where ADO reports adCurrency.
            Return Jet.AdoType(_decl)
        End Get
    End Property
End Class
