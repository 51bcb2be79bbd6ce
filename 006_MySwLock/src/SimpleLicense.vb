''' <summary>
''' A licence that the library has verified. No licence is made for this product here and the
''' library can verify none (see <see cref="MySwLockInterface.register"/>), so none is ever built.
''' </summary>
Public Class SimpleLicense

    Public ReadOnly Property RegisteredUser As String
    Public ReadOnly Property UsedDays As Integer
    Public ReadOnly Property ExpirationDate As Date
    Public ReadOnly Property LicenseClass As String
    Public ReadOnly Property MaxCount As Integer
    Public ReadOnly Property RegisteredLevel As String
    Public ReadOnly Property SoftwareVersion As String

End Class
