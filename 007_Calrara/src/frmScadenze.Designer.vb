<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScadenze
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents optInScadenza As System.Windows.Forms.RadioButton
    Public WithEvents optScaduti As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents nudGiorni As System.Windows.Forms.NumericUpDown
    Public WithEvents fraIscrizioni As System.Windows.Forms.GroupBox
    Public WithEvents lblIscrizioni As System.Windows.Forms.Label
    Public WithEvents msIscrizioni As System.Windows.Forms.DataGridView
    Public WithEvents fraCertificati As System.Windows.Forms.GroupBox
    Public WithEvents lblCertificati As System.Windows.Forms.Label
    Public WithEvents msCertificati As System.Windows.Forms.DataGridView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me.optInScadenza = New System.Windows.Forms.RadioButton()
        Me.optScaduti = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudGiorni = New System.Windows.Forms.NumericUpDown()
        Me.fraIscrizioni = New System.Windows.Forms.GroupBox()
        Me.lblIscrizioni = New System.Windows.Forms.Label()
        Me.msIscrizioni = New System.Windows.Forms.DataGridView()
        Me.fraCertificati = New System.Windows.Forms.GroupBox()
        Me.lblCertificati = New System.Windows.Forms.Label()
        Me.msCertificati = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        CType(Me.nudGiorni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraIscrizioni.SuspendLayout()
        CType(Me.msIscrizioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCertificati.SuspendLayout()
        CType(Me.msCertificati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(900, 56)
        Me.Toolbar1.TabIndex = 0
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "chiudi"
        Me._Toolbar1_Button2.Text = "Chiudi"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'optInScadenza
        '
        Me.optInScadenza.AutoSize = True
        Me.optInScadenza.Checked = True
        Me.optInScadenza.Location = New System.Drawing.Point(12, 66)
        Me.optInScadenza.Name = "optInScadenza"
        Me.optInScadenza.Size = New System.Drawing.Size(85, 17)
        Me.optInScadenza.TabIndex = 1
        Me.optInScadenza.TabStop = True
        Me.optInScadenza.Text = "In scadenza"
        '
        'optScaduti
        '
        Me.optScaduti.AutoSize = True
        Me.optScaduti.Location = New System.Drawing.Point(110, 66)
        Me.optScaduti.Name = "optScaduti"
        Me.optScaduti.Size = New System.Drawing.Size(62, 17)
        Me.optScaduti.TabIndex = 2
        Me.optScaduti.Text = "Scaduti"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(200, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Entro giorni (0 = tutte):"
        '
        'nudGiorni
        '
        Me.nudGiorni.Location = New System.Drawing.Point(360, 65)
        Me.nudGiorni.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.nudGiorni.Name = "nudGiorni"
        Me.nudGiorni.Size = New System.Drawing.Size(60, 20)
        Me.nudGiorni.TabIndex = 4
        Me.nudGiorni.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'fraIscrizioni
        '
        Me.fraIscrizioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraIscrizioni.Controls.Add(Me.msIscrizioni)
        Me.fraIscrizioni.Controls.Add(Me.lblIscrizioni)
        Me.fraIscrizioni.Location = New System.Drawing.Point(12, 95)
        Me.fraIscrizioni.Name = "fraIscrizioni"
        Me.fraIscrizioni.Size = New System.Drawing.Size(434, 450)
        Me.fraIscrizioni.TabIndex = 5
        Me.fraIscrizioni.TabStop = False
        Me.fraIscrizioni.Text = "Scadenza iscrizione"
        '
        'lblIscrizioni
        '
        Me.lblIscrizioni.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIscrizioni.Name = "lblIscrizioni"
        Me.lblIscrizioni.Size = New System.Drawing.Size(428, 20)
        Me.lblIscrizioni.TabIndex = 0
        '
        'msIscrizioni
        '
        Me.msIscrizioni.AllowUserToAddRows = False
        Me.msIscrizioni.AllowUserToDeleteRows = False
        Me.msIscrizioni.ColumnCount = 3
        Me.msIscrizioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msIscrizioni.Name = "msIscrizioni"
        Me.msIscrizioni.ReadOnly = True
        Me.msIscrizioni.RowHeadersVisible = False
        Me.msIscrizioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msIscrizioni.TabIndex = 1
        '
        'fraCertificati
        '
        Me.fraCertificati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraCertificati.Controls.Add(Me.msCertificati)
        Me.fraCertificati.Controls.Add(Me.lblCertificati)
        Me.fraCertificati.Location = New System.Drawing.Point(454, 95)
        Me.fraCertificati.Name = "fraCertificati"
        Me.fraCertificati.Size = New System.Drawing.Size(434, 450)
        Me.fraCertificati.TabIndex = 6
        Me.fraCertificati.TabStop = False
        Me.fraCertificati.Text = "Scadenza certificato"
        '
        'lblCertificati
        '
        Me.lblCertificati.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCertificati.Name = "lblCertificati"
        Me.lblCertificati.Size = New System.Drawing.Size(428, 20)
        Me.lblCertificati.TabIndex = 0
        '
        'msCertificati
        '
        Me.msCertificati.AllowUserToAddRows = False
        Me.msCertificati.AllowUserToDeleteRows = False
        Me.msCertificati.ColumnCount = 3
        Me.msCertificati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msCertificati.Name = "msCertificati"
        Me.msCertificati.ReadOnly = True
        Me.msCertificati.RowHeadersVisible = False
        Me.msCertificati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msCertificati.TabIndex = 1
        '
        'frmScadenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 557)
        Me.Controls.Add(Me.fraCertificati)
        Me.Controls.Add(Me.fraIscrizioni)
        Me.Controls.Add(Me.nudGiorni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optScaduti)
        Me.Controls.Add(Me.optInScadenza)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmScadenze"
        Me.Text = "Scadenze"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.nudGiorni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraIscrizioni.ResumeLayout(False)
        CType(Me.msIscrizioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCertificati.ResumeLayout(False)
        CType(Me.msCertificati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
