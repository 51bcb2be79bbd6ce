<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimenti
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is requiered by the Windows Form Designer.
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
    Public WithEvents chkSelTutto As System.Windows.Forms.CheckBox
    Public WithEvents _lstApplicazioni_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents lstApplicazioni As System.Windows.Forms.ListView
    Public WithEvents imgSelTutto As System.Windows.Forms.PictureBox
    Public WithEvents cmdRicercaSalda As System.Windows.Forms.Button
    Public WithEvents cmdRicercaDettagliAcconti As System.Windows.Forms.Button
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lblTotale As System.Windows.Forms.Label
    Public WithEvents lblSaldo As System.Windows.Forms.Label
    Public WithEvents lblAcconti As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7_ButtonMenu1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _Toolbar1_Button7_ButtonMenu2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblVistaContabile As System.Windows.Forms.Label
    Public WithEvents lblTotMovimenti As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSelTutto = New System.Windows.Forms.CheckBox
        Me.lstApplicazioni = New System.Windows.Forms.ListView
        Me._lstApplicazioni_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me.imgSelTutto = New System.Windows.Forms.PictureBox
        Me.cmdRicercaSalda = New System.Windows.Forms.Button
        Me.cmdRicercaDettagliAcconti = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblTotale = New System.Windows.Forms.Label
        Me.lblSaldo = New System.Windows.Forms.Label
        Me.lblAcconti = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripDropDownButton
        Me._Toolbar1_Button7_ButtonMenu1 = New System.Windows.Forms.ToolStripMenuItem
        Me._Toolbar1_Button7_ButtonMenu2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblVistaContabile = New System.Windows.Forms.Label
        Me.lblTotMovimenti = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbTipo = New System.Windows.Forms.ComboBox
        Me.cmbTempistiche = New System.Windows.Forms.ComboBox
        Me.cmbPagamenti = New System.Windows.Forms.ComboBox
        Me.cmbStatoPrenotazioni = New System.Windows.Forms.ComboBox
        Me.cmbTipoMovimento = New System.Windows.Forms.ComboBox
        Me.cmbTipoIngresso = New System.Windows.Forms.ComboBox
        Me.fraGestioni = New System.Windows.Forms.GroupBox
        Me.fraCliente = New System.Windows.Forms.GroupBox
        Me.cmbNome = New GEST_MOV.objCercaCliente
        Me.fraPeriodo = New System.Windows.Forms.GroupBox
        Me.dtPeriodo_1 = New System.Windows.Forms.Label
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button
        Me.dtPeriodo_0 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.msRiepilogo = New System.Windows.Forms.DataGridView
        Me.lblAbbuoni = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.msMovimenti = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.panTempistiche = New System.Windows.Forms.Panel
        Me.panTipoIngresso = New System.Windows.Forms.Panel
        Me.panMovimentiPagamenti = New System.Windows.Forms.Panel
        Me.panStato = New System.Windows.Forms.Panel
        CType(Me.imgSelTutto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me.fraGestioni.SuspendLayout()
        Me.fraCliente.SuspendLayout()
        Me.fraPeriodo.SuspendLayout()
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.panTempistiche.SuspendLayout()
        Me.panTipoIngresso.SuspendLayout()
        Me.panMovimentiPagamenti.SuspendLayout()
        Me.panStato.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkSelTutto
        '
        Me.chkSelTutto.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelTutto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelTutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelTutto.Location = New System.Drawing.Point(34, 150)
        Me.chkSelTutto.Name = "chkSelTutto"
        Me.chkSelTutto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelTutto.Size = New System.Drawing.Size(140, 25)
        Me.chkSelTutto.TabIndex = 9
        Me.chkSelTutto.Text = "SELEZIONA TUTTE"
        Me.chkSelTutto.UseVisualStyleBackColor = False
        '
        'lstApplicazioni
        '
        Me.lstApplicazioni.BackColor = System.Drawing.Color.White
        Me.lstApplicazioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstApplicazioni.CheckBoxes = True
        Me.lstApplicazioni.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lstApplicazioni_ColumnHeader_1})
        Me.lstApplicazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstApplicazioni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstApplicazioni.FullRowSelect = True
        Me.lstApplicazioni.HideSelection = False
        Me.lstApplicazioni.LabelEdit = True
        Me.lstApplicazioni.Location = New System.Drawing.Point(6, 21)
        Me.lstApplicazioni.Name = "lstApplicazioni"
        Me.lstApplicazioni.Size = New System.Drawing.Size(168, 126)
        Me.lstApplicazioni.TabIndex = 8
        Me.lstApplicazioni.UseCompatibleStateImageBehavior = False
        Me.lstApplicazioni.View = System.Windows.Forms.View.Details
        '
        '_lstApplicazioni_ColumnHeader_1
        '
        Me._lstApplicazioni_ColumnHeader_1.Text = "Nome"
        Me._lstApplicazioni_ColumnHeader_1.Width = 160
        '
        'imgSelTutto
        '
        Me.imgSelTutto.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSelTutto.Location = New System.Drawing.Point(3, 150)
        Me.imgSelTutto.Name = "imgSelTutto"
        Me.imgSelTutto.Size = New System.Drawing.Size(25, 25)
        Me.imgSelTutto.TabIndex = 85
        Me.imgSelTutto.TabStop = False
        Me.imgSelTutto.Visible = False
        '
        'cmdRicercaSalda
        '
        Me.cmdRicercaSalda.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaSalda.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaSalda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaSalda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaSalda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaSalda.Image = CType(resources.GetObject("cmdRicercaSalda.Image"), System.Drawing.Image)
        Me.cmdRicercaSalda.Location = New System.Drawing.Point(215, 14)
        Me.cmdRicercaSalda.Name = "cmdRicercaSalda"
        Me.cmdRicercaSalda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaSalda.Size = New System.Drawing.Size(153, 43)
        Me.cmdRicercaSalda.TabIndex = 27
        Me.cmdRicercaSalda.Text = "Pagamento"
        Me.cmdRicercaSalda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaSalda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaSalda.UseVisualStyleBackColor = True
        '
        'cmdRicercaDettagliAcconti
        '
        Me.cmdRicercaDettagliAcconti.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaDettagliAcconti.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaDettagliAcconti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaDettagliAcconti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaDettagliAcconti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaDettagliAcconti.Image = CType(resources.GetObject("cmdRicercaDettagliAcconti.Image"), System.Drawing.Image)
        Me.cmdRicercaDettagliAcconti.Location = New System.Drawing.Point(6, 14)
        Me.cmdRicercaDettagliAcconti.Name = "cmdRicercaDettagliAcconti"
        Me.cmdRicercaDettagliAcconti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaDettagliAcconti.Size = New System.Drawing.Size(210, 43)
        Me.cmdRicercaDettagliAcconti.TabIndex = 28
        Me.cmdRicercaDettagliAcconti.Text = "Dettagli acconti versati"
        Me.cmdRicercaDettagliAcconti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaDettagliAcconti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaDettagliAcconti.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(813, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Totale €:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotale
        '
        Me.lblTotale.AutoSize = True
        Me.lblTotale.BackColor = System.Drawing.Color.Transparent
        Me.lblTotale.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(877, 122)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotale.Size = New System.Drawing.Size(44, 20)
        Me.lblTotale.TabIndex = 22
        Me.lblTotale.Text = "0,00"
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSaldo
        '
        Me.lblSaldo.AutoSize = True
        Me.lblSaldo.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldo.ForeColor = System.Drawing.Color.Red
        Me.lblSaldo.Location = New System.Drawing.Point(877, 180)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaldo.Size = New System.Drawing.Size(44, 20)
        Me.lblSaldo.TabIndex = 21
        Me.lblSaldo.Text = "0,00"
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcconti
        '
        Me.lblAcconti.AutoSize = True
        Me.lblAcconti.BackColor = System.Drawing.Color.Transparent
        Me.lblAcconti.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAcconti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcconti.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAcconti.Location = New System.Drawing.Point(877, 151)
        Me.lblAcconti.Name = "lblAcconti"
        Me.lblAcconti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAcconti.Size = New System.Drawing.Size(44, 20)
        Me.lblAcconti.TabIndex = 20
        Me.lblAcconti.Text = "0,00"
        Me.lblAcconti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(806, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Acconti €:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(817, 185)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Saldo €:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me.ToolStripButton1, Me._Toolbar1_Button8})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(994, 56)
        Me.Toolbar1.TabIndex = 29
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 6
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(115, 53)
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
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button2.Tag = "ricerca"
        Me._Toolbar1_Button2.Text = "Ricerca cliente"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.ImageIndex = 7
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button5.Tag = "stamparicevuta"
        Me._Toolbar1_Button5.Text = "Stampa ricevuta"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.ImageIndex = 7
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button6.Tag = "stampavisualizzati"
        Me._Toolbar1_Button6.Text = "Stampa visualizzati"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button7_ButtonMenu1, Me._Toolbar1_Button7_ButtonMenu2})
        Me._Toolbar1_Button7.ImageIndex = 9
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button7.Tag = "contabilita"
        Me._Toolbar1_Button7.Text = "Cambia vista contabile"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7_ButtonMenu1
        '
        Me._Toolbar1_Button7_ButtonMenu1.Name = "_Toolbar1_Button7_ButtonMenu1"
        Me._Toolbar1_Button7_ButtonMenu1.Size = New System.Drawing.Size(138, 22)
        Me._Toolbar1_Button7_ButtonMenu1.Tag = "vistadettagliata"
        Me._Toolbar1_Button7_ButtonMenu1.Text = "Dettagliata"
        '
        '_Toolbar1_Button7_ButtonMenu2
        '
        Me._Toolbar1_Button7_ButtonMenu2.Name = "_Toolbar1_Button7_ButtonMenu2"
        Me._Toolbar1_Button7_ButtonMenu2.Size = New System.Drawing.Size(138, 22)
        Me._Toolbar1_Button7_ButtonMenu2.Tag = "vistagenerale"
        Me._Toolbar1_Button7_ButtonMenu2.Text = "Generale"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(140, 53)
        Me.ToolStripButton1.Tag = "movimenticredito"
        Me.ToolStripButton1.Text = "Mostra movimenti credito"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.AutoSize = False
        Me._Toolbar1_Button8.ImageIndex = 5
        Me._Toolbar1_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button8.Name = "_Toolbar1_Button8"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button8.Tag = "chiudi"
        Me._Toolbar1_Button8.Text = "Chiudi finestra"
        Me._Toolbar1_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(776, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "Vista contabile:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVistaContabile
        '
        Me.lblVistaContabile.AutoSize = True
        Me.lblVistaContabile.BackColor = System.Drawing.Color.Transparent
        Me.lblVistaContabile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVistaContabile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVistaContabile.ForeColor = System.Drawing.Color.Red
        Me.lblVistaContabile.Location = New System.Drawing.Point(877, 67)
        Me.lblVistaContabile.Name = "lblVistaContabile"
        Me.lblVistaContabile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVistaContabile.Size = New System.Drawing.Size(13, 16)
        Me.lblVistaContabile.TabIndex = 85
        Me.lblVistaContabile.Text = "-"
        Me.lblVistaContabile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotMovimenti
        '
        Me.lblTotMovimenti.AutoSize = True
        Me.lblTotMovimenti.BackColor = System.Drawing.Color.Transparent
        Me.lblTotMovimenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotMovimenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotMovimenti.ForeColor = System.Drawing.Color.Red
        Me.lblTotMovimenti.Location = New System.Drawing.Point(877, 93)
        Me.lblTotMovimenti.Name = "lblTotMovimenti"
        Me.lblTotMovimenti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotMovimenti.Size = New System.Drawing.Size(15, 20)
        Me.lblTotMovimenti.TabIndex = 76
        Me.lblTotMovimenti.Text = "-"
        Me.lblTotMovimenti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(797, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Visualizzati:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"TUTTI", "OFFERTE", "PRENOTAZIONI"})
        Me.cmbTipo.Location = New System.Drawing.Point(109, 1)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(168, 21)
        Me.cmbTipo.TabIndex = 49
        '
        'cmbTempistiche
        '
        Me.cmbTempistiche.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempistiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTempistiche.FormattingEnabled = True
        Me.cmbTempistiche.Items.AddRange(New Object() {"TUTTE", "GIORNALIERE", "PERIODICHE", "STAGIONALI"})
        Me.cmbTempistiche.Location = New System.Drawing.Point(106, 5)
        Me.cmbTempistiche.Name = "cmbTempistiche"
        Me.cmbTempistiche.Size = New System.Drawing.Size(168, 21)
        Me.cmbTempistiche.TabIndex = 49
        '
        'cmbPagamenti
        '
        Me.cmbPagamenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagamenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPagamenti.FormattingEnabled = True
        Me.cmbPagamenti.Items.AddRange(New Object() {"TUTTI", "SALDATI", "NON SALDATI"})
        Me.cmbPagamenti.Location = New System.Drawing.Point(107, 35)
        Me.cmbPagamenti.Name = "cmbPagamenti"
        Me.cmbPagamenti.Size = New System.Drawing.Size(168, 21)
        Me.cmbPagamenti.TabIndex = 42
        '
        'cmbStatoPrenotazioni
        '
        Me.cmbStatoPrenotazioni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatoPrenotazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoPrenotazioni.FormattingEnabled = True
        Me.cmbStatoPrenotazioni.Items.AddRange(New Object() {"TUTTE", "IN CORSO", "TERMINATI"})
        Me.cmbStatoPrenotazioni.Location = New System.Drawing.Point(107, 6)
        Me.cmbStatoPrenotazioni.Name = "cmbStatoPrenotazioni"
        Me.cmbStatoPrenotazioni.Size = New System.Drawing.Size(168, 21)
        Me.cmbStatoPrenotazioni.TabIndex = 38
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoMovimento.FormattingEnabled = True
        Me.cmbTipoMovimento.Items.AddRange(New Object() {"TUTTI", "ORDINI", "NOLEGGI", "INGRESSI", "ATTIVITA' / CORSI"})
        Me.cmbTipoMovimento.Location = New System.Drawing.Point(571, 66)
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(168, 21)
        Me.cmbTipoMovimento.TabIndex = 38
        '
        'cmbTipoIngresso
        '
        Me.cmbTipoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoIngresso.FormattingEnabled = True
        Me.cmbTipoIngresso.Items.AddRange(New Object() {"TUTTI", "CASSA", "IMPRONTA", "TESSERA"})
        Me.cmbTipoIngresso.Location = New System.Drawing.Point(109, 3)
        Me.cmbTipoIngresso.Name = "cmbTipoIngresso"
        Me.cmbTipoIngresso.Size = New System.Drawing.Size(168, 21)
        Me.cmbTipoIngresso.TabIndex = 49
        '
        'fraGestioni
        '
        Me.fraGestioni.BackColor = System.Drawing.Color.Transparent
        Me.fraGestioni.Controls.Add(Me.chkSelTutto)
        Me.fraGestioni.Controls.Add(Me.imgSelTutto)
        Me.fraGestioni.Controls.Add(Me.lstApplicazioni)
        Me.fraGestioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraGestioni.Location = New System.Drawing.Point(253, 66)
        Me.fraGestioni.Name = "fraGestioni"
        Me.fraGestioni.Size = New System.Drawing.Size(180, 193)
        Me.fraGestioni.TabIndex = 93
        Me.fraGestioni.TabStop = False
        Me.fraGestioni.Text = "Elenco gestioni:"
        '
        'fraCliente
        '
        Me.fraCliente.BackColor = System.Drawing.Color.Transparent
        Me.fraCliente.Controls.Add(Me.cmbNome)
        Me.fraCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCliente.Location = New System.Drawing.Point(4, 66)
        Me.fraCliente.Name = "fraCliente"
        Me.fraCliente.Size = New System.Drawing.Size(242, 63)
        Me.fraCliente.TabIndex = 94
        Me.fraCliente.TabStop = False
        Me.fraCliente.Text = "Cliente:"
        '
        'cmbNome
        '
        Me.cmbNome.AutoSize = True
        Me.cmbNome.Location = New System.Drawing.Point(8, 20)
        Me.cmbNome.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(226, 36)
        Me.cmbNome.TabIndex = 98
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
        Me.fraPeriodo.Location = New System.Drawing.Point(4, 135)
        Me.fraPeriodo.Name = "fraPeriodo"
        Me.fraPeriodo.Size = New System.Drawing.Size(243, 124)
        Me.fraPeriodo.TabIndex = 95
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
        Me.dtPeriodo_1.Location = New System.Drawing.Point(85, 49)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_1.TabIndex = 222
        Me.dtPeriodo_1.Text = "01/01/2000"
        Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(78, 76)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(104, 40)
        Me.btnRicercaCambioPeriodo.TabIndex = 220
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
        Me.dtPeriodo_0.Location = New System.Drawing.Point(85, 25)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_0.TabIndex = 221
        Me.dtPeriodo_0.Text = "01/01/2000"
        Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(57, 52)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 219
        Me.Label12.Text = "al:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(48, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 218
        Me.Label1.Text = "Dal:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'msRiepilogo
        '
        Me.msRiepilogo.AllowUserToAddRows = False
        Me.msRiepilogo.AllowUserToDeleteRows = False
        Me.msRiepilogo.AllowUserToOrderColumns = True
        Me.msRiepilogo.AllowUserToResizeColumns = False
        Me.msRiepilogo.AllowUserToResizeRows = False
        Me.msRiepilogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msRiepilogo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.msRiepilogo.BackgroundColor = System.Drawing.Color.White
        Me.msRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msRiepilogo.Location = New System.Drawing.Point(6, 63)
        Me.msRiepilogo.MultiSelect = False
        Me.msRiepilogo.Name = "msRiepilogo"
        Me.msRiepilogo.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msRiepilogo.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.msRiepilogo.RowHeadersVisible = False
        Me.msRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msRiepilogo.Size = New System.Drawing.Size(970, 284)
        Me.msRiepilogo.TabIndex = 29
        '
        'lblAbbuoni
        '
        Me.lblAbbuoni.AutoSize = True
        Me.lblAbbuoni.BackColor = System.Drawing.Color.Transparent
        Me.lblAbbuoni.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAbbuoni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbbuoni.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAbbuoni.Location = New System.Drawing.Point(877, 209)
        Me.lblAbbuoni.Name = "lblAbbuoni"
        Me.lblAbbuoni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAbbuoni.Size = New System.Drawing.Size(44, 20)
        Me.lblAbbuoni.TabIndex = 99
        Me.lblAbbuoni.Text = "0,00"
        Me.lblAbbuoni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(803, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "Abbuoni €:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(160, 30)
        Me.TabControl1.Location = New System.Drawing.Point(4, 265)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(990, 391)
        Me.TabControl1.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.msMovimenti)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(982, 353)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Elenco movimenti"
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msMovimenti.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.msMovimenti.RowHeadersVisible = False
        Me.msMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msMovimenti.Size = New System.Drawing.Size(976, 347)
        Me.msMovimenti.TabIndex = 28
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.msRiepilogo)
        Me.TabPage2.Controls.Add(Me.cmdRicercaDettagliAcconti)
        Me.TabPage2.Controls.Add(Me.cmdRicercaSalda)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(982, 353)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dettagli movimento selezionato"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(451, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Tipo di movimento:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(33, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Movimenti:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(31, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Pagamenti:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(2, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(101, 13)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Tipo di ingresso:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(14, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Tipo di ordine:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(21, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 106
        Me.Label11.Text = "Tempistiche:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panTempistiche
        '
        Me.panTempistiche.BackColor = System.Drawing.Color.Transparent
        Me.panTempistiche.Controls.Add(Me.cmbTempistiche)
        Me.panTempistiche.Controls.Add(Me.Label11)
        Me.panTempistiche.Location = New System.Drawing.Point(465, 206)
        Me.panTempistiche.Name = "panTempistiche"
        Me.panTempistiche.Size = New System.Drawing.Size(292, 33)
        Me.panTempistiche.TabIndex = 107
        '
        'panTipoIngresso
        '
        Me.panTipoIngresso.BackColor = System.Drawing.Color.Transparent
        Me.panTipoIngresso.Controls.Add(Me.cmbTipoIngresso)
        Me.panTipoIngresso.Controls.Add(Me.Label7)
        Me.panTipoIngresso.Location = New System.Drawing.Point(462, 150)
        Me.panTipoIngresso.Name = "panTipoIngresso"
        Me.panTipoIngresso.Size = New System.Drawing.Size(295, 30)
        Me.panTipoIngresso.TabIndex = 108
        '
        'panMovimentiPagamenti
        '
        Me.panMovimentiPagamenti.BackColor = System.Drawing.Color.Transparent
        Me.panMovimentiPagamenti.Controls.Add(Me.cmbPagamenti)
        Me.panMovimentiPagamenti.Controls.Add(Me.cmbStatoPrenotazioni)
        Me.panMovimentiPagamenti.Controls.Add(Me.Label6)
        Me.panMovimentiPagamenti.Controls.Add(Me.Label5)
        Me.panMovimentiPagamenti.Location = New System.Drawing.Point(464, 89)
        Me.panMovimentiPagamenti.Name = "panMovimentiPagamenti"
        Me.panMovimentiPagamenti.Size = New System.Drawing.Size(293, 61)
        Me.panMovimentiPagamenti.TabIndex = 109
        '
        'panStato
        '
        Me.panStato.BackColor = System.Drawing.Color.Transparent
        Me.panStato.Controls.Add(Me.cmbTipo)
        Me.panStato.Controls.Add(Me.Label10)
        Me.panStato.Location = New System.Drawing.Point(462, 181)
        Me.panStato.Name = "panStato"
        Me.panStato.Size = New System.Drawing.Size(295, 25)
        Me.panStato.TabIndex = 110
        '
        'frmMovimenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 668)
        Me.Controls.Add(Me.panStato)
        Me.Controls.Add(Me.panMovimentiPagamenti)
        Me.Controls.Add(Me.panTipoIngresso)
        Me.Controls.Add(Me.panTempistiche)
        Me.Controls.Add(Me.cmbTipoMovimento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblAbbuoni)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fraPeriodo)
        Me.Controls.Add(Me.fraCliente)
        Me.Controls.Add(Me.fraGestioni)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.lblVistaContabile)
        Me.Controls.Add(Me.lblSaldo)
        Me.Controls.Add(Me.lblAcconti)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTotMovimenti)
        Me.Controls.Add(Me.Label9)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimenti"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVIO MOVIMENTI CONTABILI"
        CType(Me.imgSelTutto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.fraGestioni.ResumeLayout(False)
        Me.fraCliente.ResumeLayout(False)
        Me.fraCliente.PerformLayout()
        Me.fraPeriodo.ResumeLayout(False)
        Me.fraPeriodo.PerformLayout()
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.panTempistiche.ResumeLayout(False)
        Me.panTempistiche.PerformLayout()
        Me.panTipoIngresso.ResumeLayout(False)
        Me.panTipoIngresso.PerformLayout()
        Me.panMovimentiPagamenti.ResumeLayout(False)
        Me.panMovimentiPagamenti.PerformLayout()
        Me.panStato.ResumeLayout(False)
        Me.panStato.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTempistiche As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPagamenti As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStatoPrenotazioni As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoMovimento As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoIngresso As System.Windows.Forms.ComboBox
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents fraGestioni As System.Windows.Forms.GroupBox
    Friend WithEvents fraCliente As System.Windows.Forms.GroupBox
    Friend WithEvents fraPeriodo As System.Windows.Forms.GroupBox
    Public WithEvents lblAbbuoni As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents msRiepilogo As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents msMovimenti As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents panTempistiche As System.Windows.Forms.Panel
    Friend WithEvents panTipoIngresso As System.Windows.Forms.Panel
    Friend WithEvents panMovimentiPagamenti As System.Windows.Forms.Panel
    Friend WithEvents panStato As System.Windows.Forms.Panel
    Friend WithEvents cmbNome As objCercaCliente
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
    Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
