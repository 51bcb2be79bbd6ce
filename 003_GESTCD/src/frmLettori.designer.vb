<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLettori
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLettori))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSelezionato = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.msLettori = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdRicercaConferma = New System.Windows.Forms.Button
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.msLettori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblSelezionato)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.msLettori)
        Me.GroupBox1.Controls.Add(Me.cmdRicercaConferma)
        Me.GroupBox1.Controls.Add(Me.cmdRicercaAnnulla)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(643, 252)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selezionare il dispositivo desiderato:"
        '
        'lblSelezionato
        '
        Me.lblSelezionato.AutoSize = True
        Me.lblSelezionato.ForeColor = System.Drawing.Color.Red
        Me.lblSelezionato.Location = New System.Drawing.Point(171, 27)
        Me.lblSelezionato.Name = "lblSelezionato"
        Me.lblSelezionato.Size = New System.Drawing.Size(12, 15)
        Me.lblSelezionato.TabIndex = 194
        Me.lblSelezionato.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 15)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Dispositivo selezionato:"
        '
        'msLettori
        '
        Me.msLettori.AllowUserToAddRows = False
        Me.msLettori.AllowUserToDeleteRows = False
        Me.msLettori.AllowUserToOrderColumns = True
        Me.msLettori.AllowUserToResizeColumns = False
        Me.msLettori.AllowUserToResizeRows = False
        Me.msLettori.BackgroundColor = System.Drawing.Color.White
        Me.msLettori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msLettori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.DataGridViewTextBoxColumn6, Me.Column2})
        Me.msLettori.Location = New System.Drawing.Point(6, 55)
        Me.msLettori.MultiSelect = False
        Me.msLettori.Name = "msLettori"
        Me.msLettori.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msLettori.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.msLettori.RowHeadersVisible = False
        Me.msLettori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msLettori.Size = New System.Drawing.Size(631, 150)
        Me.msLettori.TabIndex = 192
        '
        'Column1
        '
        Me.Column1.HeaderText = "Direzione"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 103
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Descrizione dispositivo"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 430
        '
        'Column2
        '
        Me.Column2.HeaderText = "Porta"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 73
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(482, 211)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(155, 35)
        Me.cmdRicercaConferma.TabIndex = 18
        Me.cmdRicercaConferma.Text = "Conferma"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAnnulla.Image = CType(resources.GetObject("cmdRicercaAnnulla.Image"), System.Drawing.Image)
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(359, 211)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(124, 35)
        Me.cmdRicercaAnnulla.TabIndex = 19
        Me.cmdRicercaAnnulla.Text = "Annulla"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'frmLettori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 276)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmLettori"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dispositivi connessi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.msLettori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents msLettori As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSelezionato As System.Windows.Forms.Label
End Class
