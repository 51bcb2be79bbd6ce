<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
	Public WithEvents _mnuFileItem_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFileItem_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_5 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_8 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuArchivioItem_10 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuArchivio As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuListinoItem_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuListinoItem_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuListino As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuStrumentiItem_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuStrumentiItem_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuStrumenti As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAboutItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents _toolMain_Button4 As System.Windows.Forms.ToolStripButton
	Public WithEvents _toolMain_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents _toolMain_Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents _toolMain_Button8 As System.Windows.Forms.ToolStripButton
	Public WithEvents _toolMain_Button10 As System.Windows.Forms.ToolStripButton
	Public WithEvents _toolMain_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents toolMain As System.Windows.Forms.ToolStrip
    Public WithEvents timerOra As System.Windows.Forms.Timer
    Public WithEvents imgLstApp As System.Windows.Forms.ImageList
    Public WithEvents imgTool As System.Windows.Forms.ImageList
	Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuInserimentoLicenza As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuArchivioItem_12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuArchivioItem_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents GestioneAttivitàCorsiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestioneAlloggiatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestioneImpronteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripDownApplicazioni As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PeriodoDiValiditàDeiListiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SoftCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuArchivio = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_8 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_12 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_10 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_13 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuArchivioItem_5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuListino = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuListinoItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.PeriodoDiValiditàDeiListiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuListinoItem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStrumenti = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuStrumentiItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuStrumentiItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAboutItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInserimentoLicenza = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.toolMain = New System.Windows.Forms.ToolStrip
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.toolStripDownApplicazioni = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me._toolMain_Button6 = New System.Windows.Forms.ToolStripButton
        Me._toolMain_Button8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me._toolMain_Button10 = New System.Windows.Forms.ToolStripButton
        Me._toolMain_Button7 = New System.Windows.Forms.ToolStripButton
        Me._toolMain_Button4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.GestioneAttivitàCorsiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GestioneAlloggiatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GestioneImpronteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoftCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._toolMain_Button11 = New System.Windows.Forms.ToolStripButton
        Me.timerOra = New System.Windows.Forms.Timer(Me.components)
        Me.imgLstApp = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New Calrara.TabControl
        Me.toolMain.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Articolo:"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFileItem_0, Me._mnuFileItem_1})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        '_mnuFileItem_0
        '
        Me._mnuFileItem_0.Name = "_mnuFileItem_0"
        Me._mnuFileItem_0.Size = New System.Drawing.Size(155, 22)
        Me._mnuFileItem_0.Text = "&Cambia utente"
        '
        '_mnuFileItem_1
        '
        Me._mnuFileItem_1.Name = "_mnuFileItem_1"
        Me._mnuFileItem_1.Size = New System.Drawing.Size(155, 22)
        Me._mnuFileItem_1.Text = "&Esci"
        '
        'mnuArchivio
        '
        Me.mnuArchivio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuArchivioItem_2, Me._mnuArchivioItem_0, Me._mnuArchivioItem_1, Me._mnuArchivioItem_8, Me._mnuArchivioItem_12, Me._mnuArchivioItem_10, Me._mnuArchivioItem_13, Me._mnuArchivioItem_5})
        Me.mnuArchivio.Name = "mnuArchivio"
        Me.mnuArchivio.Size = New System.Drawing.Size(57, 20)
        Me.mnuArchivio.Text = "&Archivio"
        '
        '_mnuArchivioItem_2
        '
        Me._mnuArchivioItem_2.Name = "_mnuArchivioItem_2"
        Me._mnuArchivioItem_2.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_2.Text = "&Articoli"
        '
        '_mnuArchivioItem_0
        '
        Me._mnuArchivioItem_0.Name = "_mnuArchivioItem_0"
        Me._mnuArchivioItem_0.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_0.Text = "&Clienti"
        '
        '_mnuArchivioItem_1
        '
        Me._mnuArchivioItem_1.Name = "_mnuArchivioItem_1"
        Me._mnuArchivioItem_1.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_1.Text = "&Dipendenti"
        '
        '_mnuArchivioItem_8
        '
        Me._mnuArchivioItem_8.Name = "_mnuArchivioItem_8"
        Me._mnuArchivioItem_8.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_8.Text = "&Ingressi"
        '
        '_mnuArchivioItem_12
        '
        Me._mnuArchivioItem_12.Name = "_mnuArchivioItem_12"
        Me._mnuArchivioItem_12.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_12.Text = "Mappa prenotazioni"
        '
        '_mnuArchivioItem_10
        '
        Me._mnuArchivioItem_10.Name = "_mnuArchivioItem_10"
        Me._mnuArchivioItem_10.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_10.Text = "&Movimenti contabili"
        '
        '_mnuArchivioItem_13
        '
        Me._mnuArchivioItem_13.Name = "_mnuArchivioItem_13"
        Me._mnuArchivioItem_13.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_13.Text = "Noleggi"
        '
        '_mnuArchivioItem_5
        '
        Me._mnuArchivioItem_5.Name = "_mnuArchivioItem_5"
        Me._mnuArchivioItem_5.Size = New System.Drawing.Size(179, 22)
        Me._mnuArchivioItem_5.Text = "&Settori"
        '
        'mnuListino
        '
        Me.mnuListino.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuListinoItem_0, Me.PeriodoDiValiditàDeiListiniToolStripMenuItem, Me._mnuListinoItem_2})
        Me.mnuListino.Name = "mnuListino"
        Me.mnuListino.Size = New System.Drawing.Size(49, 20)
        Me.mnuListino.Text = "&Listino"
        '
        '_mnuListinoItem_0
        '
        Me._mnuListinoItem_0.Name = "_mnuListinoItem_0"
        Me._mnuListinoItem_0.Size = New System.Drawing.Size(254, 22)
        Me._mnuListinoItem_0.Text = "&Listino prezzi"
        '
        'PeriodoDiValiditàDeiListiniToolStripMenuItem
        '
        Me.PeriodoDiValiditàDeiListiniToolStripMenuItem.Name = "PeriodoDiValiditàDeiListiniToolStripMenuItem"
        Me.PeriodoDiValiditàDeiListiniToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.PeriodoDiValiditàDeiListiniToolStripMenuItem.Text = "P&eriodo di validità dei listini"
        '
        '_mnuListinoItem_2
        '
        Me._mnuListinoItem_2.Name = "_mnuListinoItem_2"
        Me._mnuListinoItem_2.Size = New System.Drawing.Size(254, 22)
        Me._mnuListinoItem_2.Text = "&Associazione listini 'speciali' ai clienti"
        '
        'mnuStrumenti
        '
        Me.mnuStrumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuStrumentiItem_0, Me._mnuStrumentiItem_1})
        Me.mnuStrumenti.Name = "mnuStrumenti"
        Me.mnuStrumenti.Size = New System.Drawing.Size(65, 20)
        Me.mnuStrumenti.Text = "&Strumenti"
        '
        '_mnuStrumentiItem_0
        '
        Me._mnuStrumentiItem_0.Name = "_mnuStrumentiItem_0"
        Me._mnuStrumentiItem_0.Size = New System.Drawing.Size(192, 22)
        Me._mnuStrumentiItem_0.Text = "&Disegna mappa articoli"
        '
        '_mnuStrumentiItem_1
        '
        Me._mnuStrumentiItem_1.Name = "_mnuStrumentiItem_1"
        Me._mnuStrumentiItem_1.Size = New System.Drawing.Size(192, 22)
        Me._mnuStrumentiItem_1.Text = "&Configurazione"
        '
        'mnuAbout
        '
        Me.mnuAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAboutItem, Me.mnuInserimentoLicenza})
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(24, 20)
        Me.mnuAbout.Text = "&?"
        '
        'mnuAboutItem
        '
        Me.mnuAboutItem.Name = "mnuAboutItem"
        Me.mnuAboutItem.Size = New System.Drawing.Size(272, 22)
        Me.mnuAboutItem.Text = "&Informazioni su Calrara"
        '
        'mnuInserimentoLicenza
        '
        Me.mnuInserimentoLicenza.Name = "mnuInserimentoLicenza"
        Me.mnuInserimentoLicenza.Size = New System.Drawing.Size(272, 22)
        Me.mnuInserimentoLicenza.Text = "Inserimento codice licenza del prodotto"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'toolMain
        '
        Me.toolMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolMain.GripMargin = New System.Windows.Forms.Padding(0)
        Me.toolMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolMain.ImageList = Me.imgTool
        Me.toolMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripDownApplicazioni, Me.ToolStripSeparator1, Me._toolMain_Button6, Me._toolMain_Button8, Me.ToolStripButton2, Me._toolMain_Button10, Me._toolMain_Button7, Me._toolMain_Button4, Me.ToolStripSplitButton1, Me._toolMain_Button11})
        Me.toolMain.Location = New System.Drawing.Point(0, 24)
        Me.toolMain.Name = "toolMain"
        Me.toolMain.Padding = New System.Windows.Forms.Padding(0)
        Me.toolMain.Size = New System.Drawing.Size(992, 39)
        Me.toolMain.TabIndex = 26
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
        Me.imgTool.Images.SetKeyName(10, "")
        '
        'toolStripDownApplicazioni
        '
        Me.toolStripDownApplicazioni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripDownApplicazioni.Image = CType(resources.GetObject("toolStripDownApplicazioni.Image"), System.Drawing.Image)
        Me.toolStripDownApplicazioni.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolStripDownApplicazioni.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStripDownApplicazioni.Name = "toolStripDownApplicazioni"
        Me.toolStripDownApplicazioni.Size = New System.Drawing.Size(29, 36)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        '_toolMain_Button6
        '
        Me._toolMain_Button6.Image = CType(resources.GetObject("_toolMain_Button6.Image"), System.Drawing.Image)
        Me._toolMain_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button6.Name = "_toolMain_Button6"
        Me._toolMain_Button6.Size = New System.Drawing.Size(72, 36)
        Me._toolMain_Button6.Tag = "clienti"
        Me._toolMain_Button6.Text = "Clienti"
        '
        '_toolMain_Button8
        '
        Me._toolMain_Button8.Image = CType(resources.GetObject("_toolMain_Button8.Image"), System.Drawing.Image)
        Me._toolMain_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button8.Name = "_toolMain_Button8"
        Me._toolMain_Button8.Size = New System.Drawing.Size(83, 36)
        Me._toolMain_Button8.Tag = "mappaprenotazioni"
        Me._toolMain_Button8.Text = "Planning"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(103, 36)
        Me.ToolStripButton2.Tag = "scadenze"
        Me.ToolStripButton2.Text = "Scadenziario"
        '
        '_toolMain_Button10
        '
        Me._toolMain_Button10.Image = CType(resources.GetObject("_toolMain_Button10.Image"), System.Drawing.Image)
        Me._toolMain_Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button10.Name = "_toolMain_Button10"
        Me._toolMain_Button10.Size = New System.Drawing.Size(91, 36)
        Me._toolMain_Button10.Tag = "movimenti"
        Me._toolMain_Button10.Text = "Movimenti"
        '
        '_toolMain_Button7
        '
        Me._toolMain_Button7.Image = CType(resources.GetObject("_toolMain_Button7.Image"), System.Drawing.Image)
        Me._toolMain_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button7.Name = "_toolMain_Button7"
        Me._toolMain_Button7.Size = New System.Drawing.Size(85, 36)
        Me._toolMain_Button7.Tag = "ingresso"
        Me._toolMain_Button7.Text = "Ingresso"
        '
        '_toolMain_Button4
        '
        Me._toolMain_Button4.Image = CType(resources.GetObject("_toolMain_Button4.Image"), System.Drawing.Image)
        Me._toolMain_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button4.Name = "_toolMain_Button4"
        Me._toolMain_Button4.Size = New System.Drawing.Size(78, 36)
        Me._toolMain_Button4.Tag = "noleggi"
        Me._toolMain_Button4.Text = "Noleggi"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestioneAttivitàCorsiToolStripMenuItem, Me.GestioneAlloggiatiToolStripMenuItem, Me.GestioneImpronteToolStripMenuItem, Me.SoftCardToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(131, 36)
        Me.ToolStripSplitButton1.Text = "Moduli aggiuntivi"
        '
        'GestioneAttivitàCorsiToolStripMenuItem
        '
        Me.GestioneAttivitàCorsiToolStripMenuItem.Image = CType(resources.GetObject("GestioneAttivitàCorsiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GestioneAttivitàCorsiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GestioneAttivitàCorsiToolStripMenuItem.Name = "GestioneAttivitàCorsiToolStripMenuItem"
        Me.GestioneAttivitàCorsiToolStripMenuItem.Size = New System.Drawing.Size(215, 38)
        Me.GestioneAttivitàCorsiToolStripMenuItem.Text = "Gestione Attività / Corsi"
        '
        'GestioneAlloggiatiToolStripMenuItem
        '
        Me.GestioneAlloggiatiToolStripMenuItem.Image = CType(resources.GetObject("GestioneAlloggiatiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GestioneAlloggiatiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GestioneAlloggiatiToolStripMenuItem.Name = "GestioneAlloggiatiToolStripMenuItem"
        Me.GestioneAlloggiatiToolStripMenuItem.Size = New System.Drawing.Size(215, 38)
        Me.GestioneAlloggiatiToolStripMenuItem.Text = "Gestione Alloggiati"
        '
        'GestioneImpronteToolStripMenuItem
        '
        Me.GestioneImpronteToolStripMenuItem.Image = CType(resources.GetObject("GestioneImpronteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GestioneImpronteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GestioneImpronteToolStripMenuItem.Name = "GestioneImpronteToolStripMenuItem"
        Me.GestioneImpronteToolStripMenuItem.Size = New System.Drawing.Size(215, 38)
        Me.GestioneImpronteToolStripMenuItem.Text = "Gestione Impronte"
        '
        'SoftCardToolStripMenuItem
        '
        Me.SoftCardToolStripMenuItem.Image = CType(resources.GetObject("SoftCardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SoftCardToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SoftCardToolStripMenuItem.Name = "SoftCardToolStripMenuItem"
        Me.SoftCardToolStripMenuItem.Size = New System.Drawing.Size(215, 38)
        Me.SoftCardToolStripMenuItem.Text = "SoftCard"
        '
        '_toolMain_Button11
        '
        Me._toolMain_Button11.Image = CType(resources.GetObject("_toolMain_Button11.Image"), System.Drawing.Image)
        Me._toolMain_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._toolMain_Button11.Name = "_toolMain_Button11"
        Me._toolMain_Button11.Size = New System.Drawing.Size(61, 36)
        Me._toolMain_Button11.Tag = "esci"
        Me._toolMain_Button11.Text = "Esci"
        '
        'timerOra
        '
        Me.timerOra.Interval = 1000
        '
        'imgLstApp
        '
        Me.imgLstApp.ImageStream = CType(resources.GetObject("imgLstApp.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstApp.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgLstApp.Images.SetKeyName(0, "")
        Me.imgLstApp.Images.SetKeyName(1, "")
        Me.imgLstApp.Images.SetKeyName(2, "")
        Me.imgLstApp.Images.SetKeyName(3, "")
        Me.imgLstApp.Images.SetKeyName(4, "")
        Me.imgLstApp.Images.SetKeyName(5, "")
        Me.imgLstApp.Images.SetKeyName(6, "")
        Me.imgLstApp.Images.SetKeyName(7, "base.jpg")
        Me.imgLstApp.Images.SetKeyName(8, "")
        Me.imgLstApp.Images.SetKeyName(9, "")
        Me.imgLstApp.Images.SetKeyName(10, "")
        Me.imgLstApp.Images.SetKeyName(11, "")
        Me.imgLstApp.Images.SetKeyName(12, "")
        Me.imgLstApp.Images.SetKeyName(13, "")
        Me.imgLstApp.Images.SetKeyName(14, "")
        Me.imgLstApp.Images.SetKeyName(15, "basedisab.jpg")
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuArchivio, Me.mnuListino, Me.mnuStrumenti, Me.mnuAbout})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(9, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(992, 24)
        Me.MainMenu1.TabIndex = 78
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(883, 343)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = Calrara.TabControl.TabAlignment.Top
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.AutoScroll = True
        Me.TabControl1.BackColor = System.Drawing.Color.AliceBlue
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(-1, 66)
        Me.TabControl1.MenuRenderer = Nothing
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(995, 602)
        Me.TabControl1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.TabControl1.TabBorderEnhanceWeight = Calrara.TabControl.Weight.Medium
        Me.TabControl1.TabCloseButtonImage = Nothing
        Me.TabControl1.TabCloseButtonImageDisabled = Nothing
        Me.TabControl1.TabCloseButtonImageHot = Nothing
        Me.TabControl1.TabIndex = 109
        Me.TabControl1.TabsDirection = Calrara.TabControl.FlowDirection.LeftToRight
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(992, 666)
        Me.Controls.Add(Me.toolMain)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(5, 50)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CALRARA"
        Me.toolMain.ResumeLayout(False)
        Me.toolMain.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
