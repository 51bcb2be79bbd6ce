<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmStampa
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblId As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStampa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblId = New System.Windows.Forms.Label
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvStampa = New System.Windows.Forms.DataGridView
        Me.dgCampi = New System.Windows.Forms.DataGridView
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.panSelRapide = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Toolbar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvStampa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCampi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelRapide.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblId
        '
        Me.lblId.BackColor = System.Drawing.Color.White
        Me.lblId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblId.Location = New System.Drawing.Point(433, 56)
        Me.lblId.Name = "lblId"
        Me.lblId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblId.Size = New System.Drawing.Size(57, 35)
        Me.lblId.TabIndex = 64
        Me.lblId.Visible = False
        '
        'Toolbar1
        '
        Me.Toolbar1.AutoSize = False
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button4, Me.ToolStripButton1, Me._Toolbar1_Button3})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(686, 56)
        Me.Toolbar1.TabIndex = 43
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(120, 53)
        Me._Toolbar1_Button1.Tag = "esporta"
        Me._Toolbar1_Button1.Text = "Esporta su file excel"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button1.ToolTipText = "Esporta clienti su file excel"
        Me._Toolbar1_Button1.Visible = False
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Image = CType(resources.GetObject("_Toolbar1_Button2.Image"), System.Drawing.Image)
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button2.Tag = "stampa"
        Me._Toolbar1_Button2.Text = "Stampa / Esporta"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Image = CType(resources.GetObject("_Toolbar1_Button4.Image"), System.Drawing.Image)
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button4.Tag = "ricerca"
        Me._Toolbar1_Button4.Text = "Esegui ricerca"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(100, 53)
        Me.ToolStripButton1.Tag = "chiudi"
        Me.ToolStripButton1.Text = "Azzera caselle"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button3.Tag = "chiudi"
        Me._Toolbar1_Button3.Text = "Chiudi finestra"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvStampa)
        Me.Panel1.Controls.Add(Me.dgCampi)
        Me.Panel1.Location = New System.Drawing.Point(0, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 511)
        Me.Panel1.TabIndex = 45
        '
        'dgvStampa
        '
        Me.dgvStampa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStampa.Location = New System.Drawing.Point(489, 314)
        Me.dgvStampa.Name = "dgvStampa"
        Me.dgvStampa.Size = New System.Drawing.Size(106, 100)
        Me.dgvStampa.TabIndex = 97
        Me.dgvStampa.Visible = False
        '
        'dgCampi
        '
        Me.dgCampi.AllowUserToAddRows = False
        Me.dgCampi.AllowUserToDeleteRows = False
        Me.dgCampi.BackgroundColor = System.Drawing.Color.White
        Me.dgCampi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCampi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCampi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column1, Me.Column2, Me.Column3})
        Me.dgCampi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCampi.Location = New System.Drawing.Point(0, 0)
        Me.dgCampi.Name = "dgCampi"
        Me.dgCampi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgCampi.Size = New System.Drawing.Size(686, 511)
        Me.dgCampi.TabIndex = 45
        '
        'Column4
        '
        Me.Column4.Frozen = True
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.Width = 30
        '
        'Column1
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "Campo"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 300
        '
        'Column2
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.Width = 20
        '
        'Column3
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = "Condizione"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.Width = 250
        '
        'imgTool
        '
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgTool.Images.SetKeyName(0, "")
        Me.imgTool.Images.SetKeyName(1, "")
        Me.imgTool.Images.SetKeyName(2, "")
        Me.imgTool.Images.SetKeyName(3, "")
        Me.imgTool.Images.SetKeyName(4, "")
        Me.imgTool.Images.SetKeyName(5, "")
        Me.imgTool.Images.SetKeyName(6, "")
        Me.imgTool.Images.SetKeyName(7, "")
        Me.imgTool.Images.SetKeyName(8, "")
        Me.imgTool.Images.SetKeyName(9, "")
        Me.imgTool.Images.SetKeyName(10, "Iscrizioni.gif")
        '
        'panSelRapide
        '
        Me.panSelRapide.Controls.Add(Me.Button3)
        Me.panSelRapide.Controls.Add(Me.Button2)
        Me.panSelRapide.Controls.Add(Me.Button1)
        Me.panSelRapide.Controls.Add(Me.Label1)
        Me.panSelRapide.Location = New System.Drawing.Point(0, 63)
        Me.panSelRapide.Name = "panSelRapide"
        Me.panSelRapide.Size = New System.Drawing.Size(686, 37)
        Me.panSelRapide.TabIndex = 66
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(309, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 32)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Nessuno"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(218, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 32)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Tutti"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(127, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Predefiniti"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Selezioni rapide campi:"
        '
        'frmStampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(686, 616)
        Me.Controls.Add(Me.panSelRapide)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStampa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STAMPA / ESPORTA NOMINATIVI"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvStampa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCampi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelRapide.ResumeLayout(False)
        Me.panSelRapide.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents dgCampi As System.Windows.Forms.DataGridView
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents panSelRapide As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dgvStampa As System.Windows.Forms.DataGridView
#End Region
End Class
