''' <summary>
''' Adds to a ToolStripComboBox a default indexed property that stores one string per integer index
''' in a Hashtable; an index never set reads as an empty string, and setting an existing index
''' overwrites it.
''' </summary>
Public Class clsMyToolStripComboBox
    Inherits System.Windows.Forms.ToolStripComboBox

    Private ht As Hashtable = New Hashtable

    Default Public Property ItemData(ByVal index As Integer) As String
        Get
            If ht.ContainsKey(index) Then
                Return ht(index).ToString
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            If ht.ContainsKey(index) Then
                ht(index) = value
            Else
                ht.Add(index, value)
            End If
        End Set
    End Property
End Class
