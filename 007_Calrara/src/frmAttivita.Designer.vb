<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttivita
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
	Public WithEvents txtPrezzo As System.Windows.Forms.TextBox
	Public WithEvents txtMaxPartecipanti As System.Windows.Forms.TextBox
	Public WithEvents _cmbResponsabile_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbResponsabile_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbResponsabile_3 As System.Windows.Forms.ComboBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl As System.Windows.Forms.Label
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttivita))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.txtMaxPartecipanti = New System.Windows.Forms.TextBox()
        Me._cmbResponsabile_1 = New System.Windows.Forms.ComboBox()
        Me._cmbResponsabile_2 = New System.Windows.Forms.ComboBox()
        Me._cmbResponsabile_3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.dgvAttivita = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtAttivita = New System.Windows.Forms.TextBox()
        Me.Toolbar1.SuspendLayout()
        CType(Me.dgvAttivita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        '
        'txtPrezzo
        '
        Me.txtPrezzo.AcceptsReturn = True
        Me.txtPrezzo.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrezzo.Location = New System.Drawing.Point(125, 102)
        Me.txtPrezzo.MaxLength = 0
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrezzo.Size = New System.Drawing.Size(75, 26)
        Me.txtPrezzo.TabIndex = 2
        Me.txtPrezzo.Text = "0"
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaxPartecipanti
        '
        Me.txtMaxPartecipanti.AcceptsReturn = True
        Me.txtMaxPartecipanti.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxPartecipanti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxPartecipanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxPartecipanti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxPartecipanti.Location = New System.Drawing.Point(125, 132)
        Me.txtMaxPartecipanti.MaxLength = 0
        Me.txtMaxPartecipanti.Name = "txtMaxPartecipanti"
        Me.txtMaxPartecipanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxPartecipanti.Size = New System.Drawing.Size(75, 26)
        Me.txtMaxPartecipanti.TabIndex = 3
        Me.txtMaxPartecipanti.Text = "0"
        Me.txtMaxPartecipanti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_cmbResponsabile_1
        '
        Me._cmbResponsabile_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbResponsabile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbResponsabile_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbResponsabile_1.Location = New System.Drawing.Point(700, 76)
        Me._cmbResponsabile_1.Name = "_cmbResponsabile_1"
        Me._cmbResponsabile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbResponsabile_1.Size = New System.Drawing.Size(237, 21)
        Me._cmbResponsabile_1.TabIndex = 4
        '
        '_cmbResponsabile_2
        '
        Me._cmbResponsabile_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbResponsabile_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbResponsabile_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbResponsabile_2.Location = New System.Drawing.Point(700, 107)
        Me._cmbResponsabile_2.Name = "_cmbResponsabile_2"
        Me._cmbResponsabile_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbResponsabile_2.Size = New System.Drawing.Size(237, 21)
        Me._cmbResponsabile_2.TabIndex = 5
        '
        '_cmbResponsabile_3
        '
        Me._cmbResponsabile_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbResponsabile_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbResponsabile_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbResponsabile_3.Location = New System.Drawing.Point(700, 137)
        Me._cmbResponsabile_3.Name = "_cmbResponsabile_3"
        Me._cmbResponsabile_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbResponsabile_3.Size = New System.Drawing.Size(237, 21)
        Me._cmbResponsabile_3.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(227, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(131, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "(0 = iscrizione gratuita)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(227, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(106, 15)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "(0 = posti illimitati)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(14, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Max partecipanti:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(202, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "€"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(19, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Costo iscrizione:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(596, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Responsabile 3:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(596, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Responsabile 2:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(596, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Responsabile 1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl.Location = New System.Drawing.Point(68, 79)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(51, 13)
        Me.lbl.TabIndex = 8
        Me.lbl.Text = "Attività:"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button7, Me._Toolbar1_Button6})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(984, 54)
        Me.Toolbar1.TabIndex = 8
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.ImageIndex = 0
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(47, 51)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.ImageIndex = 1
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(58, 51)
        Me._Toolbar1_Button2.Tag = "modifica"
        Me._Toolbar1_Button2.Text = "Modifica"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button2.Visible = False
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.ImageIndex = 2
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(38, 51)
        Me._Toolbar1_Button3.Tag = "salva"
        Me._Toolbar1_Button3.Text = "Salva"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.ImageIndex = 3
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(52, 51)
        Me._Toolbar1_Button4.Tag = "annulla"
        Me._Toolbar1_Button4.Text = "Annulla"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.ImageIndex = 4
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(50, 51)
        Me._Toolbar1_Button5.Tag = "elimina"
        Me._Toolbar1_Button5.Text = "Elimina"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.Image = CType(resources.GetObject("_Toolbar1_Button7.Image"), System.Drawing.Image)
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(90, 51)
        Me._Toolbar1_Button7.Tag = "stampa"
        Me._Toolbar1_Button7.Text = "Stampa attività"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.ImageIndex = 5
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(46, 51)
        Me._Toolbar1_Button6.Tag = "chiudi"
        Me._Toolbar1_Button6.Text = "Chiudi"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dgvAttivita
        '
        Me.dgvAttivita.AllowUserToAddRows = False
        Me.dgvAttivita.AllowUserToDeleteRows = False
        Me.dgvAttivita.AllowUserToResizeRows = False
        Me.dgvAttivita.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAttivita.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAttivita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAttivita.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAttivita.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAttivita.Location = New System.Drawing.Point(12, 175)
        Me.dgvAttivita.Name = "dgvAttivita"
        Me.dgvAttivita.RowHeadersVisible = False
        Me.dgvAttivita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAttivita.Size = New System.Drawing.Size(960, 331)
        Me.dgvAttivita.TabIndex = 141
        '
        'Column1
        '
        Me.Column1.HeaderText = "Cod."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Attività"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 215
        '
        'Column3
        '
        Me.Column3.HeaderText = "Responsabile 1"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 165
        '
        'Column4
        '
        Me.Column4.HeaderText = "Responsabile 2"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 165
        '
        'Column5
        '
        Me.Column5.HeaderText = "Responsabile 3"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 165
        '
        'Column6
        '
        Me.Column6.HeaderText = "Costo"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 70
        '
        'Column7
        '
        Me.Column7.HeaderText = "Max partec."
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 110
        '
        'txtAttivita
        '
        Me.txtAttivita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttivita.Location = New System.Drawing.Point(125, 76)
        Me.txtAttivita.Name = "txtAttivita"
        Me.txtAttivita.Size = New System.Drawing.Size(233, 20)
        Me.txtAttivita.TabIndex = 142
        '
        'frmAttivita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 518)
        Me.Controls.Add(Me.txtAttivita)
        Me.Controls.Add(Me.dgvAttivita)
        Me.Controls.Add(Me.txtPrezzo)
        Me.Controls.Add(Me.txtMaxPartecipanti)
        Me.Controls.Add(Me._cmbResponsabile_1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me._cmbResponsabile_2)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me._cmbResponsabile_3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttivita"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ATTIVITA' - CORSI"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.dgvAttivita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvAttivita As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtAttivita As System.Windows.Forms.TextBox
#End Region
End Class
