<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQualifiche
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
	Public WithEvents imgTool As System.Windows.Forms.ImageList
	Public WithEvents imgOrd As System.Windows.Forms.ImageList
	Public WithEvents txtCodice As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblQualifica As System.Windows.Forms.Label
	Public WithEvents _freccia_0 As System.Windows.Forms.PictureBox
	Public WithEvents _freccia_1 As System.Windows.Forms.PictureBox
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQualifiche))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
		Me.lstQualifiche = New System.Windows.Forms.DataGridView()
		Me.imgOrd = New System.Windows.Forms.ImageList(Me.components)
		Me.cmbQualifica = New System.Windows.Forms.TextBox()
		Me.txtCodice = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblQualifica = New System.Windows.Forms.Label()
		Me._freccia_0 = New System.Windows.Forms.PictureBox()
		Me._freccia_1 = New System.Windows.Forms.PictureBox()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		CType(Me.lstQualifiche, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._freccia_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._freccia_1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Toolbar1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgTool.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.imgTool.Images.SetKeyName(0, "")
		Me.imgTool.Images.SetKeyName(1, "")
		Me.imgTool.Images.SetKeyName(2, "")
		Me.imgTool.Images.SetKeyName(3, "")
		Me.imgTool.Images.SetKeyName(4, "")
		Me.imgTool.Images.SetKeyName(5, "")
		Me.lstQualifiche.AllowUserToAddRows = False
		Me.lstQualifiche.AllowUserToDeleteRows = False
		Me.lstQualifiche.AllowUserToResizeRows = False
		Me.lstQualifiche.BackgroundColor = System.Drawing.Color.White
		Me.lstQualifiche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.lstQualifiche.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.lstQualifiche.Location = New System.Drawing.Point(3, 23)
		Me.lstQualifiche.MultiSelect = False
		Me.lstQualifiche.Name = "lstQualifiche"
		Me.lstQualifiche.ReadOnly = True
		Me.lstQualifiche.RowHeadersVisible = False
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightCoral
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
		Me.lstQualifiche.RowsDefaultCellStyle = DataGridViewCellStyle1
		Me.lstQualifiche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.lstQualifiche.Size = New System.Drawing.Size(493, 233)
		Me.lstQualifiche.TabIndex = 146
		Me.imgOrd.ImageStream = CType(resources.GetObject("imgOrd.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgOrd.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.imgOrd.Images.SetKeyName(0, "")
		Me.imgOrd.Images.SetKeyName(1, "")
		Me.cmbQualifica.Location = New System.Drawing.Point(170, 55)
		Me.cmbQualifica.Name = "cmbQualifica"
		Me.cmbQualifica.Size = New System.Drawing.Size(237, 21)
		Me.cmbQualifica.TabIndex = 14
		Me.txtCodice.AcceptsReturn = True
		Me.txtCodice.BackColor = System.Drawing.Color.Yellow
		Me.txtCodice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCodice.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCodice.Location = New System.Drawing.Point(170, 29)
		Me.txtCodice.MaxLength = 0
		Me.txtCodice.Name = "txtCodice"
		Me.txtCodice.ReadOnly = True
		Me.txtCodice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCodice.Size = New System.Drawing.Size(185, 21)
		Me.txtCodice.TabIndex = 1
		Me.Label2.AutoSize = True
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(103, 32)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(55, 15)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Codice:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblQualifica.AutoSize = True
		Me.lblQualifica.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblQualifica.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblQualifica.Location = New System.Drawing.Point(91, 58)
		Me.lblQualifica.Name = "lblQualifica"
		Me.lblQualifica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblQualifica.Size = New System.Drawing.Size(68, 15)
		Me.lblQualifica.TabIndex = 2
		Me.lblQualifica.Text = "Qualifica:"
		Me.lblQualifica.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._freccia_0.Image = CType(resources.GetObject("_freccia_0.Image"), System.Drawing.Image)
		Me._freccia_0.Location = New System.Drawing.Point(356, 29)
		Me._freccia_0.Name = "_freccia_0"
		Me._freccia_0.Size = New System.Drawing.Size(23, 23)
		Me._freccia_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me._freccia_0.TabIndex = 12
		Me._freccia_0.TabStop = False
		Me._freccia_1.Image = CType(resources.GetObject("_freccia_1.Image"), System.Drawing.Image)
		Me._freccia_1.Location = New System.Drawing.Point(382, 29)
		Me._freccia_1.Name = "_freccia_1"
		Me._freccia_1.Size = New System.Drawing.Size(23, 23)
		Me._freccia_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me._freccia_1.TabIndex = 13
		Me._freccia_1.TabStop = False
		Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.Toolbar1.ImageList = Me.imgTool
		Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6})
		Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(525, 56)
		Me.Toolbar1.TabIndex = 4
		Me._Toolbar1_Button1.AutoSize = False
		Me._Toolbar1_Button1.ImageIndex = 0
		Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
		Me._Toolbar1_Button1.Size = New System.Drawing.Size(100, 53)
		Me._Toolbar1_Button1.Tag = "nuovo"
		Me._Toolbar1_Button1.Text = "Nuova qualifica"
		Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._Toolbar1_Button3.AutoSize = False
		Me._Toolbar1_Button3.ImageIndex = 2
		Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
		Me._Toolbar1_Button3.Size = New System.Drawing.Size(100, 53)
		Me._Toolbar1_Button3.Tag = "salva"
		Me._Toolbar1_Button3.Text = "Salva modifiche"
		Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._Toolbar1_Button4.AutoSize = False
		Me._Toolbar1_Button4.ImageIndex = 3
		Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
		Me._Toolbar1_Button4.Size = New System.Drawing.Size(100, 53)
		Me._Toolbar1_Button4.Tag = "annulla"
		Me._Toolbar1_Button4.Text = "Annulla modifiche"
		Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._Toolbar1_Button5.AutoSize = False
		Me._Toolbar1_Button5.ImageIndex = 4
		Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
		Me._Toolbar1_Button5.Size = New System.Drawing.Size(100, 53)
		Me._Toolbar1_Button5.Tag = "elimina"
		Me._Toolbar1_Button5.Text = "Elimina qualifica"
		Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._Toolbar1_Button6.AutoSize = False
		Me._Toolbar1_Button6.ImageIndex = 5
		Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
		Me._Toolbar1_Button6.Size = New System.Drawing.Size(100, 53)
		Me._Toolbar1_Button6.Tag = "chiudi"
		Me._Toolbar1_Button6.Text = "Chiudi finestra"
		Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.GroupBox1.Controls.Add(Me.cmbQualifica)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.txtCodice)
		Me.GroupBox1.Controls.Add(Me._freccia_1)
		Me.GroupBox1.Controls.Add(Me._freccia_0)
		Me.GroupBox1.Controls.Add(Me.lblQualifica)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(12, 63)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(499, 100)
		Me.GroupBox1.TabIndex = 8
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Dettagli qualifica:"
		Me.GroupBox2.Controls.Add(Me.lstQualifiche)
		Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(12, 169)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(499, 259)
		Me.GroupBox2.TabIndex = 9
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Qualifiche inserite:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(525, 441)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Toolbar1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmQualifiche"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ELENCO QUALIFICHE DIPENDENTI"
		CType(Me.lstQualifiche, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._freccia_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._freccia_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Toolbar1.ResumeLayout(False)
		Me.Toolbar1.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents cmbQualifica As System.Windows.Forms.TextBox
	Friend WithEvents lstQualifiche As System.Windows.Forms.DataGridView
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
#End Region 
End Class
