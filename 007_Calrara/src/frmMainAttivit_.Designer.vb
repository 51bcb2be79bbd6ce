<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMainAttività
	Inherits System.Windows.Forms.Form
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
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents msOrario As System.Windows.Forms.DataGridView
    Public WithEvents Label4 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainAttività))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.msOrario = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCalendarioAttivo = New System.Windows.Forms.Label()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.dgvIscritti = New System.Windows.Forms.DataGridView()
        Me.cmbSale = New fgen.clsMyCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStatoIngressi = New System.Windows.Forms.Label()
        Me.btnRegistraIngresso = New System.Windows.Forms.Button()
        Me.lblIngressiPrevisti = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnArchivioIngressi = New System.Windows.Forms.Button()
        Me.Toolbar1.SuspendLayout()
        CType(Me.msOrario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIscritti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.AutoSize = False
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.ImageList1
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button2, Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me._Toolbar1_Button8})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(982, 56)
        Me.Toolbar1.TabIndex = 4
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.ImageIndex = 1
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(49, 53)
        Me._Toolbar1_Button2.Tag = "attivita"
        Me._Toolbar1_Button2.Text = "Attività"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.ImageIndex = 4
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(36, 53)
        Me._Toolbar1_Button1.Tag = "sale"
        Me._Toolbar1_Button1.Text = "Sale"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.ImageIndex = 2
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button3.Tag = "dettagliattivita"
        Me._Toolbar1_Button3.Text = "Calend. settimanale"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.ImageIndex = 3
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(96, 53)
        Me._Toolbar1_Button4.Tag = "disegnacalendario"
        Me._Toolbar1_Button4.Text = "Calend. annuale"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.ImageIndex = 0
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(98, 53)
        Me._Toolbar1_Button5.Tag = "iscrizioni"
        Me._Toolbar1_Button5.Text = "Nuova iscrizione"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.ImageIndex = 5
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(95, 53)
        Me._Toolbar1_Button6.Tag = "elencoiscrizioni"
        Me._Toolbar1_Button6.Text = "Elenco iscrizioni"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.ImageIndex = 7
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(69, 53)
        Me._Toolbar1_Button7.Tag = "movimenti"
        Me._Toolbar1_Button7.Text = "Movimenti"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.ImageIndex = 6
        Me._Toolbar1_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button8.Name = "_Toolbar1_Button8"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(46, 53)
        Me._Toolbar1_Button8.Tag = "chiudi"
        Me._Toolbar1_Button8.Text = "Chiudi"
        Me._Toolbar1_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(9, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Data:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(12, 178)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(121, 26)
        Me.DateTimePicker1.TabIndex = 28
        '
        'msOrario
        '
        Me.msOrario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msOrario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.msOrario.DefaultCellStyle = DataGridViewCellStyle2
        Me.msOrario.Location = New System.Drawing.Point(317, 71)
        Me.msOrario.Name = "msOrario"
        Me.msOrario.Size = New System.Drawing.Size(653, 256)
        Me.msOrario.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(134, 15)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Seleziona una sala:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(9, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(119, 15)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Calendario attivo:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCalendarioAttivo
        '
        Me.lblCalendarioAttivo.AutoSize = True
        Me.lblCalendarioAttivo.BackColor = System.Drawing.Color.Transparent
        Me.lblCalendarioAttivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalendarioAttivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalendarioAttivo.ForeColor = System.Drawing.Color.Red
        Me.lblCalendarioAttivo.Location = New System.Drawing.Point(9, 261)
        Me.lblCalendarioAttivo.Name = "lblCalendarioAttivo"
        Me.lblCalendarioAttivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalendarioAttivo.Size = New System.Drawing.Size(12, 15)
        Me.lblCalendarioAttivo.TabIndex = 109
        Me.lblCalendarioAttivo.Text = "-"
        Me.lblCalendarioAttivo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnAggiorna
        '
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Image = My.Resources.Resources.vuoto
        Me.btnAggiorna.Location = New System.Drawing.Point(12, 312)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(257, 51)
        Me.btnAggiorna.TabIndex = 110
        Me.btnAggiorna.Text = " Aggiorna situazione sala"
        Me.btnAggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiorna.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'dgvIscritti
        '
        Me.dgvIscritti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIscritti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIscritti.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIscritti.Location = New System.Drawing.Point(317, 367)
        Me.dgvIscritti.Name = "dgvIscritti"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIscritti.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvIscritti.Size = New System.Drawing.Size(653, 185)
        Me.dgvIscritti.TabIndex = 111
        '
        'cmbSale
        '
        Me.cmbSale.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSale.Location = New System.Drawing.Point(12, 114)
        Me.cmbSale.Name = "cmbSale"
        Me.cmbSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSale.Size = New System.Drawing.Size(257, 24)
        Me.cmbSale.TabIndex = 112
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(314, 348)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(134, 15)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "Attualmente in sala:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStatoIngressi
        '
        Me.lblStatoIngressi.AutoSize = True
        Me.lblStatoIngressi.BackColor = System.Drawing.Color.Transparent
        Me.lblStatoIngressi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatoIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatoIngressi.ForeColor = System.Drawing.Color.Red
        Me.lblStatoIngressi.Location = New System.Drawing.Point(454, 346)
        Me.lblStatoIngressi.Name = "lblStatoIngressi"
        Me.lblStatoIngressi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatoIngressi.Size = New System.Drawing.Size(41, 18)
        Me.lblStatoIngressi.TabIndex = 114
        Me.lblStatoIngressi.Text = "0 / 0"
        Me.lblStatoIngressi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnRegistraIngresso
        '
        Me.btnRegistraIngresso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistraIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistraIngresso.Image = CType(resources.GetObject("btnRegistraIngresso.Image"), System.Drawing.Image)
        Me.btnRegistraIngresso.Location = New System.Drawing.Point(12, 369)
        Me.btnRegistraIngresso.Name = "btnRegistraIngresso"
        Me.btnRegistraIngresso.Size = New System.Drawing.Size(257, 51)
        Me.btnRegistraIngresso.TabIndex = 115
        Me.btnRegistraIngresso.Text = " Registra ingresso"
        Me.btnRegistraIngresso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegistraIngresso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegistraIngresso.UseVisualStyleBackColor = True
        '
        'lblIngressiPrevisti
        '
        Me.lblIngressiPrevisti.AutoSize = True
        Me.lblIngressiPrevisti.BackColor = System.Drawing.Color.Transparent
        Me.lblIngressiPrevisti.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIngressiPrevisti.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressiPrevisti.ForeColor = System.Drawing.Color.Red
        Me.lblIngressiPrevisti.Location = New System.Drawing.Point(800, 346)
        Me.lblIngressiPrevisti.Name = "lblIngressiPrevisti"
        Me.lblIngressiPrevisti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIngressiPrevisti.Size = New System.Drawing.Size(41, 18)
        Me.lblIngressiPrevisti.TabIndex = 117
        Me.lblIngressiPrevisti.Text = "0 / 0"
        Me.lblIngressiPrevisti.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(568, 348)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(226, 15)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "Iscrizioni per l'attività selezionata:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnArchivioIngressi
        '
        Me.btnArchivioIngressi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArchivioIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArchivioIngressi.Image = CType(resources.GetObject("btnArchivioIngressi.Image"), System.Drawing.Image)
        Me.btnArchivioIngressi.Location = New System.Drawing.Point(12, 426)
        Me.btnArchivioIngressi.Name = "btnArchivioIngressi"
        Me.btnArchivioIngressi.Size = New System.Drawing.Size(257, 51)
        Me.btnArchivioIngressi.TabIndex = 118
        Me.btnArchivioIngressi.Text = " Archivio ingressi"
        Me.btnArchivioIngressi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnArchivioIngressi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnArchivioIngressi.UseVisualStyleBackColor = True
        '
        'frmMainAttività
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(982, 564)
        Me.Controls.Add(Me.btnArchivioIngressi)
        Me.Controls.Add(Me.lblIngressiPrevisti)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnRegistraIngresso)
        Me.Controls.Add(Me.lblStatoIngressi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvIscritti)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.lblCalendarioAttivo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.msOrario)
        Me.Controls.Add(Me.cmbSale)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(193, 19)
        Me.Name = "frmMainAttività"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione attività"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.msOrario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIscritti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblCalendarioAttivo As System.Windows.Forms.Label
	Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Public WithEvents dgvIscritti As System.Windows.Forms.DataGridView
    Public WithEvents cmbSale As fgen.clsMyCombo
    Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblStatoIngressi As System.Windows.Forms.Label
	Friend WithEvents btnRegistraIngresso As System.Windows.Forms.Button
	Public WithEvents lblIngressiPrevisti As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnArchivioIngressi As System.Windows.Forms.Button
#End Region
End Class
