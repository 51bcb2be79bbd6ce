<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDettagliAcconti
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
	Public WithEvents cmdSceltaAnnulla As System.Windows.Forms.Button
	Public WithEvents cmdSceltaConferma As System.Windows.Forms.Button
    Public WithEvents txtAccontoMod As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents _lstApplicazioni_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _lstApplicazioni_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents lstApplicazioni As System.Windows.Forms.ListView
	Public WithEvents chkSelTutto As System.Windows.Forms.CheckBox
	Public WithEvents imgSelTutto As System.Windows.Forms.PictureBox
	Public WithEvents imgTool As System.Windows.Forms.ImageList
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDettagliAcconti))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblIDMovimento = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMov = New System.Windows.Forms.Label
        Me.cmdSceltaAnnulla = New System.Windows.Forms.Button
        Me.cmdSceltaConferma = New System.Windows.Forms.Button
        Me.txtAccontoMod = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstApplicazioni = New System.Windows.Forms.ListView
        Me._lstApplicazioni_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me._lstApplicazioni_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
        Me.chkSelTutto = New System.Windows.Forms.CheckBox
        Me.imgSelTutto = New System.Windows.Forms.PictureBox
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.msMovimenti = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.msRiepilogo = New System.Windows.Forms.DataGridView
        Me.fraAcconti = New System.Windows.Forms.GroupBox
        Me.msAcconti = New System.Windows.Forms.DataGridView
        Me.fraModificaAcconto = New System.Windows.Forms.GroupBox
        Me.lblAcconto = New System.Windows.Forms.Label
        Me.fraGestioni = New System.Windows.Forms.GroupBox
        Me.fraCliente = New System.Windows.Forms.GroupBox
        Me.cmbNome = New GEST_MOV.objCercaCliente
        Me.fraPeriodo = New System.Windows.Forms.GroupBox
        Me.dtPeriodo_1 = New System.Windows.Forms.Label
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button
        Me.dtPeriodo_0 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.imgSelTutto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAcconti.SuspendLayout()
        CType(Me.msAcconti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraModificaAcconto.SuspendLayout()
        Me.fraGestioni.SuspendLayout()
        Me.fraCliente.SuspendLayout()
        Me.fraPeriodo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIDMovimento
        '
        Me.lblIDMovimento.AutoSize = True
        Me.lblIDMovimento.BackColor = System.Drawing.Color.Transparent
        Me.lblIDMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDMovimento.ForeColor = System.Drawing.Color.Red
        Me.lblIDMovimento.Location = New System.Drawing.Point(133, 54)
        Me.lblIDMovimento.Name = "lblIDMovimento"
        Me.lblIDMovimento.Size = New System.Drawing.Size(19, 20)
        Me.lblIDMovimento.TabIndex = 38
        Me.lblIDMovimento.Text = "0"
        Me.lblIDMovimento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(68, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(59, 15)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "N. Pren:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMov
        '
        Me.lblMov.ForeColor = System.Drawing.Color.Red
        Me.lblMov.Location = New System.Drawing.Point(8, 26)
        Me.lblMov.Name = "lblMov"
        Me.lblMov.Size = New System.Drawing.Size(205, 22)
        Me.lblMov.TabIndex = 34
        Me.lblMov.Text = "-"
        Me.lblMov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSceltaAnnulla
        '
        Me.cmdSceltaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaAnnulla.Image = CType(resources.GetObject("cmdSceltaAnnulla.Image"), System.Drawing.Image)
        Me.cmdSceltaAnnulla.Location = New System.Drawing.Point(10, 181)
        Me.cmdSceltaAnnulla.Name = "cmdSceltaAnnulla"
        Me.cmdSceltaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaAnnulla.Size = New System.Drawing.Size(200, 47)
        Me.cmdSceltaAnnulla.TabIndex = 15
        Me.cmdSceltaAnnulla.Text = "Annulla"
        Me.cmdSceltaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaAnnulla.UseVisualStyleBackColor = True
        '
        'cmdSceltaConferma
        '
        Me.cmdSceltaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaConferma.Image = CType(resources.GetObject("cmdSceltaConferma.Image"), System.Drawing.Image)
        Me.cmdSceltaConferma.Location = New System.Drawing.Point(10, 135)
        Me.cmdSceltaConferma.Name = "cmdSceltaConferma"
        Me.cmdSceltaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaConferma.Size = New System.Drawing.Size(200, 47)
        Me.cmdSceltaConferma.TabIndex = 14
        Me.cmdSceltaConferma.Text = "Conferma"
        Me.cmdSceltaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaConferma.UseVisualStyleBackColor = True
        '
        'txtAccontoMod
        '
        Me.txtAccontoMod.AcceptsReturn = True
        Me.txtAccontoMod.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccontoMod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccontoMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccontoMod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccontoMod.Location = New System.Drawing.Point(133, 101)
        Me.txtAccontoMod.MaxLength = 0
        Me.txtAccontoMod.Name = "txtAccontoMod"
        Me.txtAccontoMod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccontoMod.Size = New System.Drawing.Size(76, 26)
        Me.txtAccontoMod.TabIndex = 12
        Me.txtAccontoMod.Text = "0,00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(54, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(73, 15)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Acconto €:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(11, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(116, 15)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Sostituisci con €:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstApplicazioni
        '
        Me.lstApplicazioni.BackColor = System.Drawing.Color.White
        Me.lstApplicazioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstApplicazioni.CheckBoxes = True
        Me.lstApplicazioni.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lstApplicazioni_ColumnHeader_1, Me._lstApplicazioni_ColumnHeader_2})
        Me.lstApplicazioni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstApplicazioni.FullRowSelect = True
        Me.lstApplicazioni.HideSelection = False
        Me.lstApplicazioni.LabelEdit = True
        Me.lstApplicazioni.Location = New System.Drawing.Point(9, 21)
        Me.lstApplicazioni.Name = "lstApplicazioni"
        Me.lstApplicazioni.Size = New System.Drawing.Size(343, 95)
        Me.lstApplicazioni.TabIndex = 8
        Me.lstApplicazioni.UseCompatibleStateImageBehavior = False
        Me.lstApplicazioni.View = System.Windows.Forms.View.Details
        '
        '_lstApplicazioni_ColumnHeader_1
        '
        Me._lstApplicazioni_ColumnHeader_1.Text = "Gestione"
        Me._lstApplicazioni_ColumnHeader_1.Width = 169
        '
        '_lstApplicazioni_ColumnHeader_2
        '
        Me._lstApplicazioni_ColumnHeader_2.Text = "Totale"
        Me._lstApplicazioni_ColumnHeader_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._lstApplicazioni_ColumnHeader_2.Width = 80
        '
        'chkSelTutto
        '
        Me.chkSelTutto.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelTutto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelTutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelTutto.Location = New System.Drawing.Point(40, 122)
        Me.chkSelTutto.Name = "chkSelTutto"
        Me.chkSelTutto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelTutto.Size = New System.Drawing.Size(149, 25)
        Me.chkSelTutto.TabIndex = 9
        Me.chkSelTutto.Text = "SELEZIONA TUTTO"
        Me.chkSelTutto.UseVisualStyleBackColor = False
        '
        'imgSelTutto
        '
        Me.imgSelTutto.BackColor = System.Drawing.Color.Transparent
        Me.imgSelTutto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgSelTutto.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSelTutto.Location = New System.Drawing.Point(9, 122)
        Me.imgSelTutto.Name = "imgSelTutto"
        Me.imgSelTutto.Size = New System.Drawing.Size(25, 25)
        Me.imgSelTutto.TabIndex = 23
        Me.imgSelTutto.TabStop = False
        Me.imgSelTutto.Visible = False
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
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(894, 56)
        Me.Toolbar1.TabIndex = 17
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 6
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna elenco"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageIndex = 8
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(51, 53)
        Me._Toolbar1_Button2.Tag = "ricerca"
        Me._Toolbar1_Button2.Text = "Ricerca cliente"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button2.Visible = False
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageIndex = 1
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(51, 53)
        Me._Toolbar1_Button3.Tag = "modifica"
        Me._Toolbar1_Button3.Text = "Modifica movimento"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button3.Visible = False
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.ImageIndex = 4
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(51, 53)
        Me._Toolbar1_Button4.Tag = "elimina"
        Me._Toolbar1_Button4.Text = "Elimina movimento"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button4.Visible = False
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.ImageIndex = 7
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(51, 53)
        Me._Toolbar1_Button5.Tag = "stamparicevuta"
        Me._Toolbar1_Button5.Text = "Stampa ricevuta"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button5.Visible = False
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.ImageIndex = 7
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button6.Tag = "stampavisualizzati"
        Me._Toolbar1_Button6.Text = "Stampa visualizzati"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.ImageIndex = 5
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button7.Tag = "chiudi"
        Me._Toolbar1_Button7.Text = "Chiudi finestra"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(160, 30)
        Me.TabControl1.Location = New System.Drawing.Point(4, 459)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(884, 154)
        Me.TabControl1.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.msMovimenti)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(876, 116)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Movimento selezionato"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'msMovimenti
        '
        Me.msMovimenti.AllowUserToAddRows = False
        Me.msMovimenti.AllowUserToDeleteRows = False
        Me.msMovimenti.AllowUserToOrderColumns = True
        Me.msMovimenti.AllowUserToResizeColumns = False
        Me.msMovimenti.AllowUserToResizeRows = False
        Me.msMovimenti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.msMovimenti.BackgroundColor = System.Drawing.Color.White
        Me.msMovimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msMovimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msMovimenti.Location = New System.Drawing.Point(3, 3)
        Me.msMovimenti.MultiSelect = False
        Me.msMovimenti.Name = "msMovimenti"
        Me.msMovimenti.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msMovimenti.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.msMovimenti.RowHeadersVisible = False
        Me.msMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msMovimenti.Size = New System.Drawing.Size(870, 110)
        Me.msMovimenti.TabIndex = 29
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.msRiepilogo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(876, 116)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dettagli movimento"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'msRiepilogo
        '
        Me.msRiepilogo.AllowUserToAddRows = False
        Me.msRiepilogo.AllowUserToDeleteRows = False
        Me.msRiepilogo.AllowUserToOrderColumns = True
        Me.msRiepilogo.AllowUserToResizeColumns = False
        Me.msRiepilogo.AllowUserToResizeRows = False
        Me.msRiepilogo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.msRiepilogo.BackgroundColor = System.Drawing.Color.White
        Me.msRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msRiepilogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msRiepilogo.Location = New System.Drawing.Point(3, 3)
        Me.msRiepilogo.MultiSelect = False
        Me.msRiepilogo.Name = "msRiepilogo"
        Me.msRiepilogo.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msRiepilogo.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.msRiepilogo.RowHeadersVisible = False
        Me.msRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msRiepilogo.Size = New System.Drawing.Size(870, 110)
        Me.msRiepilogo.TabIndex = 29
        '
        'fraAcconti
        '
        Me.fraAcconti.Controls.Add(Me.msAcconti)
        Me.fraAcconti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAcconti.Location = New System.Drawing.Point(4, 219)
        Me.fraAcconti.Name = "fraAcconti"
        Me.fraAcconti.Size = New System.Drawing.Size(658, 234)
        Me.fraAcconti.TabIndex = 91
        Me.fraAcconti.TabStop = False
        Me.fraAcconti.Text = "Archivio acconti:"
        '
        'msAcconti
        '
        Me.msAcconti.AllowUserToAddRows = False
        Me.msAcconti.AllowUserToDeleteRows = False
        Me.msAcconti.AllowUserToOrderColumns = True
        Me.msAcconti.AllowUserToResizeColumns = False
        Me.msAcconti.AllowUserToResizeRows = False
        Me.msAcconti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.msAcconti.BackgroundColor = System.Drawing.Color.White
        Me.msAcconti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msAcconti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msAcconti.Location = New System.Drawing.Point(3, 17)
        Me.msAcconti.MultiSelect = False
        Me.msAcconti.Name = "msAcconti"
        Me.msAcconti.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msAcconti.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.msAcconti.RowHeadersVisible = False
        Me.msAcconti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msAcconti.Size = New System.Drawing.Size(652, 214)
        Me.msAcconti.TabIndex = 30
        '
        'fraModificaAcconto
        '
        Me.fraModificaAcconto.Controls.Add(Me.lblAcconto)
        Me.fraModificaAcconto.Controls.Add(Me.lblIDMovimento)
        Me.fraModificaAcconto.Controls.Add(Me.lblMov)
        Me.fraModificaAcconto.Controls.Add(Me.Label5)
        Me.fraModificaAcconto.Controls.Add(Me.Label4)
        Me.fraModificaAcconto.Controls.Add(Me.Label6)
        Me.fraModificaAcconto.Controls.Add(Me.cmdSceltaAnnulla)
        Me.fraModificaAcconto.Controls.Add(Me.txtAccontoMod)
        Me.fraModificaAcconto.Controls.Add(Me.cmdSceltaConferma)
        Me.fraModificaAcconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraModificaAcconto.Location = New System.Drawing.Point(668, 219)
        Me.fraModificaAcconto.Name = "fraModificaAcconto"
        Me.fraModificaAcconto.Size = New System.Drawing.Size(220, 234)
        Me.fraModificaAcconto.TabIndex = 92
        Me.fraModificaAcconto.TabStop = False
        Me.fraModificaAcconto.Text = "Modifica acconto selezionato:"
        '
        'lblAcconto
        '
        Me.lblAcconto.AutoSize = True
        Me.lblAcconto.BackColor = System.Drawing.Color.Transparent
        Me.lblAcconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcconto.ForeColor = System.Drawing.Color.Red
        Me.lblAcconto.Location = New System.Drawing.Point(133, 78)
        Me.lblAcconto.Name = "lblAcconto"
        Me.lblAcconto.Size = New System.Drawing.Size(44, 20)
        Me.lblAcconto.TabIndex = 39
        Me.lblAcconto.Text = "0,00"
        Me.lblAcconto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraGestioni
        '
        Me.fraGestioni.Controls.Add(Me.lstApplicazioni)
        Me.fraGestioni.Controls.Add(Me.chkSelTutto)
        Me.fraGestioni.Controls.Add(Me.imgSelTutto)
        Me.fraGestioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraGestioni.Location = New System.Drawing.Point(302, 59)
        Me.fraGestioni.Name = "fraGestioni"
        Me.fraGestioni.Size = New System.Drawing.Size(360, 154)
        Me.fraGestioni.TabIndex = 93
        Me.fraGestioni.TabStop = False
        Me.fraGestioni.Text = "Elenco gestioni:"
        '
        'fraCliente
        '
        Me.fraCliente.Controls.Add(Me.cmbNome)
        Me.fraCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCliente.Location = New System.Drawing.Point(4, 59)
        Me.fraCliente.Name = "fraCliente"
        Me.fraCliente.Size = New System.Drawing.Size(292, 56)
        Me.fraCliente.TabIndex = 94
        Me.fraCliente.TabStop = False
        Me.fraCliente.Text = "Cliente:"
        '
        'cmbNome
        '
        Me.cmbNome.AutoSize = True
        Me.cmbNome.Location = New System.Drawing.Point(9, 18)
        Me.cmbNome.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(276, 37)
        Me.cmbNome.TabIndex = 97
        '
        'fraPeriodo
        '
        Me.fraPeriodo.BackColor = System.Drawing.Color.Transparent
        Me.fraPeriodo.Controls.Add(Me.dtPeriodo_1)
        Me.fraPeriodo.Controls.Add(Me.btnRicercaCambioPeriodo)
        Me.fraPeriodo.Controls.Add(Me.dtPeriodo_0)
        Me.fraPeriodo.Controls.Add(Me.Label12)
        Me.fraPeriodo.Controls.Add(Me.Label1)
        Me.fraPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPeriodo.Location = New System.Drawing.Point(4, 121)
        Me.fraPeriodo.Name = "fraPeriodo"
        Me.fraPeriodo.Size = New System.Drawing.Size(292, 92)
        Me.fraPeriodo.TabIndex = 96
        Me.fraPeriodo.TabStop = False
        Me.fraPeriodo.Text = "Periodo di riferimento:"
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.AutoSize = True
        Me.dtPeriodo_1.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_1.Location = New System.Drawing.Point(52, 54)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_1.TabIndex = 217
        Me.dtPeriodo_1.Text = "01/01/2000"
        Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(181, 30)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(104, 40)
        Me.btnRicercaCambioPeriodo.TabIndex = 215
        Me.btnRicercaCambioPeriodo.Text = "Cambia periodo"
        Me.btnRicercaCambioPeriodo.UseVisualStyleBackColor = True
        '
        'dtPeriodo_0
        '
        Me.dtPeriodo_0.AutoSize = True
        Me.dtPeriodo_0.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_0.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_0.Location = New System.Drawing.Point(52, 30)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_0.TabIndex = 216
        Me.dtPeriodo_0.Text = "01/01/2000"
        Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(24, 57)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 214
        Me.Label12.Text = "al:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 213
        Me.Label1.Text = "Dal:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDettagliAcconti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(894, 618)
        Me.Controls.Add(Me.fraPeriodo)
        Me.Controls.Add(Me.fraCliente)
        Me.Controls.Add(Me.fraGestioni)
        Me.Controls.Add(Me.fraModificaAcconto)
        Me.Controls.Add(Me.fraAcconti)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDettagliAcconti"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETTAGLI ACCONTI DEL CLIENTE:"
        CType(Me.imgSelTutto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAcconti.ResumeLayout(False)
        CType(Me.msAcconti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraModificaAcconto.ResumeLayout(False)
        Me.fraModificaAcconto.PerformLayout()
        Me.fraGestioni.ResumeLayout(False)
        Me.fraCliente.ResumeLayout(False)
        Me.fraCliente.PerformLayout()
        Me.fraPeriodo.ResumeLayout(False)
        Me.fraPeriodo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMov As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIDMovimento As System.Windows.Forms.Label
    Friend WithEvents fraAcconti As System.Windows.Forms.GroupBox
    Friend WithEvents fraModificaAcconto As System.Windows.Forms.GroupBox
    Friend WithEvents fraGestioni As System.Windows.Forms.GroupBox
    Friend WithEvents fraCliente As System.Windows.Forms.GroupBox
    Friend WithEvents fraPeriodo As System.Windows.Forms.GroupBox
    Friend WithEvents lblAcconto As System.Windows.Forms.Label
    Friend WithEvents msRiepilogo As System.Windows.Forms.DataGridView
    Friend WithEvents msMovimenti As System.Windows.Forms.DataGridView
    Friend WithEvents msAcconti As System.Windows.Forms.DataGridView
    Friend WithEvents cmbNome As GEST_MOV.objCercaCliente
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
    Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
