''' <summary>
''' Shows the product name from the assembly information and the version that AppVersion returns; OK
''' only closes the window.
''' </summary>
Friend Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProdotto.Text = My.Application.Info.ProductName
        lblVersione.Text = "Versione " & AppVersion()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
