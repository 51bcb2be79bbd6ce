''' <summary>
''' Orders a ListView's items by the text of one column, in the given direction (OrdinaInLstView).
''' Linked into each part that sorts its lists, so each assembly has its own copy.
''' </summary>
Friend Class ComparatoreColonna
    Implements System.Collections.IComparer
    Private ReadOnly col As Integer
    Private ReadOnly ordine As SortOrder
    Public Sub New(colonna As Integer, verso As SortOrder)
        col = colonna
        ordine = verso
    End Sub
    Public Function Compare(x As Object, y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim a As ListViewItem = CType(x, ListViewItem)
        Dim b As ListViewItem = CType(y, ListViewItem)
        Dim ta As String = If(col < a.SubItems.Count, a.SubItems(col).Text, "")
        Dim tb As String = If(col < b.SubItems.Count, b.SubItems(col).Text, "")
        Dim r As Integer = String.Compare(ta, tb)
        Return If(ordine = SortOrder.Descending, -r, r)
    End Function
End Class
