''' <summary>
''' User control showing the chosen customer. lblNome displays the name and its Tag holds the
''' customer id; "(nessuno)" means no customer. RicercaCliente opens the search form seeded with the
''' current id. It then either clears the selection or stores the returned id and the name looked up
''' for it. isClienteSelezionato checks only the label text.
''' </summary>
Public Class objCercaCliente

    Const STR_NESSUNO As String = "(nessuno)"

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.SuspendLayout()
        Me.AutoSize = True
        ''''''''''''''''''''
        '' Inizializzazione
        ''''''''''''''''''''
        InizializzaOggetti()
        Me.ResumeLayout()
    End Sub

    Private Sub InizializzaOggetti()

        With Me.lblNome
            .ForeColor = Color.Red
            .Font = New Font(.Font.FontFamily, 8, FontStyle.Bold, GraphicsUnit.Point)
        End With

        With Me.btnCerca
            .Font = New Font(.Font.FontFamily, 8, FontStyle.Regular, GraphicsUnit.Point)
        End With

        Me.BackColor = coloreSfondo
    End Sub

    Private Sub lblNome_TextChanged(sender As Object, e As EventArgs) Handles lblNome.TextChanged
        ' Setting Text here raises TextChanged again, but the text is no longer empty, so this
        ' runs only once. Empty text therefore always shows the placeholder.
        If lblNome.Text = "" Then
            lblNome.Text = STR_NESSUNO
        End If
    End Sub

    Public Function isClienteSelezionato() As Boolean
        Return IIf(lblNome.Text = STR_NESSUNO, False, True)
    End Function

    Public Function RicercaCliente() As Boolean
        Dim idCliente As String = Nothing

        idCliente = frmRicercaCliente.visualizza(lblNome.Tag)
        ' Null, empty or "0" all mean no customer was chosen. The text is cleared, which the
        ' TextChanged handler turns into the placeholder, and Tag is reset to "0".
        If String.IsNullOrEmpty(idCliente) OrElse idCliente = "0" Then
            lblNome.Text = ""
            lblNome.Tag = "0"
            Return False
        End If

        ' The name is looked up from the returned id before the id is stored in Tag.
        lblNome.Text = getNominativoCliente(idCliente, Nothing)
        lblNome.Tag = idCliente

        Return True
    End Function

End Class
