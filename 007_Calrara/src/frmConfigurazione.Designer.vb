<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigurazione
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
    Public WithEvents cmdSceltaSalva As System.Windows.Forms.Button
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public commdlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents cmdSceltaRipristina As System.Windows.Forms.Button
    Public WithEvents cmdSceltaChiudi As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigurazione))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSceltaSalva = New System.Windows.Forms.Button()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.commdlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cmdSceltaRipristina = New System.Windows.Forms.Button()
        Me.cmdSceltaChiudi = New System.Windows.Forms.Button()
        Me._txtIntestazioneAzienda_0 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_1 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_2 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_3 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_4 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_5 = New System.Windows.Forms.TextBox()
        Me._txtIntestazioneAzienda_6 = New System.Windows.Forms.TextBox()
        Me.panDatabase1 = New System.Windows.Forms.Panel()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.rdDatabaseReteNoChange = New System.Windows.Forms.RadioButton()
        Me.rdDatabaseLocaliNoChange = New System.Windows.Forms.RadioButton()
        Me.grpPathDatabaseRete = New System.Windows.Forms.GroupBox()
        Me.btnCambiaDatabaseRete = New System.Windows.Forms.Button()
        Me.txtPathDatabaseRete = New System.Windows.Forms.TextBox()
        Me.panUtenti2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkAmministratore = New System.Windows.Forms.CheckBox()
        Me.chkAbilitato = New System.Windows.Forms.CheckBox()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lstUtenteGestione = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbNomeUtente = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNomeUtenteVisualizzato = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPasswordUtente = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lstUtenti = New System.Windows.Forms.ListView()
        Me._lstUtenti_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._lstUtenti_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._lstUtenti_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._lstUtenti_ColumnHeader_6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._lstUtenti_ColumnHeader_4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._lstUtenti_ColumnHeader_5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.panPassword3 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtConfermaNuovaPassword = New System.Windows.Forms.TextBox()
        Me.txtNomeUtenteConnesso = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSceltaSalvaDatiAccesso = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPasswordUtenteConnesso = New System.Windows.Forms.TextBox()
        Me.txtNuovaPassword = New System.Windows.Forms.TextBox()
        Me.panIntestazioneStampe4 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmdRicercaSfogliaLogo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.panApplicazioni5 = New System.Windows.Forms.Panel()
        Me.cmdRicercaCambiaOrario = New System.Windows.Forms.Button()
        Me.txtImgSfondo = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRicercaSfoglia = New System.Windows.Forms.Button()
        Me.cmbGestioni = New fgen.clsMyCombo()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.picSfondoMappa = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblOraAlle = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblOraDalle = New System.Windows.Forms.Label()
        Me.flpMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.menuDatabase = New System.Windows.Forms.RadioButton()
        Me.menuUtenti = New System.Windows.Forms.RadioButton()
        Me.menuCambioPassword = New System.Windows.Forms.RadioButton()
        Me.menuIntestazioneStampe = New System.Windows.Forms.RadioButton()
        Me.menuApplicazioni = New System.Windows.Forms.RadioButton()
        Me.panContainer = New System.Windows.Forms.Panel()
        Me.panDatabase1.SuspendLayout()
        Me.grpPathDatabaseRete.SuspendLayout()
        Me.panUtenti2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.panPassword3.SuspendLayout()
        Me.panIntestazioneStampe4.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panApplicazioni5.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.picSfondoMappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpMenu.SuspendLayout()
        Me.panContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSceltaSalva
        '
        Me.cmdSceltaSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaSalva.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSceltaSalva.ImageIndex = 2
        Me.cmdSceltaSalva.ImageList = Me.imgTool
        Me.cmdSceltaSalva.Location = New System.Drawing.Point(188, 416)
        Me.cmdSceltaSalva.Name = "cmdSceltaSalva"
        Me.cmdSceltaSalva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaSalva.Size = New System.Drawing.Size(219, 52)
        Me.cmdSceltaSalva.TabIndex = 32
        Me.cmdSceltaSalva.Text = "Salva configurazione"
        Me.cmdSceltaSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaSalva.UseVisualStyleBackColor = True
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
        'cmdSceltaRipristina
        '
        Me.cmdSceltaRipristina.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaRipristina.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaRipristina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaRipristina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaRipristina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaRipristina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSceltaRipristina.ImageIndex = 3
        Me.cmdSceltaRipristina.ImageList = Me.imgTool
        Me.cmdSceltaRipristina.Location = New System.Drawing.Point(406, 416)
        Me.cmdSceltaRipristina.Name = "cmdSceltaRipristina"
        Me.cmdSceltaRipristina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaRipristina.Size = New System.Drawing.Size(187, 52)
        Me.cmdSceltaRipristina.TabIndex = 33
        Me.cmdSceltaRipristina.Text = "Annulla modifiche"
        Me.cmdSceltaRipristina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaRipristina.UseVisualStyleBackColor = True
        '
        'cmdSceltaChiudi
        '
        Me.cmdSceltaChiudi.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaChiudi.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSceltaChiudi.ImageIndex = 5
        Me.cmdSceltaChiudi.ImageList = Me.imgTool
        Me.cmdSceltaChiudi.Location = New System.Drawing.Point(592, 416)
        Me.cmdSceltaChiudi.Name = "cmdSceltaChiudi"
        Me.cmdSceltaChiudi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaChiudi.Size = New System.Drawing.Size(172, 52)
        Me.cmdSceltaChiudi.TabIndex = 34
        Me.cmdSceltaChiudi.Text = "Chiudi finestra"
        Me.cmdSceltaChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaChiudi.UseVisualStyleBackColor = True
        '
        '_txtIntestazioneAzienda_0
        '
        Me._txtIntestazioneAzienda_0.AcceptsReturn = True
        Me._txtIntestazioneAzienda_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_0.Location = New System.Drawing.Point(169, 38)
        Me._txtIntestazioneAzienda_0.MaxLength = 0
        Me._txtIntestazioneAzienda_0.Name = "_txtIntestazioneAzienda_0"
        Me._txtIntestazioneAzienda_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_0.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_0.TabIndex = 24
        '
        '_txtIntestazioneAzienda_1
        '
        Me._txtIntestazioneAzienda_1.AcceptsReturn = True
        Me._txtIntestazioneAzienda_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_1.Location = New System.Drawing.Point(169, 64)
        Me._txtIntestazioneAzienda_1.MaxLength = 0
        Me._txtIntestazioneAzienda_1.Name = "_txtIntestazioneAzienda_1"
        Me._txtIntestazioneAzienda_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_1.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_1.TabIndex = 25
        '
        '_txtIntestazioneAzienda_2
        '
        Me._txtIntestazioneAzienda_2.AcceptsReturn = True
        Me._txtIntestazioneAzienda_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_2.Location = New System.Drawing.Point(169, 90)
        Me._txtIntestazioneAzienda_2.MaxLength = 0
        Me._txtIntestazioneAzienda_2.Name = "_txtIntestazioneAzienda_2"
        Me._txtIntestazioneAzienda_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_2.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_2.TabIndex = 26
        '
        '_txtIntestazioneAzienda_3
        '
        Me._txtIntestazioneAzienda_3.AcceptsReturn = True
        Me._txtIntestazioneAzienda_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_3.Location = New System.Drawing.Point(169, 116)
        Me._txtIntestazioneAzienda_3.MaxLength = 0
        Me._txtIntestazioneAzienda_3.Name = "_txtIntestazioneAzienda_3"
        Me._txtIntestazioneAzienda_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_3.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_3.TabIndex = 27
        '
        '_txtIntestazioneAzienda_4
        '
        Me._txtIntestazioneAzienda_4.AcceptsReturn = True
        Me._txtIntestazioneAzienda_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_4.Location = New System.Drawing.Point(169, 142)
        Me._txtIntestazioneAzienda_4.MaxLength = 0
        Me._txtIntestazioneAzienda_4.Name = "_txtIntestazioneAzienda_4"
        Me._txtIntestazioneAzienda_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_4.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_4.TabIndex = 28
        '
        '_txtIntestazioneAzienda_5
        '
        Me._txtIntestazioneAzienda_5.AcceptsReturn = True
        Me._txtIntestazioneAzienda_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_5.Location = New System.Drawing.Point(169, 168)
        Me._txtIntestazioneAzienda_5.MaxLength = 0
        Me._txtIntestazioneAzienda_5.Name = "_txtIntestazioneAzienda_5"
        Me._txtIntestazioneAzienda_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_5.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_5.TabIndex = 29
        '
        '_txtIntestazioneAzienda_6
        '
        Me._txtIntestazioneAzienda_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtIntestazioneAzienda_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIntestazioneAzienda_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIntestazioneAzienda_6.Location = New System.Drawing.Point(169, 326)
        Me._txtIntestazioneAzienda_6.MaxLength = 0
        Me._txtIntestazioneAzienda_6.Name = "_txtIntestazioneAzienda_6"
        Me._txtIntestazioneAzienda_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIntestazioneAzienda_6.Size = New System.Drawing.Size(241, 21)
        Me._txtIntestazioneAzienda_6.TabIndex = 30
        '
        'panDatabase1
        '
        Me.panDatabase1.AutoScroll = True
        Me.panDatabase1.BackColor = System.Drawing.Color.Transparent
        Me.panDatabase1.Controls.Add(Me.btnBackup)
        Me.panDatabase1.Controls.Add(Me.rdDatabaseReteNoChange)
        Me.panDatabase1.Controls.Add(Me.rdDatabaseLocaliNoChange)
        Me.panDatabase1.Controls.Add(Me.grpPathDatabaseRete)
        Me.panDatabase1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDatabase1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panDatabase1.Location = New System.Drawing.Point(0, 0)
        Me.panDatabase1.Name = "panDatabase1"
        Me.panDatabase1.Size = New System.Drawing.Size(576, 410)
        Me.panDatabase1.TabIndex = 62
        '
        'btnBackup
        '
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackup.Location = New System.Drawing.Point(56, 55)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(419, 56)
        Me.btnBackup.TabIndex = 161
        Me.btnBackup.Text = "Backup / Ripristino / Condivisione dei database di questo computer"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'rdDatabaseReteNoChange
        '
        Me.rdDatabaseReteNoChange.AutoSize = True
        Me.rdDatabaseReteNoChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDatabaseReteNoChange.Location = New System.Drawing.Point(15, 210)
        Me.rdDatabaseReteNoChange.Name = "rdDatabaseReteNoChange"
        Me.rdDatabaseReteNoChange.Size = New System.Drawing.Size(389, 19)
        Me.rdDatabaseReteNoChange.TabIndex = 160
        Me.rdDatabaseReteNoChange.Text = "Utilizza i database di CALRARA installati su un computer in rete locale"
        Me.rdDatabaseReteNoChange.UseVisualStyleBackColor = True
        '
        'rdDatabaseLocaliNoChange
        '
        Me.rdDatabaseLocaliNoChange.AutoSize = True
        Me.rdDatabaseLocaliNoChange.Checked = True
        Me.rdDatabaseLocaliNoChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDatabaseLocaliNoChange.Location = New System.Drawing.Point(15, 25)
        Me.rdDatabaseLocaliNoChange.Name = "rdDatabaseLocaliNoChange"
        Me.rdDatabaseLocaliNoChange.Size = New System.Drawing.Size(339, 19)
        Me.rdDatabaseLocaliNoChange.TabIndex = 159
        Me.rdDatabaseLocaliNoChange.TabStop = True
        Me.rdDatabaseLocaliNoChange.Text = "Utilizza i database di CALRARA installati su questo computer"
        Me.rdDatabaseLocaliNoChange.UseVisualStyleBackColor = True
        '
        'grpPathDatabaseRete
        '
        Me.grpPathDatabaseRete.Controls.Add(Me.btnCambiaDatabaseRete)
        Me.grpPathDatabaseRete.Controls.Add(Me.txtPathDatabaseRete)
        Me.grpPathDatabaseRete.Location = New System.Drawing.Point(56, 246)
        Me.grpPathDatabaseRete.Name = "grpPathDatabaseRete"
        Me.grpPathDatabaseRete.Size = New System.Drawing.Size(511, 84)
        Me.grpPathDatabaseRete.TabIndex = 158
        Me.grpPathDatabaseRete.TabStop = False
        Me.grpPathDatabaseRete.Text = "Seleziona la cartella di CALRARA in rete:"
        '
        'btnCambiaDatabaseRete
        '
        Me.btnCambiaDatabaseRete.BackColor = System.Drawing.Color.Transparent
        Me.btnCambiaDatabaseRete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiaDatabaseRete.Location = New System.Drawing.Point(425, 34)
        Me.btnCambiaDatabaseRete.Name = "btnCambiaDatabaseRete"
        Me.btnCambiaDatabaseRete.Size = New System.Drawing.Size(80, 29)
        Me.btnCambiaDatabaseRete.TabIndex = 157
        Me.btnCambiaDatabaseRete.Text = "Cambia"
        Me.btnCambiaDatabaseRete.UseVisualStyleBackColor = False
        '
        'txtPathDatabaseRete
        '
        Me.txtPathDatabaseRete.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathDatabaseRete.Location = New System.Drawing.Point(12, 34)
        Me.txtPathDatabaseRete.Name = "txtPathDatabaseRete"
        Me.txtPathDatabaseRete.ReadOnly = True
        Me.txtPathDatabaseRete.Size = New System.Drawing.Size(407, 29)
        Me.txtPathDatabaseRete.TabIndex = 3
        '
        'panUtenti2
        '
        Me.panUtenti2.Controls.Add(Me.Panel5)
        Me.panUtenti2.Controls.Add(Me.Panel6)
        Me.panUtenti2.Location = New System.Drawing.Point(44, 235)
        Me.panUtenti2.Name = "panUtenti2"
        Me.panUtenti2.Size = New System.Drawing.Size(181, 180)
        Me.panUtenti2.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkAmministratore)
        Me.Panel5.Controls.Add(Me.chkAbilitato)
        Me.Panel5.Controls.Add(Me.Toolbar1)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.lstUtenteGestione)
        Me.Panel5.Controls.Add(Me.cmbNomeUtente)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.txtNomeUtenteVisualizzato)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.txtPasswordUtente)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(181, 219)
        Me.Panel5.TabIndex = 51
        '
        'chkAmministratore
        '
        Me.chkAmministratore.AutoSize = True
        Me.chkAmministratore.Location = New System.Drawing.Point(119, 164)
        Me.chkAmministratore.Name = "chkAmministratore"
        Me.chkAmministratore.Size = New System.Drawing.Size(15, 14)
        Me.chkAmministratore.TabIndex = 68
        Me.chkAmministratore.UseVisualStyleBackColor = True
        '
        'chkAbilitato
        '
        Me.chkAbilitato.AutoSize = True
        Me.chkAbilitato.Location = New System.Drawing.Point(119, 136)
        Me.chkAbilitato.Name = "chkAbilitato"
        Me.chkAbilitato.Size = New System.Drawing.Size(15, 14)
        Me.chkAbilitato.TabIndex = 67
        Me.chkAbilitato.UseVisualStyleBackColor = True
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button6})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(181, 56)
        Me.Toolbar1.TabIndex = 13
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 0
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo utente"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageIndex = 2
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button2.Tag = "salva"
        Me._Toolbar1_Button2.Text = "Salva modifiche"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageIndex = 3
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button3.Tag = "annulla"
        Me._Toolbar1_Button3.Text = "Annulla modifiche"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.ImageIndex = 4
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button4.Tag = "elimina"
        Me._Toolbar1_Button4.Text = "Elimina utente"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.Image = CType(resources.GetObject("_Toolbar1_Button6.Image"), System.Drawing.Image)
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button6.Tag = "regole"
        Me._Toolbar1_Button6.Text = "Regole applicate all'ingresso"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(20, 162)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(93, 15)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Amministratore:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(32, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(81, 15)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Nome utente:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstUtenteGestione
        '
        Me.lstUtenteGestione.CheckBoxes = True
        Me.lstUtenteGestione.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstUtenteGestione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUtenteGestione.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstUtenteGestione.Location = New System.Drawing.Point(371, 128)
        Me.lstUtenteGestione.Name = "lstUtenteGestione"
        Me.lstUtenteGestione.Size = New System.Drawing.Size(175, 81)
        Me.lstUtenteGestione.TabIndex = 66
        Me.lstUtenteGestione.UseCompatibleStateImageBehavior = False
        Me.lstUtenteGestione.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 117
        '
        'cmbNomeUtente
        '
        Me.cmbNomeUtente.Location = New System.Drawing.Point(119, 71)
        Me.cmbNomeUtente.Name = "cmbNomeUtente"
        Me.cmbNomeUtente.Size = New System.Drawing.Size(154, 21)
        Me.cmbNomeUtente.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(60, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(53, 15)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Abilitato:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(290, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(75, 15)
        Me.Label14.TabIndex = 62
        Me.Label14.Text = "Descrizione:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNomeUtenteVisualizzato
        '
        Me.txtNomeUtenteVisualizzato.Location = New System.Drawing.Point(371, 71)
        Me.txtNomeUtenteVisualizzato.Name = "txtNomeUtenteVisualizzato"
        Me.txtNomeUtenteVisualizzato.Size = New System.Drawing.Size(175, 21)
        Me.txtNomeUtenteVisualizzato.TabIndex = 61
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(306, 128)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(59, 15)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Gestione:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(377, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(175, 29)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = "(descrizione della postazione utilizzata, es. PC1, Cassa, etc.)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(49, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(64, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Password:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPasswordUtente
        '
        Me.txtPasswordUtente.AcceptsReturn = True
        Me.txtPasswordUtente.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswordUtente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPasswordUtente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPasswordUtente.Location = New System.Drawing.Point(119, 99)
        Me.txtPasswordUtente.MaxLength = 0
        Me.txtPasswordUtente.Name = "txtPasswordUtente"
        Me.txtPasswordUtente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPasswordUtente.Size = New System.Drawing.Size(154, 21)
        Me.txtPasswordUtente.TabIndex = 7
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.lstUtenti)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, -5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(181, 185)
        Me.Panel6.TabIndex = 52
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(3, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 15)
        Me.Label33.TabIndex = 69
        Me.Label33.Text = "Lista utenti"
        '
        'lstUtenti
        '
        Me.lstUtenti.BackColor = System.Drawing.SystemColors.Window
        Me.lstUtenti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstUtenti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lstUtenti_ColumnHeader_1, Me._lstUtenti_ColumnHeader_2, Me._lstUtenti_ColumnHeader_3, Me._lstUtenti_ColumnHeader_6, Me._lstUtenti_ColumnHeader_4, Me._lstUtenti_ColumnHeader_5})
        Me.lstUtenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUtenti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstUtenti.FullRowSelect = True
        Me.lstUtenti.GridLines = True
        Me.lstUtenti.Location = New System.Drawing.Point(3, 29)
        Me.lstUtenti.Name = "lstUtenti"
        Me.lstUtenti.Size = New System.Drawing.Size(569, 153)
        Me.lstUtenti.TabIndex = 13
        Me.lstUtenti.UseCompatibleStateImageBehavior = False
        Me.lstUtenti.View = System.Windows.Forms.View.Details
        '
        '_lstUtenti_ColumnHeader_1
        '
        Me._lstUtenti_ColumnHeader_1.Text = "Cod."
        Me._lstUtenti_ColumnHeader_1.Width = 0
        '
        '_lstUtenti_ColumnHeader_2
        '
        Me._lstUtenti_ColumnHeader_2.Text = "Nome utente"
        Me._lstUtenti_ColumnHeader_2.Width = 156
        '
        '_lstUtenti_ColumnHeader_3
        '
        Me._lstUtenti_ColumnHeader_3.Text = "Password"
        Me._lstUtenti_ColumnHeader_3.Width = 0
        '
        '_lstUtenti_ColumnHeader_6
        '
        Me._lstUtenti_ColumnHeader_6.Text = "Descrizione"
        Me._lstUtenti_ColumnHeader_6.Width = 238
        '
        '_lstUtenti_ColumnHeader_4
        '
        Me._lstUtenti_ColumnHeader_4.Text = "Abilitato"
        Me._lstUtenti_ColumnHeader_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._lstUtenti_ColumnHeader_4.Width = 70
        '
        '_lstUtenti_ColumnHeader_5
        '
        Me._lstUtenti_ColumnHeader_5.Text = "Admin"
        Me._lstUtenti_ColumnHeader_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panPassword3
        '
        Me.panPassword3.Controls.Add(Me.Label37)
        Me.panPassword3.Controls.Add(Me.txtConfermaNuovaPassword)
        Me.panPassword3.Controls.Add(Me.txtNomeUtenteConnesso)
        Me.panPassword3.Controls.Add(Me.Label21)
        Me.panPassword3.Controls.Add(Me.Label2)
        Me.panPassword3.Controls.Add(Me.cmdSceltaSalvaDatiAccesso)
        Me.panPassword3.Controls.Add(Me.Label7)
        Me.panPassword3.Controls.Add(Me.Label6)
        Me.panPassword3.Controls.Add(Me.txtPasswordUtenteConnesso)
        Me.panPassword3.Controls.Add(Me.txtNuovaPassword)
        Me.panPassword3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panPassword3.Location = New System.Drawing.Point(390, 249)
        Me.panPassword3.Name = "panPassword3"
        Me.panPassword3.Size = New System.Drawing.Size(226, 108)
        Me.panPassword3.TabIndex = 25
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(203, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(170, 15)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "Modifica i dati di accesso"
        '
        'txtConfermaNuovaPassword
        '
        Me.txtConfermaNuovaPassword.AcceptsReturn = True
        Me.txtConfermaNuovaPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtConfermaNuovaPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConfermaNuovaPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConfermaNuovaPassword.Location = New System.Drawing.Point(203, 159)
        Me.txtConfermaNuovaPassword.MaxLength = 0
        Me.txtConfermaNuovaPassword.Name = "txtConfermaNuovaPassword"
        Me.txtConfermaNuovaPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConfermaNuovaPassword.Size = New System.Drawing.Size(175, 21)
        Me.txtConfermaNuovaPassword.TabIndex = 38
        '
        'txtNomeUtenteConnesso
        '
        Me.txtNomeUtenteConnesso.AcceptsReturn = True
        Me.txtNomeUtenteConnesso.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeUtenteConnesso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNomeUtenteConnesso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNomeUtenteConnesso.Location = New System.Drawing.Point(203, 52)
        Me.txtNomeUtenteConnesso.MaxLength = 0
        Me.txtNomeUtenteConnesso.Name = "txtNomeUtenteConnesso"
        Me.txtNomeUtenteConnesso.ReadOnly = True
        Me.txtNomeUtenteConnesso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNomeUtenteConnesso.Size = New System.Drawing.Size(175, 21)
        Me.txtNomeUtenteConnesso.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(22, 162)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(172, 15)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Reinserire la nuova password:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(40, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(156, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Inserire la nuova password:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSceltaSalvaDatiAccesso
        '
        Me.cmdSceltaSalvaDatiAccesso.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaSalvaDatiAccesso.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaSalvaDatiAccesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaSalvaDatiAccesso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaSalvaDatiAccesso.Location = New System.Drawing.Point(203, 193)
        Me.cmdSceltaSalvaDatiAccesso.Name = "cmdSceltaSalvaDatiAccesso"
        Me.cmdSceltaSalvaDatiAccesso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaSalvaDatiAccesso.Size = New System.Drawing.Size(175, 31)
        Me.cmdSceltaSalvaDatiAccesso.TabIndex = 17
        Me.cmdSceltaSalvaDatiAccesso.Text = "Salva dati di accesso"
        Me.cmdSceltaSalvaDatiAccesso.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(37, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(160, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Inserire la password attuale:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(116, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 15)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Nome utente:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPasswordUtenteConnesso
        '
        Me.txtPasswordUtenteConnesso.AcceptsReturn = True
        Me.txtPasswordUtenteConnesso.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswordUtenteConnesso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPasswordUtenteConnesso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPasswordUtenteConnesso.Location = New System.Drawing.Point(203, 92)
        Me.txtPasswordUtenteConnesso.MaxLength = 0
        Me.txtPasswordUtenteConnesso.Name = "txtPasswordUtenteConnesso"
        Me.txtPasswordUtenteConnesso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPasswordUtenteConnesso.Size = New System.Drawing.Size(175, 21)
        Me.txtPasswordUtenteConnesso.TabIndex = 15
        '
        'txtNuovaPassword
        '
        Me.txtNuovaPassword.AcceptsReturn = True
        Me.txtNuovaPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtNuovaPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNuovaPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNuovaPassword.Location = New System.Drawing.Point(203, 131)
        Me.txtNuovaPassword.MaxLength = 0
        Me.txtNuovaPassword.Name = "txtNuovaPassword"
        Me.txtNuovaPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNuovaPassword.Size = New System.Drawing.Size(175, 21)
        Me.txtNuovaPassword.TabIndex = 16
        '
        'panIntestazioneStampe4
        '
        Me.panIntestazioneStampe4.Controls.Add(Me.Label38)
        Me.panIntestazioneStampe4.Controls.Add(Me.cmdRicercaSfogliaLogo)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label20)
        Me.panIntestazioneStampe4.Controls.Add(Me.picLogo)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label28)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_0)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label27)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_1)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label26)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_2)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label25)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_3)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label24)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_4)
        Me.panIntestazioneStampe4.Controls.Add(Me.Label23)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_5)
        Me.panIntestazioneStampe4.Controls.Add(Me._txtIntestazioneAzienda_6)
        Me.panIntestazioneStampe4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panIntestazioneStampe4.Location = New System.Drawing.Point(34, 17)
        Me.panIntestazioneStampe4.Name = "panIntestazioneStampe4"
        Me.panIntestazioneStampe4.Size = New System.Drawing.Size(204, 72)
        Me.panIntestazioneStampe4.TabIndex = 27
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(166, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(244, 15)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "Modifica l'intestazione per le stampe"
        '
        'cmdRicercaSfogliaLogo
        '
        Me.cmdRicercaSfogliaLogo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaSfogliaLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaSfogliaLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaSfogliaLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaSfogliaLogo.Location = New System.Drawing.Point(416, 325)
        Me.cmdRicercaSfogliaLogo.Name = "cmdRicercaSfogliaLogo"
        Me.cmdRicercaSfogliaLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaSfogliaLogo.Size = New System.Drawing.Size(63, 25)
        Me.cmdRicercaSfogliaLogo.TabIndex = 31
        Me.cmdRicercaSfogliaLogo.Text = "Sfoglia"
        Me.cmdRicercaSfogliaLogo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(69, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(94, 15)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Nome azienda: "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.SystemColors.Window
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picLogo.Location = New System.Drawing.Point(169, 194)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picLogo.Size = New System.Drawing.Size(241, 126)
        Me.picLogo.TabIndex = 42
        Me.picLogo.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(122, 197)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(41, 15)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "Logo: "
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(97, 171)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(66, 15)
        Me.Label27.TabIndex = 44
        Me.Label27.Text = "Partita Iva: "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(102, 119)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(61, 15)
        Me.Label26.TabIndex = 45
        Me.Label26.Text = "Telefono: "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(130, 145)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(33, 15)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "Fax: "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(59, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(104, 15)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "Città sede legale: "
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(37, 67)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(126, 15)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "Indirizzo sede legale: "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panApplicazioni5
        '
        Me.panApplicazioni5.Controls.Add(Me.cmdRicercaCambiaOrario)
        Me.panApplicazioni5.Controls.Add(Me.txtImgSfondo)
        Me.panApplicazioni5.Controls.Add(Me.Label34)
        Me.panApplicazioni5.Controls.Add(Me.ToolStrip1)
        Me.panApplicazioni5.Controls.Add(Me.cmdRicercaSfoglia)
        Me.panApplicazioni5.Controls.Add(Me.cmbGestioni)
        Me.panApplicazioni5.Controls.Add(Me.Label35)
        Me.panApplicazioni5.Controls.Add(Me.Label36)
        Me.panApplicazioni5.Controls.Add(Me.picSfondoMappa)
        Me.panApplicazioni5.Controls.Add(Me.Label32)
        Me.panApplicazioni5.Controls.Add(Me.lblOraAlle)
        Me.panApplicazioni5.Controls.Add(Me.Label30)
        Me.panApplicazioni5.Controls.Add(Me.lblOraDalle)
        Me.panApplicazioni5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panApplicazioni5.Location = New System.Drawing.Point(27, 123)
        Me.panApplicazioni5.Name = "panApplicazioni5"
        Me.panApplicazioni5.Size = New System.Drawing.Size(153, 83)
        Me.panApplicazioni5.TabIndex = 25
        '
        'cmdRicercaCambiaOrario
        '
        Me.cmdRicercaCambiaOrario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaCambiaOrario.Image = CType(resources.GetObject("cmdRicercaCambiaOrario.Image"), System.Drawing.Image)
        Me.cmdRicercaCambiaOrario.Location = New System.Drawing.Point(268, 143)
        Me.cmdRicercaCambiaOrario.Name = "cmdRicercaCambiaOrario"
        Me.cmdRicercaCambiaOrario.Size = New System.Drawing.Size(172, 44)
        Me.cmdRicercaCambiaOrario.TabIndex = 79
        Me.cmdRicercaCambiaOrario.Text = "Modifica orario"
        Me.cmdRicercaCambiaOrario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaCambiaOrario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaCambiaOrario.UseVisualStyleBackColor = True
        '
        'txtImgSfondo
        '
        Me.txtImgSfondo.BackColor = System.Drawing.Color.White
        Me.txtImgSfondo.Location = New System.Drawing.Point(186, 341)
        Me.txtImgSfondo.Name = "txtImgSfondo"
        Me.txtImgSfondo.ReadOnly = True
        Me.txtImgSfondo.Size = New System.Drawing.Size(254, 21)
        Me.txtImgSfondo.TabIndex = 77
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(74, 344)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(106, 15)
        Me.Label34.TabIndex = 76
        Me.Label34.Text = "Immagine sfondo:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageList = Me.imgTool
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(153, 56)
        Me.ToolStrip1.TabIndex = 13
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.ImageIndex = 2
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(100, 53)
        Me.ToolStripButton2.Tag = "salva"
        Me.ToolStripButton2.Text = "Salva modifiche"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.ImageIndex = 3
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(100, 53)
        Me.ToolStripButton3.Tag = "annulla"
        Me.ToolStripButton3.Text = "Annulla modifiche"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmdRicercaSfoglia
        '
        Me.cmdRicercaSfoglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaSfoglia.Location = New System.Drawing.Point(446, 341)
        Me.cmdRicercaSfoglia.Name = "cmdRicercaSfoglia"
        Me.cmdRicercaSfoglia.Size = New System.Drawing.Size(57, 23)
        Me.cmdRicercaSfoglia.TabIndex = 75
        Me.cmdRicercaSfoglia.Text = "Sfoglia"
        Me.cmdRicercaSfoglia.UseVisualStyleBackColor = True
        '
        'cmbGestioni
        '
        Me.cmbGestioni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGestioni.FormattingEnabled = True
        Me.cmbGestioni.Location = New System.Drawing.Point(186, 102)
        Me.cmbGestioni.Name = "cmbGestioni"
        Me.cmbGestioni.Size = New System.Drawing.Size(254, 23)
        Me.cmbGestioni.TabIndex = 80
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(89, 196)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(91, 15)
        Me.Label35.TabIndex = 74
        Me.Label35.Text = "Sfondo mappa:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(74, 143)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(106, 15)
        Me.Label36.TabIndex = 62
        Me.Label36.Text = "Orario di apertura:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picSfondoMappa
        '
        Me.picSfondoMappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSfondoMappa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSfondoMappa.Location = New System.Drawing.Point(186, 196)
        Me.picSfondoMappa.Name = "picSfondoMappa"
        Me.picSfondoMappa.Size = New System.Drawing.Size(254, 139)
        Me.picSfondoMappa.TabIndex = 73
        Me.picSfondoMappa.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(121, 105)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(59, 15)
        Me.Label32.TabIndex = 65
        Me.Label32.Text = "Gestione:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOraAlle
        '
        Me.lblOraAlle.AutoSize = True
        Me.lblOraAlle.Location = New System.Drawing.Point(183, 171)
        Me.lblOraAlle.Name = "lblOraAlle"
        Me.lblOraAlle.Size = New System.Drawing.Size(12, 15)
        Me.lblOraAlle.TabIndex = 72
        Me.lblOraAlle.Text = "-"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(73, 171)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(107, 15)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "Orario di chiusura:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOraDalle
        '
        Me.lblOraDalle.AutoSize = True
        Me.lblOraDalle.Location = New System.Drawing.Point(183, 143)
        Me.lblOraDalle.Name = "lblOraDalle"
        Me.lblOraDalle.Size = New System.Drawing.Size(12, 15)
        Me.lblOraDalle.TabIndex = 71
        Me.lblOraDalle.Text = "-"
        '
        'flpMenu
        '
        Me.flpMenu.BackColor = System.Drawing.Color.White
        Me.flpMenu.Controls.Add(Me.menuDatabase)
        Me.flpMenu.Controls.Add(Me.menuUtenti)
        Me.flpMenu.Controls.Add(Me.menuCambioPassword)
        Me.flpMenu.Controls.Add(Me.menuIntestazioneStampe)
        Me.flpMenu.Controls.Add(Me.menuApplicazioni)
        Me.flpMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpMenu.Location = New System.Drawing.Point(0, 0)
        Me.flpMenu.Name = "flpMenu"
        Me.flpMenu.Size = New System.Drawing.Size(182, 475)
        Me.flpMenu.TabIndex = 35
        '
        'menuDatabase
        '
        Me.menuDatabase.Appearance = System.Windows.Forms.Appearance.Button
        Me.menuDatabase.FlatAppearance.BorderSize = 0
        Me.menuDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuDatabase.Image = CType(resources.GetObject("menuDatabase.Image"), System.Drawing.Image)
        Me.menuDatabase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuDatabase.Location = New System.Drawing.Point(3, 3)
        Me.menuDatabase.Name = "menuDatabase"
        Me.menuDatabase.Size = New System.Drawing.Size(172, 56)
        Me.menuDatabase.TabIndex = 172
        Me.menuDatabase.Text = "Database"
        Me.menuDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.menuDatabase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.menuDatabase.UseVisualStyleBackColor = True
        '
        'menuUtenti
        '
        Me.menuUtenti.Appearance = System.Windows.Forms.Appearance.Button
        Me.menuUtenti.Checked = True
        Me.menuUtenti.FlatAppearance.BorderSize = 0
        Me.menuUtenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuUtenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuUtenti.Image = CType(resources.GetObject("menuUtenti.Image"), System.Drawing.Image)
        Me.menuUtenti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuUtenti.Location = New System.Drawing.Point(3, 65)
        Me.menuUtenti.Name = "menuUtenti"
        Me.menuUtenti.Size = New System.Drawing.Size(172, 56)
        Me.menuUtenti.TabIndex = 167
        Me.menuUtenti.TabStop = True
        Me.menuUtenti.Text = "Utenti"
        Me.menuUtenti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.menuUtenti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.menuUtenti.UseVisualStyleBackColor = True
        '
        'menuCambioPassword
        '
        Me.menuCambioPassword.Appearance = System.Windows.Forms.Appearance.Button
        Me.menuCambioPassword.FlatAppearance.BorderSize = 0
        Me.menuCambioPassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuCambioPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuCambioPassword.Image = CType(resources.GetObject("menuCambioPassword.Image"), System.Drawing.Image)
        Me.menuCambioPassword.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuCambioPassword.Location = New System.Drawing.Point(3, 127)
        Me.menuCambioPassword.Name = "menuCambioPassword"
        Me.menuCambioPassword.Size = New System.Drawing.Size(172, 56)
        Me.menuCambioPassword.TabIndex = 171
        Me.menuCambioPassword.Text = "Cambio password"
        Me.menuCambioPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.menuCambioPassword.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.menuCambioPassword.UseVisualStyleBackColor = True
        '
        'menuIntestazioneStampe
        '
        Me.menuIntestazioneStampe.Appearance = System.Windows.Forms.Appearance.Button
        Me.menuIntestazioneStampe.FlatAppearance.BorderSize = 0
        Me.menuIntestazioneStampe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuIntestazioneStampe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuIntestazioneStampe.Image = CType(resources.GetObject("menuIntestazioneStampe.Image"), System.Drawing.Image)
        Me.menuIntestazioneStampe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuIntestazioneStampe.Location = New System.Drawing.Point(3, 189)
        Me.menuIntestazioneStampe.Name = "menuIntestazioneStampe"
        Me.menuIntestazioneStampe.Size = New System.Drawing.Size(172, 56)
        Me.menuIntestazioneStampe.TabIndex = 168
        Me.menuIntestazioneStampe.Text = "Intestazione stampe"
        Me.menuIntestazioneStampe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.menuIntestazioneStampe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.menuIntestazioneStampe.UseVisualStyleBackColor = True
        '
        'menuApplicazioni
        '
        Me.menuApplicazioni.Appearance = System.Windows.Forms.Appearance.Button
        Me.menuApplicazioni.FlatAppearance.BorderSize = 0
        Me.menuApplicazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuApplicazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuApplicazioni.Image = CType(resources.GetObject("menuApplicazioni.Image"), System.Drawing.Image)
        Me.menuApplicazioni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuApplicazioni.Location = New System.Drawing.Point(3, 251)
        Me.menuApplicazioni.Name = "menuApplicazioni"
        Me.menuApplicazioni.Size = New System.Drawing.Size(172, 56)
        Me.menuApplicazioni.TabIndex = 170
        Me.menuApplicazioni.Text = "Applicazioni"
        Me.menuApplicazioni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.menuApplicazioni.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.menuApplicazioni.UseVisualStyleBackColor = True
        '
        'panContainer
        '
        Me.panContainer.Controls.Add(Me.panDatabase1)
        Me.panContainer.Controls.Add(Me.panPassword3)
        Me.panContainer.Controls.Add(Me.panUtenti2)
        Me.panContainer.Controls.Add(Me.panApplicazioni5)
        Me.panContainer.Controls.Add(Me.panIntestazioneStampe4)
        Me.panContainer.Location = New System.Drawing.Point(188, 0)
        Me.panContainer.Name = "panContainer"
        Me.panContainer.Size = New System.Drawing.Size(576, 410)
        Me.panContainer.TabIndex = 36
        '
        'frmConfigurazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(776, 475)
        Me.Controls.Add(Me.panContainer)
        Me.Controls.Add(Me.cmdSceltaRipristina)
        Me.Controls.Add(Me.flpMenu)
        Me.Controls.Add(Me.cmdSceltaChiudi)
        Me.Controls.Add(Me.cmdSceltaSalva)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigurazione"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONFIGURAZIONE"
        Me.panDatabase1.ResumeLayout(False)
        Me.panDatabase1.PerformLayout()
        Me.grpPathDatabaseRete.ResumeLayout(False)
        Me.grpPathDatabaseRete.PerformLayout()
        Me.panUtenti2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.panPassword3.ResumeLayout(False)
        Me.panPassword3.PerformLayout()
        Me.panIntestazioneStampe4.ResumeLayout(False)
        Me.panIntestazioneStampe4.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panApplicazioni5.ResumeLayout(False)
        Me.panApplicazioni5.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.picSfondoMappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpMenu.ResumeLayout(False)
        Me.panContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtPasswordUtente As System.Windows.Forms.TextBox
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents cmdSceltaSalvaDatiAccesso As System.Windows.Forms.Button
    Public WithEvents txtNomeUtenteConnesso As System.Windows.Forms.TextBox
    Public WithEvents txtPasswordUtenteConnesso As System.Windows.Forms.TextBox
    Public WithEvents txtNuovaPassword As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmdRicercaSfogliaLogo As System.Windows.Forms.Button
    Public WithEvents picLogo As System.Windows.Forms.PictureBox
    Public WithEvents _txtIntestazioneAzienda_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtIntestazioneAzienda_6 As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbNomeUtente As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeUtenteVisualizzato As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lstUtenteGestione As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lstUtenti As System.Windows.Forms.ListView
    Public WithEvents _lstUtenti_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstUtenti_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstUtenti_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstUtenti_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lstUtenti_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
    Public WithEvents txtConfermaNuovaPassword As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _lstUtenti_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblOraAlle As System.Windows.Forms.Label
    Friend WithEvents lblOraDalle As System.Windows.Forms.Label
    Friend WithEvents picSfondoMappa As System.Windows.Forms.PictureBox
    Public WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmdRicercaSfoglia As System.Windows.Forms.Button
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtImgSfondo As System.Windows.Forms.TextBox
    Friend WithEvents cmdRicercaCambiaOrario As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents panPassword3 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents panIntestazioneStampe4 As System.Windows.Forms.Panel
    Friend WithEvents panApplicazioni5 As System.Windows.Forms.Panel
    Friend WithEvents chkAmministratore As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbilitato As System.Windows.Forms.CheckBox
    Friend WithEvents flpMenu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmbGestioni As fgen.clsMyCombo
    Friend WithEvents panDatabase1 As System.Windows.Forms.Panel
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents rdDatabaseReteNoChange As System.Windows.Forms.RadioButton
    Friend WithEvents rdDatabaseLocaliNoChange As System.Windows.Forms.RadioButton
    Friend WithEvents grpPathDatabaseRete As System.Windows.Forms.GroupBox
    Friend WithEvents btnCambiaDatabaseRete As System.Windows.Forms.Button
    Friend WithEvents txtPathDatabaseRete As System.Windows.Forms.TextBox
    Friend WithEvents panUtenti2 As System.Windows.Forms.Panel
    Friend WithEvents menuDatabase As System.Windows.Forms.RadioButton
    Friend WithEvents menuIntestazioneStampe As System.Windows.Forms.RadioButton
    Friend WithEvents menuUtenti As System.Windows.Forms.RadioButton
    Friend WithEvents menuCambioPassword As System.Windows.Forms.RadioButton
    Friend WithEvents menuApplicazioni As System.Windows.Forms.RadioButton
    Friend WithEvents panContainer As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
#End Region
End Class
