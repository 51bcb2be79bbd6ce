<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMotiviBlocco
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMotiviBlocco))
        Me.fraMotivi = New System.Windows.Forms.GroupBox()
        Me.txtMotivi = New System.Windows.Forms.TextBox()
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.fraMotivi.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraMotivi
        '
        Me.fraMotivi.Controls.Add(Me.txtMotivi)
        Me.fraMotivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMotivi.Location = New System.Drawing.Point(12, 12)
        Me.fraMotivi.Name = "fraMotivi"
        Me.fraMotivi.Size = New System.Drawing.Size(477, 153)
        Me.fraMotivi.TabIndex = 0
        Me.fraMotivi.TabStop = False
        Me.fraMotivi.Text = "Inserire i motivi del blocco da comunicare al cliente (opzionale)"
        '
        'txtMotivi
        '
        Me.txtMotivi.Location = New System.Drawing.Point(6, 21)
        Me.txtMotivi.Multiline = True
        Me.txtMotivi.Name = "txtMotivi"
        Me.txtMotivi.Size = New System.Drawing.Size(465, 126)
        Me.txtMotivi.TabIndex = 0
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(295, 171)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(194, 41)
        Me.cmdRicercaConferma.TabIndex = 18
        Me.cmdRicercaConferma.Text = "Conferma blocco"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAnnulla.Image = CType(resources.GetObject("cmdRicercaAnnulla.Image"), System.Drawing.Image)
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(12, 171)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(195, 41)
        Me.cmdRicercaAnnulla.TabIndex = 19
        Me.cmdRicercaAnnulla.Text = "Annulla / Chiudi"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'frmMotiviBlocco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 224)
        Me.Controls.Add(Me.cmdRicercaConferma)
        Me.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Controls.Add(Me.fraMotivi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMotiviBlocco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraMotivi.ResumeLayout(False)
        Me.fraMotivi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraMotivi As System.Windows.Forms.GroupBox
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtMotivi As System.Windows.Forms.TextBox
End Class
