<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcconti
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
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents chkOraAutomatica As System.Windows.Forms.CheckBox
	Public WithEvents txtOra As System.Windows.Forms.TextBox
	Public WithEvents _cmdSceltaConferma_0 As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents txtVersato As System.Windows.Forms.TextBox
	Public WithEvents _cmdSceltaConferma_1 As System.Windows.Forms.Button
	Public WithEvents lblSaldoParz As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblTotParz As System.Windows.Forms.Label
	Public WithEvents lblAccontiParz As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents _cmdSceltaConferma_2 As System.Windows.Forms.Button
	Public WithEvents lblTot As System.Windows.Forms.Label
	Public WithEvents lblSaldo As System.Windows.Forms.Label
	Public WithEvents lblAcconti As System.Windows.Forms.Label
	Public WithEvents lblProgGestione As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcconti))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblAbbuono = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.lblAcconti = New System.Windows.Forms.Label()
        Me._cmdSceltaConferma_2 = New System.Windows.Forms.Button()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblAbbuonoParz = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me._cmdSceltaConferma_1 = New System.Windows.Forms.Button()
        Me.lblTotParz = New System.Windows.Forms.Label()
        Me.lblSaldoParz = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAccontiParz = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAbbuono = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtAbbuono = New System.Windows.Forms.TextBox()
        Me.dtAcconto = New System.Windows.Forms.DateTimePicker()
        Me._cmdSceltaConferma_0 = New System.Windows.Forms.Button()
        Me.chkOraAutomatica = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOra = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtVersato = New System.Windows.Forms.TextBox()
        Me.lblProgGestione = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.msMovimenti = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.msRiepilogo = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.ImageList1
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button4, Me._Toolbar1_Button3})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(820, 56)
        Me.Toolbar1.TabIndex = 8
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 1
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button1.Tag = "dettagli"
        Me._Toolbar1_Button1.Text = "Dettagli acconti versati"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageIndex = 2
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button2.Tag = "sposta"
        Me._Toolbar1_Button2.Text = "Sposta credito"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Image = CType(resources.GetObject("_Toolbar1_Button4.Image"), System.Drawing.Image)
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.ImageTransparentColor = System.Drawing.Color.White
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button4.Tag = "aggiorna"
        Me._Toolbar1_Button4.Text = "Aggiorna totali"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageIndex = 0
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button3.Tag = "chiudi"
        Me._Toolbar1_Button3.Text = "Chiudi finestra"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.lblAbbuono)
        Me.GroupBox3.Controls.Add(Me.lblTot)
        Me.GroupBox3.Controls.Add(Me.lblAcconti)
        Me.GroupBox3.Controls.Add(Me._cmdSceltaConferma_2)
        Me.GroupBox3.Controls.Add(Me.lblSaldo)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(583, 109)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(225, 212)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Saldo totale gestione"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(13, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 15)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Abbuono €:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(23, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 15)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Acconti €:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(32, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Saldo €:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(29, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Totale €:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAbbuono
        '
        Me.lblAbbuono.AutoSize = True
        Me.lblAbbuono.BackColor = System.Drawing.Color.Transparent
        Me.lblAbbuono.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAbbuono.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbbuono.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAbbuono.Location = New System.Drawing.Point(98, 121)
        Me.lblAbbuono.Name = "lblAbbuono"
        Me.lblAbbuono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAbbuono.Size = New System.Drawing.Size(44, 20)
        Me.lblAbbuono.TabIndex = 41
        Me.lblAbbuono.Text = "0,00"
        Me.lblAbbuono.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.BackColor = System.Drawing.Color.Transparent
        Me.lblTot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.Red
        Me.lblTot.Location = New System.Drawing.Point(98, 30)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTot.Size = New System.Drawing.Size(44, 20)
        Me.lblTot.TabIndex = 35
        Me.lblTot.Text = "0,00"
        Me.lblTot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAcconti
        '
        Me.lblAcconti.AutoSize = True
        Me.lblAcconti.BackColor = System.Drawing.Color.Transparent
        Me.lblAcconti.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAcconti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcconti.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAcconti.Location = New System.Drawing.Point(98, 60)
        Me.lblAcconti.Name = "lblAcconti"
        Me.lblAcconti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAcconti.Size = New System.Drawing.Size(44, 20)
        Me.lblAcconti.TabIndex = 29
        Me.lblAcconti.Text = "0,00"
        Me.lblAcconti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_cmdSceltaConferma_2
        '
        Me._cmdSceltaConferma_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaConferma_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaConferma_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaConferma_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaConferma_2.Image = CType(resources.GetObject("_cmdSceltaConferma_2.Image"), System.Drawing.Image)
        Me._cmdSceltaConferma_2.Location = New System.Drawing.Point(17, 162)
        Me._cmdSceltaConferma_2.Name = "_cmdSceltaConferma_2"
        Me._cmdSceltaConferma_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaConferma_2.Size = New System.Drawing.Size(191, 42)
        Me._cmdSceltaConferma_2.TabIndex = 7
        Me._cmdSceltaConferma_2.Text = "Salda conto"
        Me._cmdSceltaConferma_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaConferma_2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdSceltaConferma_2.UseVisualStyleBackColor = True
        '
        'lblSaldo
        '
        Me.lblSaldo.AutoSize = True
        Me.lblSaldo.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldo.ForeColor = System.Drawing.Color.Red
        Me.lblSaldo.Location = New System.Drawing.Point(98, 90)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaldo.Size = New System.Drawing.Size(44, 20)
        Me.lblSaldo.TabIndex = 30
        Me.lblSaldo.Text = "0,00"
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblAbbuonoParz)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me._cmdSceltaConferma_1)
        Me.GroupBox2.Controls.Add(Me.lblTotParz)
        Me.GroupBox2.Controls.Add(Me.lblSaldoParz)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblAccontiParz)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(342, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 212)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Saldo operazione corrente"
        '
        'lblAbbuonoParz
        '
        Me.lblAbbuonoParz.AutoSize = True
        Me.lblAbbuonoParz.BackColor = System.Drawing.Color.Transparent
        Me.lblAbbuonoParz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAbbuonoParz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbbuonoParz.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAbbuonoParz.Location = New System.Drawing.Point(96, 122)
        Me.lblAbbuonoParz.Name = "lblAbbuonoParz"
        Me.lblAbbuonoParz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAbbuonoParz.Size = New System.Drawing.Size(44, 20)
        Me.lblAbbuonoParz.TabIndex = 42
        Me.lblAbbuonoParz.Text = "0,00"
        Me.lblAbbuonoParz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(11, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(79, 15)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Abbuono €:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_cmdSceltaConferma_1
        '
        Me._cmdSceltaConferma_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaConferma_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaConferma_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaConferma_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaConferma_1.Image = CType(resources.GetObject("_cmdSceltaConferma_1.Image"), System.Drawing.Image)
        Me._cmdSceltaConferma_1.Location = New System.Drawing.Point(19, 162)
        Me._cmdSceltaConferma_1.Name = "_cmdSceltaConferma_1"
        Me._cmdSceltaConferma_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaConferma_1.Size = New System.Drawing.Size(191, 42)
        Me._cmdSceltaConferma_1.TabIndex = 6
        Me._cmdSceltaConferma_1.Text = "Salda operazione"
        Me._cmdSceltaConferma_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaConferma_1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdSceltaConferma_1.UseVisualStyleBackColor = True
        '
        'lblTotParz
        '
        Me.lblTotParz.AutoSize = True
        Me.lblTotParz.BackColor = System.Drawing.Color.Transparent
        Me.lblTotParz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotParz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotParz.ForeColor = System.Drawing.Color.Red
        Me.lblTotParz.Location = New System.Drawing.Point(96, 30)
        Me.lblTotParz.Name = "lblTotParz"
        Me.lblTotParz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotParz.Size = New System.Drawing.Size(44, 20)
        Me.lblTotParz.TabIndex = 20
        Me.lblTotParz.Text = "0,00"
        Me.lblTotParz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSaldoParz
        '
        Me.lblSaldoParz.AutoSize = True
        Me.lblSaldoParz.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldoParz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaldoParz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoParz.ForeColor = System.Drawing.Color.Red
        Me.lblSaldoParz.Location = New System.Drawing.Point(96, 90)
        Me.lblSaldoParz.Name = "lblSaldoParz"
        Me.lblSaldoParz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaldoParz.Size = New System.Drawing.Size(44, 20)
        Me.lblSaldoParz.TabIndex = 25
        Me.lblSaldoParz.Text = "0,00"
        Me.lblSaldoParz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(21, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Acconti €:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(30, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Saldo €:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccontiParz
        '
        Me.lblAccontiParz.AutoSize = True
        Me.lblAccontiParz.BackColor = System.Drawing.Color.Transparent
        Me.lblAccontiParz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccontiParz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccontiParz.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAccontiParz.Location = New System.Drawing.Point(96, 60)
        Me.lblAccontiParz.Name = "lblAccontiParz"
        Me.lblAccontiParz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAccontiParz.Size = New System.Drawing.Size(44, 20)
        Me.lblAccontiParz.TabIndex = 19
        Me.lblAccontiParz.Text = "0,00"
        Me.lblAccontiParz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(27, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(63, 15)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Totale €:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAbbuono)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtAbbuono)
        Me.GroupBox1.Controls.Add(Me.dtAcconto)
        Me.GroupBox1.Controls.Add(Me._cmdSceltaConferma_0)
        Me.GroupBox1.Controls.Add(Me.chkOraAutomatica)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtOra)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtVersato)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 212)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Acconto/Abbuono operazione corrente"
        '
        'btnAbbuono
        '
        Me.btnAbbuono.BackColor = System.Drawing.SystemColors.Control
        Me.btnAbbuono.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAbbuono.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbuono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbuono.Image = CType(resources.GetObject("btnAbbuono.Image"), System.Drawing.Image)
        Me.btnAbbuono.Location = New System.Drawing.Point(152, 112)
        Me.btnAbbuono.Name = "btnAbbuono"
        Me.btnAbbuono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAbbuono.Size = New System.Drawing.Size(159, 42)
        Me.btnAbbuono.TabIndex = 10
        Me.btnAbbuono.Text = "Abbuono"
        Me.btnAbbuono.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAbbuono.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbuono.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(6, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(79, 15)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Abbuono €:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAbbuono
        '
        Me.txtAbbuono.AcceptsReturn = True
        Me.txtAbbuono.BackColor = System.Drawing.SystemColors.Window
        Me.txtAbbuono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAbbuono.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbbuono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAbbuono.Location = New System.Drawing.Point(9, 127)
        Me.txtAbbuono.MaxLength = 0
        Me.txtAbbuono.Name = "txtAbbuono"
        Me.txtAbbuono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAbbuono.Size = New System.Drawing.Size(133, 26)
        Me.txtAbbuono.TabIndex = 9
        Me.txtAbbuono.Text = "0,00"
        '
        'dtAcconto
        '
        Me.dtAcconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtAcconto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAcconto.Location = New System.Drawing.Point(60, 27)
        Me.dtAcconto.Name = "dtAcconto"
        Me.dtAcconto.Size = New System.Drawing.Size(142, 26)
        Me.dtAcconto.TabIndex = 1
        '
        '_cmdSceltaConferma_0
        '
        Me._cmdSceltaConferma_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaConferma_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaConferma_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaConferma_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaConferma_0.Image = CType(resources.GetObject("_cmdSceltaConferma_0.Image"), System.Drawing.Image)
        Me._cmdSceltaConferma_0.Location = New System.Drawing.Point(152, 162)
        Me._cmdSceltaConferma_0.Name = "_cmdSceltaConferma_0"
        Me._cmdSceltaConferma_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaConferma_0.Size = New System.Drawing.Size(159, 42)
        Me._cmdSceltaConferma_0.TabIndex = 5
        Me._cmdSceltaConferma_0.Text = "Versa acconto"
        Me._cmdSceltaConferma_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaConferma_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdSceltaConferma_0.UseVisualStyleBackColor = True
        '
        'chkOraAutomatica
        '
        Me.chkOraAutomatica.BackColor = System.Drawing.Color.Transparent
        Me.chkOraAutomatica.Checked = True
        Me.chkOraAutomatica.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOraAutomatica.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOraAutomatica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOraAutomatica.Location = New System.Drawing.Point(152, 66)
        Me.chkOraAutomatica.Name = "chkOraAutomatica"
        Me.chkOraAutomatica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOraAutomatica.Size = New System.Drawing.Size(111, 23)
        Me.chkOraAutomatica.TabIndex = 3
        Me.chkOraAutomatica.Text = "Automatica"
        Me.chkOraAutomatica.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Acconto €:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOra
        '
        Me.txtOra.AcceptsReturn = True
        Me.txtOra.BackColor = System.Drawing.SystemColors.Window
        Me.txtOra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOra.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOra.Location = New System.Drawing.Point(60, 62)
        Me.txtOra.MaxLength = 0
        Me.txtOra.Name = "txtOra"
        Me.txtOra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOra.Size = New System.Drawing.Size(82, 26)
        Me.txtOra.TabIndex = 2
        Me.txtOra.Text = "12.05.05"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(17, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Ora:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(9, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Data:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVersato
        '
        Me.txtVersato.AcceptsReturn = True
        Me.txtVersato.BackColor = System.Drawing.SystemColors.Window
        Me.txtVersato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVersato.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVersato.Location = New System.Drawing.Point(9, 178)
        Me.txtVersato.MaxLength = 0
        Me.txtVersato.Name = "txtVersato"
        Me.txtVersato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVersato.Size = New System.Drawing.Size(133, 26)
        Me.txtVersato.TabIndex = 4
        Me.txtVersato.Text = "0,00"
        '
        'lblProgGestione
        '
        Me.lblProgGestione.AutoSize = True
        Me.lblProgGestione.BackColor = System.Drawing.Color.Transparent
        Me.lblProgGestione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProgGestione.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgGestione.ForeColor = System.Drawing.Color.Red
        Me.lblProgGestione.Location = New System.Drawing.Point(126, 67)
        Me.lblProgGestione.Name = "lblProgGestione"
        Me.lblProgGestione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgGestione.Size = New System.Drawing.Size(15, 20)
        Me.lblProgGestione.TabIndex = 12
        Me.lblProgGestione.Text = "-"
        Me.lblProgGestione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(9, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(111, 15)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Conto relativo a:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(160, 30)
        Me.TabControl1.Location = New System.Drawing.Point(12, 339)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(796, 217)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.msMovimenti)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(788, 179)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Operazione corrente"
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msMovimenti.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.msMovimenti.RowHeadersVisible = False
        Me.msMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msMovimenti.Size = New System.Drawing.Size(782, 173)
        Me.msMovimenti.TabIndex = 28
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.msRiepilogo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(788, 179)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dettagli operazione"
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msRiepilogo.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.msRiepilogo.RowHeadersVisible = False
        Me.msRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msRiepilogo.Size = New System.Drawing.Size(782, 173)
        Me.msRiepilogo.TabIndex = 28
        '
        'frmAcconti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(820, 568)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblProgGestione)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcconti"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONTO"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtAcconto As System.Windows.Forms.DateTimePicker
    Friend WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents lblAbbuono As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents btnAbbuono As System.Windows.Forms.Button
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents txtAbbuono As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lblAbbuonoParz As System.Windows.Forms.Label
    Friend WithEvents msRiepilogo As System.Windows.Forms.DataGridView
    Friend WithEvents msMovimenti As System.Windows.Forms.DataGridView
#End Region
End Class
