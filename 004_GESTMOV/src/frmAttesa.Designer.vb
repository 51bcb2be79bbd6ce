<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttesa
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttesa))
        Me.cmdAttesa = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdAttesa
        '
        Me.cmdAttesa.AutoSize = True
        Me.cmdAttesa.BackColor = System.Drawing.Color.White
        Me.cmdAttesa.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.cmdAttesa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdAttesa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAttesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAttesa.ForeColor = System.Drawing.Color.Blue
        Me.cmdAttesa.Image = CType(resources.GetObject("cmdAttesa.Image"), System.Drawing.Image)
        Me.cmdAttesa.Location = New System.Drawing.Point(0, 0)
        Me.cmdAttesa.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdAttesa.Name = "cmdAttesa"
        Me.cmdAttesa.Size = New System.Drawing.Size(316, 60)
        Me.cmdAttesa.TabIndex = 1
        Me.cmdAttesa.Text = "Verifica connessione in corso..."
        Me.cmdAttesa.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdAttesa.UseVisualStyleBackColor = False
        '
        'frmAttesa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(316, 60)
        Me.Controls.Add(Me.cmdAttesa)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttesa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAttesa As System.Windows.Forms.Button
End Class
