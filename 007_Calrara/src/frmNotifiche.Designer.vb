<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotifiche
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents lstNotifiche As System.Windows.Forms.ListView
    Friend WithEvents _lstQualifiche_ColumnHeader_7 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstQualifiche_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstQualifiche_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents _lstQualifiche_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents _lstQualifiche_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents _lstQualifiche_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents imgOrd As System.Windows.Forms.ImageList
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Public WithEvents lstComunicazioni As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkSelNotifiche As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelComunicazioni As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnImpostaComunicazioniSelezionate As System.Windows.Forms.Button
    Friend WithEvents ObjCercaCliente1 As objCercaCliente
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
    Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotifiche))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkSelNotifiche = New System.Windows.Forms.CheckBox
        Me.lstNotifiche = New System.Windows.Forms.ListView
        Me._lstQualifiche_ColumnHeader_7 = New System.Windows.Forms.ColumnHeader
        Me._lstQualifiche_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me._lstQualifiche_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
        Me._lstQualifiche_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader
        Me._lstQualifiche_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader
        Me._lstQualifiche_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.imgOrd = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnImpostaComunicazioniSelezionate = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSelComunicazioni = New System.Windows.Forms.CheckBox
        Me.lstComunicazioni = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ObjCercaCliente1 = New objCercaCliente
        Me.Label15 = New System.Windows.Forms.Label
        Me.dtPeriodo_1 = New System.Windows.Forms.Label
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button
        Me.dtPeriodo_0 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.chkSelNotifiche)
        Me.Panel1.Controls.Add(Me.lstNotifiche)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(834, 394)
        Me.Panel1.TabIndex = 0
        '
        'chkSelNotifiche
        '
        Me.chkSelNotifiche.AutoSize = True
        Me.chkSelNotifiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelNotifiche.Location = New System.Drawing.Point(3, 372)
        Me.chkSelNotifiche.Name = "chkSelNotifiche"
        Me.chkSelNotifiche.Size = New System.Drawing.Size(107, 19)
        Me.chkSelNotifiche.TabIndex = 158
        Me.chkSelNotifiche.Text = "Seleziona tutte"
        Me.chkSelNotifiche.UseVisualStyleBackColor = True
        '
        'lstNotifiche
        '
        Me.lstNotifiche.AllowColumnReorder = True
        Me.lstNotifiche.BackColor = System.Drawing.SystemColors.Window
        Me.lstNotifiche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstNotifiche.CheckBoxes = True
        Me.lstNotifiche.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lstQualifiche_ColumnHeader_7, Me._lstQualifiche_ColumnHeader_1, Me._lstQualifiche_ColumnHeader_2, Me._lstQualifiche_ColumnHeader_3, Me._lstQualifiche_ColumnHeader_4, Me._lstQualifiche_ColumnHeader_6})
        Me.lstNotifiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNotifiche.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstNotifiche.FullRowSelect = True
        Me.lstNotifiche.LabelEdit = True
        Me.lstNotifiche.Location = New System.Drawing.Point(3, 3)
        Me.lstNotifiche.Name = "lstNotifiche"
        Me.lstNotifiche.Size = New System.Drawing.Size(828, 363)
        Me.lstNotifiche.TabIndex = 155
        Me.lstNotifiche.UseCompatibleStateImageBehavior = False
        Me.lstNotifiche.View = System.Windows.Forms.View.Details
        '
        '_lstQualifiche_ColumnHeader_7
        '
        Me._lstQualifiche_ColumnHeader_7.Text = "ID"
        '
        '_lstQualifiche_ColumnHeader_1
        '
        Me._lstQualifiche_ColumnHeader_1.Text = "Data"
        Me._lstQualifiche_ColumnHeader_1.Width = 125
        '
        '_lstQualifiche_ColumnHeader_2
        '
        Me._lstQualifiche_ColumnHeader_2.Text = "Ora"
        Me._lstQualifiche_ColumnHeader_2.Width = 68
        '
        '_lstQualifiche_ColumnHeader_3
        '
        Me._lstQualifiche_ColumnHeader_3.Text = "Operazione"
        Me._lstQualifiche_ColumnHeader_3.Width = 135
        '
        '_lstQualifiche_ColumnHeader_4
        '
        Me._lstQualifiche_ColumnHeader_4.Text = "Cliente"
        Me._lstQualifiche_ColumnHeader_4.Width = 250
        '
        '_lstQualifiche_ColumnHeader_6
        '
        Me._lstQualifiche_ColumnHeader_6.Text = "Risultato"
        Me._lstQualifiche_ColumnHeader_6.Width = 169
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
        'imgOrd
        '
        Me.imgOrd.ImageStream = CType(resources.GetObject("imgOrd.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgOrd.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgOrd.Images.SetKeyName(0, "")
        Me.imgOrd.Images.SetKeyName(1, "")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 25)
        Me.TabControl1.Location = New System.Drawing.Point(12, 123)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(848, 433)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(840, 400)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "notifiche"
        Me.TabPage1.Text = "Notifiche"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(840, 400)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "comunicazioni"
        Me.TabPage2.Text = "Comunicazioni"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.btnImpostaComunicazioniSelezionate)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.chkSelComunicazioni)
        Me.Panel2.Controls.Add(Me.lstComunicazioni)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(834, 394)
        Me.Panel2.TabIndex = 1
        '
        'btnImpostaComunicazioniSelezionate
        '
        Me.btnImpostaComunicazioniSelezionate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostaComunicazioniSelezionate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpostaComunicazioniSelezionate.Image = CType(resources.GetObject("btnImpostaComunicazioniSelezionate.Image"), System.Drawing.Image)
        Me.btnImpostaComunicazioniSelezionate.Location = New System.Drawing.Point(0, 3)
        Me.btnImpostaComunicazioniSelezionate.Name = "btnImpostaComunicazioniSelezionate"
        Me.btnImpostaComunicazioniSelezionate.Size = New System.Drawing.Size(408, 42)
        Me.btnImpostaComunicazioniSelezionate.TabIndex = 161
        Me.btnImpostaComunicazioniSelezionate.Text = "Imposta le comunicazioni selezionate come già comunicate"
        Me.btnImpostaComunicazioniSelezionate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImpostaComunicazioniSelezionate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImpostaComunicazioniSelezionate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(543, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Legenda colori:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(722, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 17)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Non comunicata"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Lime
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(641, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "Comunicata"
        '
        'chkSelComunicazioni
        '
        Me.chkSelComunicazioni.AutoSize = True
        Me.chkSelComunicazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelComunicazioni.Location = New System.Drawing.Point(3, 372)
        Me.chkSelComunicazioni.Name = "chkSelComunicazioni"
        Me.chkSelComunicazioni.Size = New System.Drawing.Size(107, 19)
        Me.chkSelComunicazioni.TabIndex = 157
        Me.chkSelComunicazioni.Text = "Seleziona tutte"
        Me.chkSelComunicazioni.UseVisualStyleBackColor = True
        '
        'lstComunicazioni
        '
        Me.lstComunicazioni.AllowColumnReorder = True
        Me.lstComunicazioni.BackColor = System.Drawing.SystemColors.Window
        Me.lstComunicazioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstComunicazioni.CheckBoxes = True
        Me.lstComunicazioni.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstComunicazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstComunicazioni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstComunicazioni.FullRowSelect = True
        Me.lstComunicazioni.LabelEdit = True
        Me.lstComunicazioni.Location = New System.Drawing.Point(3, 51)
        Me.lstComunicazioni.Name = "lstComunicazioni"
        Me.lstComunicazioni.Size = New System.Drawing.Size(828, 315)
        Me.lstComunicazioni.TabIndex = 156
        Me.lstComunicazioni.UseCompatibleStateImageBehavior = False
        Me.lstComunicazioni.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Data"
        Me.ColumnHeader2.Width = 125
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ora"
        Me.ColumnHeader3.Width = 68
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Comunicazione"
        Me.ColumnHeader4.Width = 392
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Cliente"
        Me.ColumnHeader5.Width = 156
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button7, Me.ToolStripButton9, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(872, 54)
        Me.ToolStrip2.TabIndex = 164
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.Image = CType(resources.GetObject("_Toolbar1_Button7.Image"), System.Drawing.Image)
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(98, 51)
        Me._Toolbar1_Button7.Tag = "aggiorna"
        Me._Toolbar1_Button7.Text = "Aggiorna elenco"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(111, 51)
        Me.ToolStripButton9.Tag = "elimina"
        Me.ToolStripButton9.Text = "Elimina selezionate"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(78, 51)
        Me.ToolStripButton11.Tag = "elimina_tutto"
        Me.ToolStripButton11.Text = "Elimina tutte"
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(113, 51)
        Me.ToolStripButton12.Tag = "stampa"
        Me.ToolStripButton12.Text = "Stampa visualizzate"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(88, 51)
        Me.ToolStripButton1.Tag = "chiudi"
        Me.ToolStripButton1.Text = "Chiudi finestra"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(78, 72)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(126, 32)
        Me.ObjCercaCliente1.TabIndex = 189
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(16, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(56, 15)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Cliente:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.AutoSize = True
        Me.dtPeriodo_1.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_1.Location = New System.Drawing.Point(641, 78)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_1.TabIndex = 197
        Me.dtPeriodo_1.Text = "01/01/2000"
        Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(742, 72)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(118, 30)
        Me.btnRicercaCambioPeriodo.TabIndex = 195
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
        Me.dtPeriodo_0.Location = New System.Drawing.Point(522, 79)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_0.TabIndex = 196
        Me.dtPeriodo_0.Text = "01/01/2000"
        Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(616, 80)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(17, 13)
        Me.Label12.TabIndex = 194
        Me.Label12.Text = "al"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(367, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Periodo di riferimento dal"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmNotifiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 568)
        Me.Controls.Add(Me.dtPeriodo_1)
        Me.Controls.Add(Me.btnRicercaCambioPeriodo)
        Me.Controls.Add(Me.dtPeriodo_0)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ObjCercaCliente1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotifiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVIO NOTIFICHE E COMUNICAZIONI"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
