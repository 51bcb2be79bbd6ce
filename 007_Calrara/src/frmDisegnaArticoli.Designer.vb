<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisegnaArticoli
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
	Public WithEvents _optCapo_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optCapo_1 As System.Windows.Forms.RadioButton
	Public WithEvents _imgCapo_0 As System.Windows.Forms.PictureBox
	Public WithEvents _imgCapo_1 As System.Windows.Forms.PictureBox
	Public WithEvents lblCapo As System.Windows.Forms.Label
	Public WithEvents Frame8 As System.Windows.Forms.Panel
	Public WithEvents _optVerso_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optVerso_1 As System.Windows.Forms.RadioButton
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents _imgVerso_1 As System.Windows.Forms.PictureBox
	Public WithEvents _imgVerso_0 As System.Windows.Forms.PictureBox
	Public WithEvents Frame7 As System.Windows.Forms.Panel
	Public WithEvents cmdSceltaAnnulla As System.Windows.Forms.Button
	Public WithEvents cmdSceltaConferma As System.Windows.Forms.Button
	Public WithEvents _optNum_0 As System.Windows.Forms.CheckBox
	Public WithEvents txtPref As System.Windows.Forms.TextBox
	Public WithEvents txtNumDa As System.Windows.Forms.TextBox
	Public WithEvents txtSuff As System.Windows.Forms.TextBox
	Public WithEvents _optNum_1 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpazio As System.Windows.Forms.CheckBox
	Public WithEvents imgSpazio As System.Windows.Forms.PictureBox
	Public WithEvents _imgNum_1 As System.Windows.Forms.PictureBox
	Public WithEvents _imgNum_0 As System.Windows.Forms.PictureBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _fraNum_1 As System.Windows.Forms.Panel
	Public WithEvents txtNumero As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblNumero As System.Windows.Forms.Label
	Public WithEvents _fraNum_0 As System.Windows.Forms.Panel
	Public WithEvents _tit_4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.Panel
	Public WithEvents imgTool As System.Windows.Forms.ImageList
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5_ButtonMenu1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _Toolbar1_Button5_ButtonMenu2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents txtNSpaziOrizzontali As System.Windows.Forms.TextBox
	Public WithEvents txtNfile As System.Windows.Forms.TextBox
	Public WithEvents cmdSceltaRidimensionaPicture As System.Windows.Forms.Button
	Public WithEvents _tit_2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.Panel
	Public WithEvents _cmdOggetto_2 As System.Windows.Forms.Button
	Public WithEvents _cmdOggetto_1 As System.Windows.Forms.Button
	Public WithEvents _cmdOggetto_3 As System.Windows.Forms.Button
	Public WithEvents _cmdOggetto_4 As System.Windows.Forms.Button
	Public WithEvents _cmdOggetto_0 As System.Windows.Forms.Button
	Public WithEvents _tit_1 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisegnaArticoli))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Frame8 = New System.Windows.Forms.Panel()
		Me.lblCapo = New System.Windows.Forms.Label()
		Me._optCapo_0 = New System.Windows.Forms.RadioButton()
		Me._optCapo_1 = New System.Windows.Forms.RadioButton()
		Me._imgCapo_0 = New System.Windows.Forms.PictureBox()
		Me._imgCapo_1 = New System.Windows.Forms.PictureBox()
		Me.Frame7 = New System.Windows.Forms.Panel()
		Me._optVerso_0 = New System.Windows.Forms.RadioButton()
		Me._optVerso_1 = New System.Windows.Forms.RadioButton()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me._imgVerso_1 = New System.Windows.Forms.PictureBox()
		Me._imgVerso_0 = New System.Windows.Forms.PictureBox()
		Me.cmdSceltaAnnulla = New System.Windows.Forms.Button()
		Me.cmdSceltaConferma = New System.Windows.Forms.Button()
		Me._fraNum_1 = New System.Windows.Forms.Panel()
		Me._optNum_0 = New System.Windows.Forms.CheckBox()
		Me.txtPref = New System.Windows.Forms.TextBox()
		Me.txtNumDa = New System.Windows.Forms.TextBox()
		Me.txtSuff = New System.Windows.Forms.TextBox()
		Me._optNum_1 = New System.Windows.Forms.CheckBox()
		Me.chkSpazio = New System.Windows.Forms.CheckBox()
		Me.imgSpazio = New System.Windows.Forms.PictureBox()
		Me._imgNum_1 = New System.Windows.Forms.PictureBox()
		Me._imgNum_0 = New System.Windows.Forms.PictureBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me._fraNum_0 = New System.Windows.Forms.Panel()
		Me.txtNumero = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblNumero = New System.Windows.Forms.Label()
		Me.Frame1 = New System.Windows.Forms.Panel()
		Me._tit_4 = New System.Windows.Forms.Label()
		Me.msSettori = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.msArticoli = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.Text1 = New System.Windows.Forms.TextBox()
		Me.Text2 = New System.Windows.Forms.TextBox()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripDropDownButton()
		Me._Toolbar1_Button5_ButtonMenu1 = New System.Windows.Forms.ToolStripMenuItem()
		Me._Toolbar1_Button5_ButtonMenu2 = New System.Windows.Forms.ToolStripMenuItem()
		Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
		Me.Frame2 = New System.Windows.Forms.Panel()
		Me.btnAdattaMappa = New System.Windows.Forms.Button()
		Me._cmdSceltaZoom_0 = New System.Windows.Forms.Button()
		Me._cmdSceltaZoom_1 = New System.Windows.Forms.Button()
		Me.txtNSpaziOrizzontali = New System.Windows.Forms.TextBox()
		Me.txtNfile = New System.Windows.Forms.TextBox()
		Me.cmdSceltaRidimensionaPicture = New System.Windows.Forms.Button()
		Me._tit_2 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.Panel()
		Me._tit_1 = New System.Windows.Forms.Label()
		Me._cmdOggetto_2 = New System.Windows.Forms.Button()
		Me._cmdOggetto_0 = New System.Windows.Forms.Button()
		Me._cmdOggetto_4 = New System.Windows.Forms.Button()
		Me._cmdOggetto_1 = New System.Windows.Forms.Button()
		Me._cmdOggetto_3 = New System.Windows.Forms.Button()
		Me.msMappaArticoli = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.fraCambiaNumerazione = New System.Windows.Forms.Panel()
		Me.cmdChiudiModifica = New System.Windows.Forms.Button()
		Me.lblTextNumerazione = New System.Windows.Forms.Label()
		Me.Frame8.SuspendLayout()
		CType(Me._imgCapo_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgCapo_1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame7.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgVerso_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgVerso_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._fraNum_1.SuspendLayout()
		CType(Me.imgSpazio, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgNum_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgNum_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._fraNum_0.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.msSettori, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.msArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		Me.Toolbar1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.msMappaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraCambiaNumerazione.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.Color.Transparent
		Me.Frame8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Frame8.Controls.Add(Me.lblCapo)
		Me.Frame8.Controls.Add(Me._optCapo_0)
		Me.Frame8.Controls.Add(Me._optCapo_1)
		Me.Frame8.Controls.Add(Me._imgCapo_0)
		Me.Frame8.Controls.Add(Me._imgCapo_1)
		Me.Frame8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(295, 155)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(257, 103)
		Me.Frame8.TabIndex = 65
		'
		'lblCapo
		'
		Me.lblCapo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCapo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCapo.Location = New System.Drawing.Point(0, 0)
		Me.lblCapo.Name = "lblCapo"
		Me.lblCapo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapo.Size = New System.Drawing.Size(257, 23)
		Me.lblCapo.TabIndex = 68
		Me.lblCapo.Text = "Per ogni riga:"
		Me.lblCapo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_optCapo_0
		'
		Me._optCapo_0.BackColor = System.Drawing.SystemColors.Control
		Me._optCapo_0.Checked = True
		Me._optCapo_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCapo_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCapo_0.Location = New System.Drawing.Point(46, 28)
		Me._optCapo_0.Name = "_optCapo_0"
		Me._optCapo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCapo_0.Size = New System.Drawing.Size(205, 27)
		Me._optCapo_0.TabIndex = 21
		Me._optCapo_0.TabStop = True
		Me._optCapo_0.Text = "Continua la numerazione"
		Me._optCapo_0.UseVisualStyleBackColor = False
		'
		'_optCapo_1
		'
		Me._optCapo_1.BackColor = System.Drawing.SystemColors.Control
		Me._optCapo_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCapo_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCapo_1.Location = New System.Drawing.Point(46, 66)
		Me._optCapo_1.Name = "_optCapo_1"
		Me._optCapo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCapo_1.Size = New System.Drawing.Size(205, 27)
		Me._optCapo_1.TabIndex = 22
		Me._optCapo_1.TabStop = True
		Me._optCapo_1.Text = "Riparti dal numero indicato"
		Me._optCapo_1.UseVisualStyleBackColor = False
		'
		'_imgCapo_0
		'
		Me._imgCapo_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgCapo_0.Location = New System.Drawing.Point(12, 30)
		Me._imgCapo_0.Name = "_imgCapo_0"
		Me._imgCapo_0.Size = New System.Drawing.Size(25, 25)
		Me._imgCapo_0.TabIndex = 68
		Me._imgCapo_0.TabStop = False
		Me._imgCapo_0.Visible = False
		'
		'_imgCapo_1
		'
		Me._imgCapo_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgCapo_1.Location = New System.Drawing.Point(12, 68)
		Me._imgCapo_1.Name = "_imgCapo_1"
		Me._imgCapo_1.Size = New System.Drawing.Size(25, 25)
		Me._imgCapo_1.TabIndex = 69
		Me._imgCapo_1.TabStop = False
		Me._imgCapo_1.Visible = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.Color.Transparent
		Me.Frame7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Frame7.Controls.Add(Me._optVerso_0)
		Me.Frame7.Controls.Add(Me._optVerso_1)
		Me.Frame7.Controls.Add(Me.Label10)
		Me.Frame7.Controls.Add(Me.Image2)
		Me.Frame7.Controls.Add(Me.Image1)
		Me.Frame7.Controls.Add(Me._imgVerso_1)
		Me.Frame7.Controls.Add(Me._imgVerso_0)
		Me.Frame7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(295, 43)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(257, 103)
		Me.Frame7.TabIndex = 61
		'
		'_optVerso_0
		'
		Me._optVerso_0.BackColor = System.Drawing.SystemColors.Control
		Me._optVerso_0.Checked = True
		Me._optVerso_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optVerso_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optVerso_0.Location = New System.Drawing.Point(46, 28)
		Me._optVerso_0.Name = "_optVerso_0"
		Me._optVerso_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optVerso_0.Size = New System.Drawing.Size(173, 27)
		Me._optVerso_0.TabIndex = 19
		Me._optVerso_0.TabStop = True
		Me._optVerso_0.Text = "Orizzontale"
		Me._optVerso_0.UseVisualStyleBackColor = False
		'
		'_optVerso_1
		'
		Me._optVerso_1.BackColor = System.Drawing.SystemColors.Control
		Me._optVerso_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optVerso_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optVerso_1.Location = New System.Drawing.Point(46, 66)
		Me._optVerso_1.Name = "_optVerso_1"
		Me._optVerso_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optVerso_1.Size = New System.Drawing.Size(173, 27)
		Me._optVerso_1.TabIndex = 20
		Me._optVerso_1.TabStop = True
		Me._optVerso_1.Text = "Verticale"
		Me._optVerso_1.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(0, 0)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(257, 23)
		Me.Label10.TabIndex = 64
		Me.Label10.Text = "Verso di numerazione:"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(222, 66)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(32, 32)
		Me.Image2.TabIndex = 65
		Me.Image2.TabStop = False
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(222, 28)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(32, 32)
		Me.Image1.TabIndex = 66
		Me.Image1.TabStop = False
		'
		'_imgVerso_1
		'
		Me._imgVerso_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgVerso_1.Location = New System.Drawing.Point(12, 68)
		Me._imgVerso_1.Name = "_imgVerso_1"
		Me._imgVerso_1.Size = New System.Drawing.Size(25, 25)
		Me._imgVerso_1.TabIndex = 67
		Me._imgVerso_1.TabStop = False
		Me._imgVerso_1.Visible = False
		'
		'_imgVerso_0
		'
		Me._imgVerso_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgVerso_0.Location = New System.Drawing.Point(12, 30)
		Me._imgVerso_0.Name = "_imgVerso_0"
		Me._imgVerso_0.Size = New System.Drawing.Size(25, 25)
		Me._imgVerso_0.TabIndex = 68
		Me._imgVerso_0.TabStop = False
		Me._imgVerso_0.Visible = False
		'
		'cmdSceltaAnnulla
		'
		Me.cmdSceltaAnnulla.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSceltaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSceltaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSceltaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSceltaAnnulla.Image = CType(resources.GetObject("cmdSceltaAnnulla.Image"), System.Drawing.Image)
		Me.cmdSceltaAnnulla.Location = New System.Drawing.Point(142, 212)
		Me.cmdSceltaAnnulla.Name = "cmdSceltaAnnulla"
		Me.cmdSceltaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSceltaAnnulla.Size = New System.Drawing.Size(124, 47)
		Me.cmdSceltaAnnulla.TabIndex = 24
		Me.cmdSceltaAnnulla.Text = "Annulla"
		Me.cmdSceltaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdSceltaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.cmdSceltaAnnulla.UseVisualStyleBackColor = True
		'
		'cmdSceltaConferma
		'
		Me.cmdSceltaConferma.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSceltaConferma.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSceltaConferma.Enabled = False
		Me.cmdSceltaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSceltaConferma.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSceltaConferma.Image = CType(resources.GetObject("cmdSceltaConferma.Image"), System.Drawing.Image)
		Me.cmdSceltaConferma.Location = New System.Drawing.Point(18, 212)
		Me.cmdSceltaConferma.Name = "cmdSceltaConferma"
		Me.cmdSceltaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSceltaConferma.Size = New System.Drawing.Size(125, 47)
		Me.cmdSceltaConferma.TabIndex = 23
		Me.cmdSceltaConferma.Text = "Conferma"
		Me.cmdSceltaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdSceltaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.cmdSceltaConferma.UseVisualStyleBackColor = True
		'
		'_fraNum_1
		'
		Me._fraNum_1.BackColor = System.Drawing.SystemColors.Window
		Me._fraNum_1.Controls.Add(Me._optNum_0)
		Me._fraNum_1.Controls.Add(Me.txtPref)
		Me._fraNum_1.Controls.Add(Me.txtNumDa)
		Me._fraNum_1.Controls.Add(Me.txtSuff)
		Me._fraNum_1.Controls.Add(Me._optNum_1)
		Me._fraNum_1.Controls.Add(Me.chkSpazio)
		Me._fraNum_1.Controls.Add(Me.imgSpazio)
		Me._fraNum_1.Controls.Add(Me._imgNum_1)
		Me._fraNum_1.Controls.Add(Me._imgNum_0)
		Me._fraNum_1.Controls.Add(Me.Label5)
		Me._fraNum_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._fraNum_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._fraNum_1.Location = New System.Drawing.Point(6, 38)
		Me._fraNum_1.Name = "_fraNum_1"
		Me._fraNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraNum_1.Size = New System.Drawing.Size(271, 173)
		Me._fraNum_1.TabIndex = 49
		Me._fraNum_1.Visible = False
		'
		'_optNum_0
		'
		Me._optNum_0.BackColor = System.Drawing.SystemColors.Control
		Me._optNum_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNum_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNum_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNum_0.Location = New System.Drawing.Point(48, 51)
		Me._optNum_0.Name = "_optNum_0"
		Me._optNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNum_0.Size = New System.Drawing.Size(132, 33)
		Me._optNum_0.TabIndex = 14
		Me._optNum_0.Text = "Aggiungi prefisso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(es. A per A1)"
		Me._optNum_0.UseVisualStyleBackColor = False
		'
		'txtPref
		'
		Me.txtPref.AcceptsReturn = True
		Me.txtPref.BackColor = System.Drawing.SystemColors.Window
		Me.txtPref.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPref.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPref.Location = New System.Drawing.Point(186, 55)
		Me.txtPref.MaxLength = 0
		Me.txtPref.Name = "txtPref"
		Me.txtPref.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPref.Size = New System.Drawing.Size(74, 21)
		Me.txtPref.TabIndex = 15
		Me.txtPref.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtNumDa
		'
		Me.txtNumDa.AcceptsReturn = True
		Me.txtNumDa.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumDa.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumDa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumDa.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumDa.Location = New System.Drawing.Point(186, 16)
		Me.txtNumDa.MaxLength = 0
		Me.txtNumDa.Name = "txtNumDa"
		Me.txtNumDa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumDa.Size = New System.Drawing.Size(74, 26)
		Me.txtNumDa.TabIndex = 52
		Me.txtNumDa.Text = "0"
		Me.txtNumDa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtSuff
		'
		Me.txtSuff.AcceptsReturn = True
		Me.txtSuff.BackColor = System.Drawing.SystemColors.Window
		Me.txtSuff.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSuff.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSuff.Location = New System.Drawing.Point(186, 94)
		Me.txtSuff.MaxLength = 0
		Me.txtSuff.Name = "txtSuff"
		Me.txtSuff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSuff.Size = New System.Drawing.Size(74, 21)
		Me.txtSuff.TabIndex = 17
		Me.txtSuff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_optNum_1
		'
		Me._optNum_1.BackColor = System.Drawing.SystemColors.Control
		Me._optNum_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNum_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNum_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNum_1.Location = New System.Drawing.Point(48, 90)
		Me._optNum_1.Name = "_optNum_1"
		Me._optNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNum_1.Size = New System.Drawing.Size(132, 33)
		Me._optNum_1.TabIndex = 16
		Me._optNum_1.Text = "Aggiungi suffisso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(es. A per 1A)"
		Me._optNum_1.UseVisualStyleBackColor = False
		'
		'chkSpazio
		'
		Me.chkSpazio.BackColor = System.Drawing.SystemColors.Control
		Me.chkSpazio.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSpazio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSpazio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSpazio.Location = New System.Drawing.Point(48, 129)
		Me.chkSpazio.Name = "chkSpazio"
		Me.chkSpazio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSpazio.Size = New System.Drawing.Size(212, 34)
		Me.chkSpazio.TabIndex = 18
		Me.chkSpazio.Text = "Aggiungi uno spazio tra prefisso/suffisso e numero"
		Me.chkSpazio.UseVisualStyleBackColor = False
		'
		'imgSpazio
		'
		Me.imgSpazio.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSpazio.Location = New System.Drawing.Point(17, 135)
		Me.imgSpazio.Name = "imgSpazio"
		Me.imgSpazio.Size = New System.Drawing.Size(25, 25)
		Me.imgSpazio.TabIndex = 70
		Me.imgSpazio.TabStop = False
		Me.imgSpazio.Visible = False
		'
		'_imgNum_1
		'
		Me._imgNum_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgNum_1.Location = New System.Drawing.Point(17, 94)
		Me._imgNum_1.Name = "_imgNum_1"
		Me._imgNum_1.Size = New System.Drawing.Size(25, 25)
		Me._imgNum_1.TabIndex = 71
		Me._imgNum_1.TabStop = False
		Me._imgNum_1.Visible = False
		'
		'_imgNum_0
		'
		Me._imgNum_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgNum_0.Location = New System.Drawing.Point(17, 53)
		Me._imgNum_0.Name = "_imgNum_0"
		Me._imgNum_0.Size = New System.Drawing.Size(25, 25)
		Me._imgNum_0.TabIndex = 72
		Me._imgNum_0.TabStop = False
		Me._imgNum_0.Visible = False
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(18, 22)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(154, 15)
		Me.Label5.TabIndex = 51
		Me.Label5.Text = "Inizia numerazione da:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_fraNum_0
		'
		Me._fraNum_0.BackColor = System.Drawing.SystemColors.Window
		Me._fraNum_0.Controls.Add(Me.txtNumero)
		Me._fraNum_0.Controls.Add(Me.Label1)
		Me._fraNum_0.Controls.Add(Me.Label2)
		Me._fraNum_0.Controls.Add(Me.lblNumero)
		Me._fraNum_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._fraNum_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._fraNum_0.Location = New System.Drawing.Point(6, 38)
		Me._fraNum_0.Name = "_fraNum_0"
		Me._fraNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraNum_0.Size = New System.Drawing.Size(271, 173)
		Me._fraNum_0.TabIndex = 44
		Me._fraNum_0.Visible = False
		'
		'txtNumero
		'
		Me.txtNumero.AcceptsReturn = True
		Me.txtNumero.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumero.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumero.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumero.Location = New System.Drawing.Point(136, 70)
		Me.txtNumero.MaxLength = 0
		Me.txtNumero.Name = "txtNumero"
		Me.txtNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumero.Size = New System.Drawing.Size(124, 26)
		Me.txtNumero.TabIndex = 45
		Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(8, 31)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(114, 15)
		Me.Label1.TabIndex = 48
		Me.Label1.Text = "Numero articolo:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(18, 76)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(104, 15)
		Me.Label2.TabIndex = 47
		Me.Label2.Text = "Sostituisci con:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblNumero
		'
		Me.lblNumero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(168, Byte), Integer))
		Me.lblNumero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblNumero.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNumero.ForeColor = System.Drawing.Color.Black
		Me.lblNumero.Location = New System.Drawing.Point(136, 27)
		Me.lblNumero.Name = "lblNumero"
		Me.lblNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNumero.Size = New System.Drawing.Size(124, 23)
		Me.lblNumero.TabIndex = 46
		Me.lblNumero.Text = "0"
		Me.lblNumero.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.White
		Me.Frame1.Controls.Add(Me._tit_4)
		Me.Frame1.Controls.Add(Me.msSettori)
		Me.Frame1.Controls.Add(Me.msArticoli)
		Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame1.Location = New System.Drawing.Point(12, 196)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(279, 235)
		Me.Frame1.TabIndex = 33
		'
		'_tit_4
		'
		Me._tit_4.AutoSize = True
		Me._tit_4.BackColor = System.Drawing.Color.Transparent
		Me._tit_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._tit_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._tit_4.Location = New System.Drawing.Point(49, 0)
		Me._tit_4.Name = "_tit_4"
		Me._tit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._tit_4.Size = New System.Drawing.Size(196, 15)
		Me._tit_4.TabIndex = 34
		Me._tit_4.Text = "Seleziona oggetti per mappa:"
		Me._tit_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'msSettori
		'
		Me.msSettori.AllowUserToAddRows = False
		Me.msSettori.AllowUserToDeleteRows = False
		Me.msSettori.AllowUserToOrderColumns = True
		Me.msSettori.AllowUserToResizeColumns = False
		Me.msSettori.AllowUserToResizeRows = False
		Me.msSettori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.msSettori.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
		Me.msSettori.BackgroundColor = System.Drawing.Color.White
		Me.msSettori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.msSettori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
		Me.msSettori.Location = New System.Drawing.Point(3, 21)
		Me.msSettori.Name = "msSettori"
		Me.msSettori.ReadOnly = True
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.msSettori.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.msSettori.RowHeadersVisible = False
		Me.msSettori.Size = New System.Drawing.Size(273, 208)
		Me.msSettori.TabIndex = 29
		Me.msSettori.Visible = False
		'
		'DataGridViewTextBoxColumn1
		'
		Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.ReadOnly = True
		'
		'msArticoli
		'
		Me.msArticoli.AllowUserToAddRows = False
		Me.msArticoli.AllowUserToDeleteRows = False
		Me.msArticoli.AllowUserToOrderColumns = True
		Me.msArticoli.AllowUserToResizeColumns = False
		Me.msArticoli.AllowUserToResizeRows = False
		Me.msArticoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.msArticoli.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
		Me.msArticoli.BackgroundColor = System.Drawing.Color.White
		Me.msArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.msArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
		Me.msArticoli.Location = New System.Drawing.Point(3, 21)
		Me.msArticoli.Name = "msArticoli"
		Me.msArticoli.ReadOnly = True
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.msArticoli.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
		Me.msArticoli.RowHeadersVisible = False
		Me.msArticoli.Size = New System.Drawing.Size(273, 208)
		Me.msArticoli.TabIndex = 36
		Me.msArticoli.Visible = False
		'
		'DataGridViewTextBoxColumn2
		'
		Me.DataGridViewTextBoxColumn2.HeaderText = "Column1"
		Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
		Me.DataGridViewTextBoxColumn2.ReadOnly = True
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
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Text1)
		Me.Frame3.Controls.Add(Me.Text2)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(299, 80)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(37, 25)
		Me.Frame3.TabIndex = 5
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Aiuti"
		Me.Frame3.Visible = False
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(34, 56)
		Me.Text1.MaxLength = 0
		Me.Text1.Multiline = True
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(545, 66)
		Me.Text1.TabIndex = 6
		Me.Text1.Text = "costante" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Il grafico viene aggiornato in modo da mantenere una numerazione" & _
    " orizzontale e costante degli accessori" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(34, 128)
		Me.Text2.MaxLength = 0
		Me.Text2.Multiline = True
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(439, 79)
		Me.Text2.TabIndex = 7
		Me.Text2.Text = "progressiva" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Il grafico viene aggiornato in modo da mantenere una numerazione" & _
    " progressiva degli accessori, partendo dal numero dell'ultimo accessorio inserito" & _
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'Toolbar1
		'
		Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.Toolbar1.ImageList = Me.imgTool
		Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6})
		Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(992, 54)
		Me.Toolbar1.TabIndex = 25
		'
		'_Toolbar1_Button1
		'
		Me._Toolbar1_Button1.ImageIndex = 2
		Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
		Me._Toolbar1_Button1.Size = New System.Drawing.Size(95, 51)
		Me._Toolbar1_Button1.Tag = "salva"
		Me._Toolbar1_Button1.Text = "Salva modifiche"
		Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_Toolbar1_Button2
		'
		Me._Toolbar1_Button2.ImageIndex = 6
		Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
		Me._Toolbar1_Button2.Size = New System.Drawing.Size(100, 51)
		Me._Toolbar1_Button2.Tag = "aggiorna"
		Me._Toolbar1_Button2.Text = "Aggiorna mappa"
		Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._Toolbar1_Button2.Visible = False
		'
		'_Toolbar1_Button3
		'
		Me._Toolbar1_Button3.ImageIndex = 3
		Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
		Me._Toolbar1_Button3.Size = New System.Drawing.Size(104, 51)
		Me._Toolbar1_Button3.Tag = "annulla"
		Me._Toolbar1_Button3.Text = "Ricarica / Annulla"
		Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_Toolbar1_Button4
		'
		Me._Toolbar1_Button4.ImageIndex = 4
		Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
		Me._Toolbar1_Button4.Size = New System.Drawing.Size(96, 51)
		Me._Toolbar1_Button4.Tag = "cancella"
		Me._Toolbar1_Button4.Text = "Cancella mappa"
		Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_Toolbar1_Button5
		'
		Me._Toolbar1_Button5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button5_ButtonMenu1, Me._Toolbar1_Button5_ButtonMenu2})
		Me._Toolbar1_Button5.ImageIndex = 7
		Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
		Me._Toolbar1_Button5.Size = New System.Drawing.Size(130, 51)
		Me._Toolbar1_Button5.Tag = "cambia"
		Me._Toolbar1_Button5.Text = "Cambia tipo disegno"
		Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_Toolbar1_Button5_ButtonMenu1
		'
		Me._Toolbar1_Button5_ButtonMenu1.Name = "_Toolbar1_Button5_ButtonMenu1"
		Me._Toolbar1_Button5_ButtonMenu1.Size = New System.Drawing.Size(195, 22)
		Me._Toolbar1_Button5_ButtonMenu1.Tag = "articoli"
		Me._Toolbar1_Button5_ButtonMenu1.Text = "Disegna mappa articoli"
		'
		'_Toolbar1_Button5_ButtonMenu2
		'
		Me._Toolbar1_Button5_ButtonMenu2.Name = "_Toolbar1_Button5_ButtonMenu2"
		Me._Toolbar1_Button5_ButtonMenu2.Size = New System.Drawing.Size(195, 22)
		Me._Toolbar1_Button5_ButtonMenu2.Tag = "settori"
		Me._Toolbar1_Button5_ButtonMenu2.Text = "Disegna mappa settori"
		'
		'_Toolbar1_Button6
		'
		Me._Toolbar1_Button6.ImageIndex = 5
		Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
		Me._Toolbar1_Button6.Size = New System.Drawing.Size(88, 51)
		Me._Toolbar1_Button6.Tag = "chiudi"
		Me._Toolbar1_Button6.Text = "Chiudi finestra"
		Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.White
		Me.Frame2.Controls.Add(Me.btnAdattaMappa)
		Me.Frame2.Controls.Add(Me._cmdSceltaZoom_0)
		Me.Frame2.Controls.Add(Me._cmdSceltaZoom_1)
		Me.Frame2.Controls.Add(Me.txtNSpaziOrizzontali)
		Me.Frame2.Controls.Add(Me.txtNfile)
		Me.Frame2.Controls.Add(Me.cmdSceltaRidimensionaPicture)
		Me.Frame2.Controls.Add(Me._tit_2)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame2.Location = New System.Drawing.Point(12, 71)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(279, 119)
		Me.Frame2.TabIndex = 1
		'
		'btnAdattaMappa
		'
		Me.btnAdattaMappa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAdattaMappa.BackColor = System.Drawing.Color.White
		Me.btnAdattaMappa.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnAdattaMappa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnAdattaMappa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnAdattaMappa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnAdattaMappa.Image = CType(resources.GetObject("btnAdattaMappa.Image"), System.Drawing.Image)
		Me.btnAdattaMappa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnAdattaMappa.Location = New System.Drawing.Point(195, 64)
		Me.btnAdattaMappa.Name = "btnAdattaMappa"
		Me.btnAdattaMappa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnAdattaMappa.Size = New System.Drawing.Size(79, 40)
		Me.btnAdattaMappa.TabIndex = 197
		Me.btnAdattaMappa.Text = "100%"
		Me.btnAdattaMappa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnAdattaMappa.UseVisualStyleBackColor = False
		'
		'_cmdSceltaZoom_0
		'
		Me._cmdSceltaZoom_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._cmdSceltaZoom_0.BackColor = System.Drawing.Color.White
		Me._cmdSceltaZoom_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdSceltaZoom_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdSceltaZoom_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdSceltaZoom_0.Image = CType(resources.GetObject("_cmdSceltaZoom_0.Image"), System.Drawing.Image)
		Me._cmdSceltaZoom_0.Location = New System.Drawing.Point(89, 64)
		Me._cmdSceltaZoom_0.Name = "_cmdSceltaZoom_0"
		Me._cmdSceltaZoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdSceltaZoom_0.Size = New System.Drawing.Size(54, 40)
		Me._cmdSceltaZoom_0.TabIndex = 195
		Me._cmdSceltaZoom_0.UseVisualStyleBackColor = False
		'
		'_cmdSceltaZoom_1
		'
		Me._cmdSceltaZoom_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._cmdSceltaZoom_1.BackColor = System.Drawing.Color.White
		Me._cmdSceltaZoom_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdSceltaZoom_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdSceltaZoom_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdSceltaZoom_1.Image = CType(resources.GetObject("_cmdSceltaZoom_1.Image"), System.Drawing.Image)
		Me._cmdSceltaZoom_1.Location = New System.Drawing.Point(142, 64)
		Me._cmdSceltaZoom_1.Name = "_cmdSceltaZoom_1"
		Me._cmdSceltaZoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdSceltaZoom_1.Size = New System.Drawing.Size(54, 40)
		Me._cmdSceltaZoom_1.TabIndex = 196
		Me._cmdSceltaZoom_1.UseVisualStyleBackColor = False
		'
		'txtNSpaziOrizzontali
		'
		Me.txtNSpaziOrizzontali.AcceptsReturn = True
		Me.txtNSpaziOrizzontali.BackColor = System.Drawing.SystemColors.Window
		Me.txtNSpaziOrizzontali.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNSpaziOrizzontali.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNSpaziOrizzontali.ForeColor = System.Drawing.Color.Red
		Me.txtNSpaziOrizzontali.Location = New System.Drawing.Point(194, 21)
		Me.txtNSpaziOrizzontali.MaxLength = 0
		Me.txtNSpaziOrizzontali.Name = "txtNSpaziOrizzontali"
		Me.txtNSpaziOrizzontali.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNSpaziOrizzontali.Size = New System.Drawing.Size(39, 29)
		Me.txtNSpaziOrizzontali.TabIndex = 8
		Me.txtNSpaziOrizzontali.Text = "25"
		Me.txtNSpaziOrizzontali.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtNfile
		'
		Me.txtNfile.AcceptsReturn = True
		Me.txtNfile.BackColor = System.Drawing.SystemColors.Window
		Me.txtNfile.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNfile.ForeColor = System.Drawing.Color.Red
		Me.txtNfile.Location = New System.Drawing.Point(68, 21)
		Me.txtNfile.MaxLength = 0
		Me.txtNfile.Name = "txtNfile"
		Me.txtNfile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNfile.Size = New System.Drawing.Size(39, 29)
		Me.txtNfile.TabIndex = 9
		Me.txtNfile.Text = "5"
		Me.txtNfile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdSceltaRidimensionaPicture
		'
		Me.cmdSceltaRidimensionaPicture.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSceltaRidimensionaPicture.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSceltaRidimensionaPicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSceltaRidimensionaPicture.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSceltaRidimensionaPicture.Location = New System.Drawing.Point(5, 64)
		Me.cmdSceltaRidimensionaPicture.Name = "cmdSceltaRidimensionaPicture"
		Me.cmdSceltaRidimensionaPicture.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSceltaRidimensionaPicture.Size = New System.Drawing.Size(85, 40)
		Me.cmdSceltaRidimensionaPicture.TabIndex = 10
		Me.cmdSceltaRidimensionaPicture.Text = "Aggiorna"
		Me.cmdSceltaRidimensionaPicture.UseVisualStyleBackColor = True
		'
		'_tit_2
		'
		Me._tit_2.AutoSize = True
		Me._tit_2.BackColor = System.Drawing.Color.Transparent
		Me._tit_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._tit_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._tit_2.Location = New System.Drawing.Point(69, 0)
		Me._tit_2.Name = "_tit_2"
		Me._tit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._tit_2.Size = New System.Drawing.Size(142, 15)
		Me._tit_2.TabIndex = 16
		Me._tit_2.Text = "Dimensioni riquadro:"
		Me._tit_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(9, 30)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(49, 15)
		Me.Label9.TabIndex = 3
		Me.Label9.Text = "Righe:"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(119, 30)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(64, 15)
		Me.Label8.TabIndex = 2
		Me.Label8.Text = "Colonne:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.Color.White
		Me.Frame4.Controls.Add(Me._tit_1)
		Me.Frame4.Controls.Add(Me._cmdOggetto_2)
		Me.Frame4.Controls.Add(Me._cmdOggetto_0)
		Me.Frame4.Controls.Add(Me._cmdOggetto_4)
		Me.Frame4.Controls.Add(Me._cmdOggetto_1)
		Me.Frame4.Controls.Add(Me._cmdOggetto_3)
		Me.Frame4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame4.Location = New System.Drawing.Point(12, 437)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(279, 247)
		Me.Frame4.TabIndex = 8
		'
		'_tit_1
		'
		Me._tit_1.AutoSize = True
		Me._tit_1.BackColor = System.Drawing.Color.Transparent
		Me._tit_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._tit_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._tit_1.Location = New System.Drawing.Point(94, 0)
		Me._tit_1.Name = "_tit_1"
		Me._tit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._tit_1.Size = New System.Drawing.Size(84, 15)
		Me._tit_1.TabIndex = 15
		Me._tit_1.Text = "Altri oggetti:"
		Me._tit_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_cmdOggetto_2
		'
		Me._cmdOggetto_2.BackColor = System.Drawing.Color.DarkOrange
		Me._cmdOggetto_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOggetto_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdOggetto_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOggetto_2.Location = New System.Drawing.Point(7, 107)
		Me._cmdOggetto_2.Name = "_cmdOggetto_2"
		Me._cmdOggetto_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOggetto_2.Size = New System.Drawing.Size(265, 42)
		Me._cmdOggetto_2.TabIndex = 4
		Me._cmdOggetto_2.Tag = "2"
		Me._cmdOggetto_2.Text = "Bar / Cassa"
		Me._cmdOggetto_2.UseVisualStyleBackColor = False
		'
		'_cmdOggetto_0
		'
		Me._cmdOggetto_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdOggetto_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOggetto_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdOggetto_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOggetto_0.Location = New System.Drawing.Point(7, 23)
		Me._cmdOggetto_0.Name = "_cmdOggetto_0"
		Me._cmdOggetto_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOggetto_0.Size = New System.Drawing.Size(265, 42)
		Me._cmdOggetto_0.TabIndex = 7
		Me._cmdOggetto_0.Tag = "0"
		Me._cmdOggetto_0.Text = "Nessuno"
		Me._cmdOggetto_0.UseVisualStyleBackColor = True
		'
		'_cmdOggetto_4
		'
		Me._cmdOggetto_4.BackColor = System.Drawing.SystemColors.Control
		Me._cmdOggetto_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOggetto_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdOggetto_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOggetto_4.Location = New System.Drawing.Point(7, 191)
		Me._cmdOggetto_4.Name = "_cmdOggetto_4"
		Me._cmdOggetto_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOggetto_4.Size = New System.Drawing.Size(265, 42)
		Me._cmdOggetto_4.TabIndex = 6
		Me._cmdOggetto_4.Tag = "4"
		Me._cmdOggetto_4.Text = "Numerazione"
		Me._cmdOggetto_4.UseVisualStyleBackColor = True
		'
		'_cmdOggetto_1
		'
		Me._cmdOggetto_1.BackColor = System.Drawing.Color.Gainsboro
		Me._cmdOggetto_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOggetto_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdOggetto_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOggetto_1.Location = New System.Drawing.Point(7, 149)
		Me._cmdOggetto_1.Name = "_cmdOggetto_1"
		Me._cmdOggetto_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOggetto_1.Size = New System.Drawing.Size(265, 42)
		Me._cmdOggetto_1.TabIndex = 3
		Me._cmdOggetto_1.Tag = "1"
		Me._cmdOggetto_1.Text = "Passaggio"
		Me._cmdOggetto_1.UseVisualStyleBackColor = False
		'
		'_cmdOggetto_3
		'
		Me._cmdOggetto_3.BackColor = System.Drawing.Color.Khaki
		Me._cmdOggetto_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOggetto_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._cmdOggetto_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOggetto_3.Location = New System.Drawing.Point(7, 65)
		Me._cmdOggetto_3.Name = "_cmdOggetto_3"
		Me._cmdOggetto_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOggetto_3.Size = New System.Drawing.Size(265, 42)
		Me._cmdOggetto_3.TabIndex = 5
		Me._cmdOggetto_3.Tag = "3"
		Me._cmdOggetto_3.Text = "Spazio vuoto"
		Me._cmdOggetto_3.UseVisualStyleBackColor = False
		'
		'msMappaArticoli
		'
		Me.msMappaArticoli.AllowUserToAddRows = False
		Me.msMappaArticoli.AllowUserToDeleteRows = False
		Me.msMappaArticoli.AllowUserToOrderColumns = True
		Me.msMappaArticoli.AllowUserToResizeColumns = False
		Me.msMappaArticoli.AllowUserToResizeRows = False
		Me.msMappaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.msMappaArticoli.BackgroundColor = System.Drawing.Color.White
		Me.msMappaArticoli.ColumnHeadersVisible = False
		Me.msMappaArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
		Me.msMappaArticoli.Location = New System.Drawing.Point(297, 71)
		Me.msMappaArticoli.Name = "msMappaArticoli"
		Me.msMappaArticoli.ReadOnly = True
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.msMappaArticoli.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
		Me.msMappaArticoli.RowHeadersVisible = False
		Me.msMappaArticoli.Size = New System.Drawing.Size(683, 613)
		Me.msMappaArticoli.TabIndex = 40
		'
		'DataGridViewTextBoxColumn3
		'
		Me.DataGridViewTextBoxColumn3.HeaderText = "Column1"
		Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
		Me.DataGridViewTextBoxColumn3.ReadOnly = True
		Me.DataGridViewTextBoxColumn3.Width = 692
		'
		'fraCambiaNumerazione
		'
		Me.fraCambiaNumerazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fraCambiaNumerazione.Controls.Add(Me.cmdChiudiModifica)
		Me.fraCambiaNumerazione.Controls.Add(Me.lblTextNumerazione)
		Me.fraCambiaNumerazione.Controls.Add(Me.Frame8)
		Me.fraCambiaNumerazione.Controls.Add(Me.Frame7)
		Me.fraCambiaNumerazione.Controls.Add(Me.cmdSceltaAnnulla)
		Me.fraCambiaNumerazione.Controls.Add(Me.cmdSceltaConferma)
		Me.fraCambiaNumerazione.Controls.Add(Me._fraNum_1)
		Me.fraCambiaNumerazione.Controls.Add(Me._fraNum_0)
		Me.fraCambiaNumerazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraCambiaNumerazione.Location = New System.Drawing.Point(350, 376)
		Me.fraCambiaNumerazione.Name = "fraCambiaNumerazione"
		Me.fraCambiaNumerazione.Size = New System.Drawing.Size(559, 281)
		Me.fraCambiaNumerazione.TabIndex = 41
		Me.fraCambiaNumerazione.Visible = False
		'
		'cmdChiudiModifica
		'
		Me.cmdChiudiModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdChiudiModifica.BackColor = System.Drawing.Color.White
		Me.cmdChiudiModifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.cmdChiudiModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdChiudiModifica.Location = New System.Drawing.Point(490, -1)
		Me.cmdChiudiModifica.Name = "cmdChiudiModifica"
		Me.cmdChiudiModifica.Size = New System.Drawing.Size(68, 28)
		Me.cmdChiudiModifica.TabIndex = 67
		Me.cmdChiudiModifica.Text = "X"
		Me.cmdChiudiModifica.UseVisualStyleBackColor = False
		'
		'lblTextNumerazione
		'
		Me.lblTextNumerazione.AutoSize = True
		Me.lblTextNumerazione.Location = New System.Drawing.Point(3, 6)
		Me.lblTextNumerazione.Name = "lblTextNumerazione"
		Me.lblTextNumerazione.Size = New System.Drawing.Size(97, 15)
		Me.lblTextNumerazione.TabIndex = 66
		Me.lblTextNumerazione.Text = "Numerazione:"
		'
		'frmDisegnaArticoli
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(992, 692)
		Me.Controls.Add(Me.fraCambiaNumerazione)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Toolbar1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.msMappaArticoli)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmDisegnaArticoli"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "DISEGNA MAPPA ARTICOLI DA PRENOTARE"
		Me.Frame8.ResumeLayout(False)
		CType(Me._imgCapo_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgCapo_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame7.ResumeLayout(False)
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgVerso_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgVerso_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me._fraNum_1.ResumeLayout(False)
		Me._fraNum_1.PerformLayout()
		CType(Me.imgSpazio, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgNum_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgNum_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me._fraNum_0.ResumeLayout(False)
		Me._fraNum_0.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.msSettori, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.msArticoli, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Toolbar1.ResumeLayout(False)
		Me.Toolbar1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		CType(Me.msMappaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraCambiaNumerazione.ResumeLayout(False)
		Me.fraCambiaNumerazione.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents msSettori As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents msArticoli As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
	Public WithEvents btnAdattaMappa As System.Windows.Forms.Button
	Public WithEvents _cmdSceltaZoom_0 As System.Windows.Forms.Button
	Public WithEvents _cmdSceltaZoom_1 As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents msMappaArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fraCambiaNumerazione As System.Windows.Forms.Panel
    Friend WithEvents lblTextNumerazione As System.Windows.Forms.Label
    Friend WithEvents cmdChiudiModifica As System.Windows.Forms.Button
#End Region
End Class
