<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRichiestaLicenza
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRichiesta = New System.Windows.Forms.Label()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.lblLicenza = New System.Windows.Forms.Label()
        Me.txtLicenza = New System.Windows.Forms.TextBox()
        Me.cmdRegistra = New System.Windows.Forms.Button()
        Me.cmdChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblRichiesta
        '
        Me.lblRichiesta.Location = New System.Drawing.Point(12, 12)
        Me.lblRichiesta.Name = "lblRichiesta"
        Me.lblRichiesta.Size = New System.Drawing.Size(460, 30)
        Me.lblRichiesta.TabIndex = 0
        Me.lblRichiesta.Text = "Per ottenere una licenza inviare al fornitore il codice di installazione seguente:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(12, 45)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(460, 20)
        Me.txtCodice.TabIndex = 1
        '
        'lblLicenza
        '
        Me.lblLicenza.Location = New System.Drawing.Point(12, 80)
        Me.lblLicenza.Name = "lblLicenza"
        Me.lblLicenza.Size = New System.Drawing.Size(460, 18)
        Me.lblLicenza.TabIndex = 2
        Me.lblLicenza.Text = "Licenza ricevuta:"
        '
        'txtLicenza
        '
        Me.txtLicenza.Location = New System.Drawing.Point(12, 100)
        Me.txtLicenza.Multiline = True
        Me.txtLicenza.Name = "txtLicenza"
        Me.txtLicenza.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLicenza.Size = New System.Drawing.Size(460, 80)
        Me.txtLicenza.TabIndex = 3
        '
        'cmdRegistra
        '
        Me.cmdRegistra.Location = New System.Drawing.Point(292, 190)
        Me.cmdRegistra.Name = "cmdRegistra"
        Me.cmdRegistra.Size = New System.Drawing.Size(85, 25)
        Me.cmdRegistra.TabIndex = 4
        Me.cmdRegistra.Text = "Registra"
        Me.cmdRegistra.UseVisualStyleBackColor = True
        '
        'cmdChiudi
        '
        Me.cmdChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdChiudi.Location = New System.Drawing.Point(387, 190)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(85, 25)
        Me.cmdChiudi.TabIndex = 5
        Me.cmdChiudi.Text = "Chiudi"
        Me.cmdChiudi.UseVisualStyleBackColor = True
        '
        'frmRichiestaLicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdChiudi
        Me.ClientSize = New System.Drawing.Size(484, 227)
        Me.Controls.Add(Me.cmdChiudi)
        Me.Controls.Add(Me.cmdRegistra)
        Me.Controls.Add(Me.txtLicenza)
        Me.Controls.Add(Me.lblLicenza)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblRichiesta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRichiestaLicenza"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Richiesta licenza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRichiesta As System.Windows.Forms.Label
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenza As System.Windows.Forms.Label
    Friend WithEvents txtLicenza As System.Windows.Forms.TextBox
    Friend WithEvents cmdRegistra As System.Windows.Forms.Button
    Friend WithEvents cmdChiudi As System.Windows.Forms.Button
End Class
