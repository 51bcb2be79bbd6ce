' Modal dialog that shows a print job's description and returns the user's choice. The button
' handler writes response and closes the form, and visualizza returns response once ShowDialog
' unblocks.
Imports fgen

Public Class frmStampaEsporta
    Dim response As String = ""

    Public Function visualizza(strTit As String) As String
        Dim s() As String
        Dim n As Integer
        ' Segments with no ";" become extra label lines and are counted in n, and segment n+1 is
        ' then split on ";" into the list. For example, "Clienti#Roma#a;b" gives the label lines
        ' Clienti and Roma and the list items a and b.
        s = Split(strTit, "#")
        lblVisTipo.Text = s(0)
        n = 0
        For i As Integer = 1 To s.Length - 1
            If InStr(1, s(i), ";", CompareMethod.Text) = 0 Then
                n += 1
                lblVisTipo.Text &= vbCrLf & s(i)
            End If
        Next
        'Info aggiuntive
        lstVisInfo.Items.Clear()
        If s.Length > n + 1 Then
            Dim strayAdd() As String
            Dim j As Int16
            strayAdd = Split(s(n + 1), ";")
            For j = 0 To UBound(strayAdd)
                lstVisInfo.Items.Add(strayAdd(j))
            Next
        End If
        Me.ShowDialog()
        Return response
    End Function

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click, ToolStripButton1.Click, ToolStripButton3.Click, ToolStripButton4.Click
        Select Case sender.tag
            Case "stampa"
                response = "stampa"
            Case "esporta"
                response = "esporta"
            Case "anteprima"
                response = "anteprima"
            ' The "chiudi" tag maps to "annulla", which the caller in cls_StRic matches to no
            ' action.
            Case "chiudi"
                response = "annulla"
                Err.Clear()
        End Select
        Me.Close()
    End Sub
    Private Sub frmStampaEsporta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

End Class
