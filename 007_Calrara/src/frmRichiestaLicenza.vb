''' <summary>
''' Shows the installation code to send for a licence and registers a received licence through the
''' lock, which installs only one that it can verify.
''' </summary>
Friend Class frmRichiestaLicenza

    Private Sub frmRichiestaLicenza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCodice.Text = mySwLockI.getInstallationCode()
        txtLicenza.Text = ""
    End Sub

    Private Sub cmdRegistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistra.Click
        Dim esito As String = mySwLockI.register(txtLicenza.Text)
        If esito.Equals(String.Empty) Then
            MessageBox.Show("Licenza registrata.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            MessageBox.Show(esito, "Errore licenza", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
