''' <summary>
''' Modal dialog that asks whether to print a whole year or a single month and returns that choice
''' as a string. visualizza sets the month list's enabled state, fills the list, shows the dialog
''' and, once it closes, returns strSelezionato: "0" for annual, "1" to "12" for a month, or an
''' empty string if the dialog was closed without confirming.
''' </summary>
Public Class frmSceltaStampa
    Dim strSelezionato As String = ""

    Private Sub CaricaGestioni()

        lstMesi.Items.Clear()

        Dim i As Int16
        Dim Item As ListViewItem
        For i = 1 To 12
            Item = New ListViewItem
            Item.Text = MonthName(i).ToUpper
            lstMesi.Items.Add(Item)
        Next

        Call chiudiConnessione(False)


    End Sub

    Public Function visualizza() As String
        ' Passing optAnnuale as the sender disables the month list before the dialog is shown.
        optAnnuale_Click(optAnnuale, New EventArgs)
        CaricaGestioni()
        ShowDialog()
        Return strSelezionato
    End Function

    Private Sub cmdSceltaChiudi_Click(sender As Object, e As EventArgs) Handles cmdSceltaChiudi.Click
        Close()
        MyBase.Dispose()
    End Sub

    Private Sub cmdSceltaConferma_Click(sender As Object, e As EventArgs) Handles cmdSceltaConferma.Click
        If optAnnuale.Checked Then
            strSelezionato = "0"
            cmdSceltaChiudi_Click(sender, e)
        Else
            If lstMesi.FocusedItem IsNot Nothing Then
                ' The focused item's index is zero-based, so adding one turns January (index 0)
                ' into "1".
                strSelezionato = lstMesi.FocusedItem.Index + 1
                cmdSceltaChiudi_Click(sender, e)
            Else
                MsgBox("Selezionare un mese da stampare.", MsgBoxStyle.Exclamation, "MESE NON SELEZIONATO")
            End If
        End If

    End Sub

    Private Sub lstMesi_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles lstMesi.BeforeLabelEdit
        ' Cancelling every label edit keeps the month names from being renamed.
        e.CancelEdit = True
    End Sub

    Private Sub optAnnuale_Click(sender As Object, e As EventArgs) Handles optAnnuale.Click, optMensile.Click
        If sender.Equals(optAnnuale) Then
            lstMesi.Enabled = False
        Else
            lstMesi.Enabled = True
        End If

    End Sub
End Class
