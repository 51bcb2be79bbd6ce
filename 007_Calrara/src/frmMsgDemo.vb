''' <summary>
''' Shown at each licence check while the trial runs; the caller sets the title and the remaining
''' days in lblScadenza. OK closes it.
''' </summary>
Friend Class frmMsgDemo

End Class
