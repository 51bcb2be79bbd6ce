''' <summary>
''' A ComboBox that pairs a string with each item position, kept in a hashtable keyed by integer
''' index. An unset index reads as an empty string. getIndexFromItemData scans indexes 0 to
''' Items.Count-1 and returns the first one whose string matches, or -1 if none does.
''' </summary>
Public Class clsMyCombo
    Inherits ComboBox

    Dim ht As New Hashtable

    Default Public Property ItemData(index As Integer) As String
        Set(ByVal value As String)
            If ht.ContainsKey(index) Then
                ht(index) = value 'Aggiorna valore
            Else
                ht.Add(index, value) 'Aggiorna valore
            End If
        End Set
        Get
            If ht.ContainsKey(index) Then
                Return ht(index).ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Function getIndexFromItemData(valItemData As String) As Integer
        Dim intX As Integer
        For intX = 0 To Me.Items.Count - 1
            If ItemData(intX) = valItemData Then Return intX
        Next
        Return -1
    End Function
End Class
