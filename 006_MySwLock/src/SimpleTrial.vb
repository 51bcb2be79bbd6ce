''' <summary>
''' The trial in use, as found by the last check.
''' </summary>
Public Class SimpleTrial

    Public ReadOnly Property RemainingTrialDays As Integer

    Friend Sub New(ByVal remainingDays As Integer)
        RemainingTrialDays = remainingDays
    End Sub

End Class
