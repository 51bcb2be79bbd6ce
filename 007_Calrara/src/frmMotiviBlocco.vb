' Shows a modal dialog for editing a text of reasons, and hands the edited text back through the
' ByRef argument only when the user confirms.
Imports fgen.mdlGrafica

Public Class frmMotiviBlocco

    Dim bOK As Boolean

    Public Function visualizza(ByRef strMotivi As String) As Boolean
        'inizializzo valore da ritornare
        bOK = False
        'carico motivazione
        If Not strMotivi = "" Then txtMotivi.Text = strMotivi
        ' ShowDialog blocks until a button handler closes the form, so bOK is settled by the time
        ' the next line reads it.
        Me.ShowDialog()
        'ritorno i motivi
        If bOK Then strMotivi = txtMotivi.Text
        Return bOK
    End Function

    Private Sub frmMotiviBlocco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me, "")
    End Sub

    Private Sub cmdRicercaAnnulla_Click(sender As Object, e As EventArgs) Handles cmdRicercaAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmdRicercaConferma_Click(sender As Object, e As EventArgs) Handles cmdRicercaConferma.Click
        bOK = True
        Me.Close()
    End Sub
End Class
