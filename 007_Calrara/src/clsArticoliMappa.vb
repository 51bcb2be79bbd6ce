''' <summary>
''' Keeps per-article lookup tables keyed by an article id string: a display name, a
''' numbering-selection flag, a deactivated flag, and four icon images for the free, occupied,
''' occupied-paid and occupied-unpaid states. Each indexed property's setter inserts a new key or
''' overwrites an existing one. Each getter returns False or Nothing for an unknown id, so reads
''' never fail on a missing key. The counts are the sizes of the tables. The list of article ids
''' comes only from the name table, so an article is listed only once its name has been set. Reset
''' empties all seven tables so the map can be refilled.
''' </summary>
Public Class clsArticoliMappa
    ''' <summary>
    ''' Its keys define the article list: GetIDArticoli returns them and GetTotaleArticoli counts
    ''' them, whatever the other tables hold.
    ''' </summary>
    Private htNomeArticolo As Hashtable = New Hashtable()
    Private htSelezioneNumero As Hashtable = New Hashtable()
    Private htArticoloDisattivato As Hashtable = New Hashtable()
    ''' <summary>
    ''' Icon tables hold one Image per id. Assigning Nothing still adds the key, so that id is
    ''' counted by the matching GetCount function.
    ''' </summary>
    Private htAccLibero As Hashtable = New Hashtable()
    Private htAccOccupato As Hashtable = New Hashtable()
    Private htAccOccupatoPagato As Hashtable = New Hashtable()
    Private htAccOccupatoNonPagato As Hashtable = New Hashtable()

    Public Sub New()
        htSelezioneNumero.Clear()
        htArticoloDisattivato.Clear()
        htAccLibero.Clear()
        htAccOccupato.Clear()
        htAccLibero.Clear()
        htAccOccupatoPagato.Clear()
        htAccOccupatoNonPagato.Clear()
    End Sub

    ''' <summary>
    ''' Clears the name table too, so GetIDArticoli is empty afterwards and every getter falls back
    ''' to its default.
    ''' </summary>
    Public Sub Reset()
        htSelezioneNumero.Clear()
        htArticoloDisattivato.Clear()
        htAccLibero.Clear()
        htAccOccupato.Clear()
        htNomeArticolo.Clear()
        htAccOccupatoPagato.Clear()
        htAccOccupatoNonPagato.Clear()
    End Sub

    ''' <summary>
    ''' Default property, so mappa("A1") reads the numbering flag. An id never set returns False;
    ''' after mappa("A1") = True it returns True.
    ''' </summary>
    Default Public Property NumerazioneArticolo(idArticolo As String) As Boolean
        Set(value As Boolean)
            ' Hashtable.Add throws on an existing key, so a repeated assignment takes this branch
            ' and overwrites the value instead.
            If htSelezioneNumero.ContainsKey(idArticolo) Then
                htSelezioneNumero.Item(idArticolo) = value
            Else
                htSelezioneNumero.Add(idArticolo, value)
            End If
        End Set
        Get
            If htSelezioneNumero.ContainsKey(idArticolo) Then
                ' The table stores Object, so the value is converted back to Boolean when
                ' returned.
                Return htSelezioneNumero.Item(idArticolo)
            Else

                Return False
            End If
        End Get
    End Property

    Public Property ArticoloDisattivato(idArticolo As String) As Boolean
        Set(value As Boolean)
            If htArticoloDisattivato.ContainsKey(idArticolo) Then
                htArticoloDisattivato.Item(idArticolo) = value
            Else
                htArticoloDisattivato.Add(idArticolo, value)
            End If
        End Set
        Get
            ' Unknown ids count as active (False).
            If htArticoloDisattivato.ContainsKey(idArticolo) Then
                Return htArticoloDisattivato.Item(idArticolo)
            Else

                Return False
            End If
        End Get
    End Property

    Public Property IconaLibero(idArticolo As String) As Image
        Set(ByVal value As Image)
            If htAccLibero.ContainsKey(idArticolo) Then
                htAccLibero.Item(idArticolo) = value
            Else
                htAccLibero.Add(idArticolo, value)
            End If
        End Set
        Get
            If htAccLibero.ContainsKey(idArticolo) Then
                Return htAccLibero.Item(idArticolo)
            Else
                ' Ids with no free-state icon yield Nothing, so callers must handle a missing
                ' image.
                Return Nothing
            End If
        End Get
    End Property

    Public Property IconaOccupato(idArticolo As String) As Image
        Set(ByVal value As Image)
            If htAccOccupato.ContainsKey(idArticolo) Then
                htAccOccupato.Item(idArticolo) = value
            Else
                htAccOccupato.Add(idArticolo, value)
            End If
        End Set
        Get
            If htAccOccupato.ContainsKey(idArticolo) Then
                Return htAccOccupato.Item(idArticolo)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Property IconaOccupatoPagato(idArticolo As String) As Image
        Set(ByVal value As Image)
            If htAccOccupatoPagato.ContainsKey(idArticolo) Then
                htAccOccupatoPagato.Item(idArticolo) = value
            Else
                htAccOccupatoPagato.Add(idArticolo, value)
            End If
        End Set
        Get
            If htAccOccupatoPagato.ContainsKey(idArticolo) Then
                Return htAccOccupatoPagato.Item(idArticolo)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Property IconaOccupatoNonPagato(idArticolo As String) As Image
        Set(ByVal value As Image)
            If htAccOccupatoNonPagato.ContainsKey(idArticolo) Then
                htAccOccupatoNonPagato.Item(idArticolo) = value
            Else
                htAccOccupatoNonPagato.Add(idArticolo, value)
            End If
        End Set
        Get
            If htAccOccupatoNonPagato.ContainsKey(idArticolo) Then
                Return htAccOccupatoNonPagato.Item(idArticolo)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Property NomeArticolo(idArticolo As String) As String
        Set(ByVal value As String)
            If htNomeArticolo.ContainsKey(idArticolo) Then
                htNomeArticolo.Item(idArticolo) = value
            Else
                htNomeArticolo.Add(idArticolo, value)
            End If
        End Set
        Get
            If htNomeArticolo.ContainsKey(idArticolo) Then
                Return htNomeArticolo.Item(idArticolo)
            Else
                ' Nothing here means the id was never named, which is distinct from a name set to
                ' an empty string.
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Counts stored keys, not distinct images: two ids sharing one Image count as two.
    ''' </summary>
    Public Function GetCountLiberi() As Integer
        Return htAccLibero.Count
    End Function
    Public Function GetCountOccupati() As Integer
        Return htAccOccupato.Count
    End Function
    Public Function GetCountOccupatiPagati() As Integer
        Return htAccOccupatoPagato.Count
    End Function
    Public Function GetCountOccupatiNonPagati() As Integer
        Return htAccOccupatoNonPagato.Count
    End Function
    ''' <summary>
    ''' Total is the number of named ids. An id with icons or flags but no name is not counted.
    ''' </summary>
    Public Function GetTotaleArticoli() As Integer
        Return htNomeArticolo.Count
    End Function

    ''' <summary>
    ''' Hashtable key order follows hashing, not the order the names were added.
    ''' </summary>
    Public Function GetIDArticoli() As ICollection
        Return htNomeArticolo.Keys
    End Function

End Class
