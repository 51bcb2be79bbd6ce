<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMappaPrenotazioni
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
	Public WithEvents lblChiudiSituazione As System.Windows.Forms.Button
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents picG As System.Windows.Forms.PictureBox
	Public WithEvents picD As System.Windows.Forms.PictureBox
	Public WithEvents fraMappa As System.Windows.Forms.Panel
	Public WithEvents dtPeriodo As System.Windows.Forms.DateTimePicker
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMappaPrenotazioni))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.grid = New System.Windows.Forms.DataGridView()
Me.fraMappa = New System.Windows.Forms.Panel()
Me.fraSel2 = New System.Windows.Forms.Label()
Me.fraSel = New System.Windows.Forms.Label()
Me.fraPrenotazione = New System.Windows.Forms.Panel()
Me.lblStatoPrenotazione = New System.Windows.Forms.Label()
Me.cmbNome = New System.Windows.Forms.Label()
Me.lblPrenotazioneAl = New System.Windows.Forms.Label()
Me.lblPrenotazioneDal = New System.Windows.Forms.Label()
Me.Label18 = New System.Windows.Forms.Label()
Me.lblChiudiSituazione = New System.Windows.Forms.Button()
Me.Label7 = New System.Windows.Forms.Label()
Me.Label6 = New System.Windows.Forms.Label()
Me.cmdRicercaDettagliPren = New System.Windows.Forms.Button()
Me.Label5 = New System.Windows.Forms.Label()
Me.Label15 = New System.Windows.Forms.Label()
Me.picG = New System.Windows.Forms.PictureBox()
Me.picD = New System.Windows.Forms.PictureBox()
Me.msMappa = New System.Windows.Forms.DataGridView()
Me.Label9 = New System.Windows.Forms.Label()
Me.lblColSelezionato = New System.Windows.Forms.Label()
Me.Label16 = New System.Windows.Forms.Label()
Me.lblColPrenotazione = New System.Windows.Forms.Label()
Me.Label14 = New System.Windows.Forms.Label()
Me.Label13 = New System.Windows.Forms.Label()
Me.lblColOfferta = New System.Windows.Forms.Label()
Me.lblColLibero = New System.Windows.Forms.Label()
Me.Label8 = New System.Windows.Forms.Label()
Me.dtPeriodo = New System.Windows.Forms.DateTimePicker()
Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
Me.ToolStripButton17 = New System.Windows.Forms.ToolStripDropDownButton()
Me.StampaElencoVisualizzatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.dtPeriodo_1 = New System.Windows.Forms.Label()
Me.lblDalle = New System.Windows.Forms.Label()
Me.lblAlle = New System.Windows.Forms.Label()
Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button()
Me.Label10 = New System.Windows.Forms.Label()
Me.Label1 = New System.Windows.Forms.Label()
Me.dtPeriodo_0 = New System.Windows.Forms.Label()
Me.Label2 = New System.Windows.Forms.Label()
Me.Label12 = New System.Windows.Forms.Label()
Me.lblNAccessorio = New System.Windows.Forms.Label()
Me.cmbFiltro = New fgen.clsMyCombo()
Me.Label11 = New System.Windows.Forms.Label()
Me.GroupBox3 = New System.Windows.Forms.GroupBox()
Me.treeArticoli = New Calrara.clsTreeCategorie()
Me.lblOrdinamentoStampa = New System.Windows.Forms.Label()
Me.cmbOrdinamentoStampa = New fgen.clsMyCombo()
Me.panStampa = New System.Windows.Forms.Panel()
Me.dtStampa = New System.Windows.Forms.DateTimePicker()
Me.Label20 = New System.Windows.Forms.Label()
Me.Label21 = New System.Windows.Forms.Label()
Me.lblChiudiStampa = New System.Windows.Forms.Button()
Me.btnRicercaStampa = New System.Windows.Forms.Button()
CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
Me.fraMappa.SuspendLayout()
Me.fraPrenotazione.SuspendLayout()
CType(Me.picG, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.picD, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.msMappa, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Toolbar1.SuspendLayout()
Me.GroupBox1.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.panStampa.SuspendLayout()
Me.SuspendLayout()
Me.grid.BackgroundColor = System.Drawing.Color.White
Me.grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.grid.Location = New System.Drawing.Point(308, 298)
Me.grid.Name = "grid"
Me.grid.Size = New System.Drawing.Size(77, 36)
Me.grid.TabIndex = 143
Me.grid.Visible = False
'
'fraMappa
'
Me.fraMappa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.fraMappa.BackColor = System.Drawing.SystemColors.Control
Me.fraMappa.Controls.Add(Me.grid)
Me.fraMappa.Controls.Add(Me.fraSel2)
Me.fraMappa.Controls.Add(Me.fraSel)
Me.fraMappa.Controls.Add(Me.fraPrenotazione)
Me.fraMappa.Controls.Add(Me.picG)
Me.fraMappa.Controls.Add(Me.picD)
Me.fraMappa.Controls.Add(Me.msMappa)
Me.fraMappa.Cursor = System.Windows.Forms.Cursors.Default
Me.fraMappa.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraMappa.Location = New System.Drawing.Point(4, 119)
Me.fraMappa.Name = "fraMappa"
Me.fraMappa.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraMappa.Size = New System.Drawing.Size(715, 522)
Me.fraMappa.TabIndex = 12
Me.fraMappa.Text = "Frame3"
'
'fraSel2
'
Me.fraSel2.BackColor = System.Drawing.Color.Red
Me.fraSel2.Location = New System.Drawing.Point(114, 169)
Me.fraSel2.Name = "fraSel2"
Me.fraSel2.Size = New System.Drawing.Size(125, 3)
Me.fraSel2.TabIndex = 29
Me.fraSel2.Visible = False
'
'fraSel
'
Me.fraSel.BackColor = System.Drawing.Color.Blue
Me.fraSel.Location = New System.Drawing.Point(98, 250)
Me.fraSel.Name = "fraSel"
Me.fraSel.Size = New System.Drawing.Size(125, 14)
Me.fraSel.TabIndex = 28
Me.fraSel.Visible = False
'
'fraPrenotazione
'
Me.fraPrenotazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.fraPrenotazione.Controls.Add(Me.lblStatoPrenotazione)
Me.fraPrenotazione.Controls.Add(Me.cmbNome)
Me.fraPrenotazione.Controls.Add(Me.lblPrenotazioneAl)
Me.fraPrenotazione.Controls.Add(Me.lblPrenotazioneDal)
Me.fraPrenotazione.Controls.Add(Me.Label18)
Me.fraPrenotazione.Controls.Add(Me.lblChiudiSituazione)
Me.fraPrenotazione.Controls.Add(Me.Label7)
Me.fraPrenotazione.Controls.Add(Me.Label6)
Me.fraPrenotazione.Controls.Add(Me.cmdRicercaDettagliPren)
Me.fraPrenotazione.Controls.Add(Me.Label5)
Me.fraPrenotazione.Controls.Add(Me.Label15)
Me.fraPrenotazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraPrenotazione.Location = New System.Drawing.Point(288, 54)
Me.fraPrenotazione.Name = "fraPrenotazione"
Me.fraPrenotazione.Size = New System.Drawing.Size(273, 210)
Me.fraPrenotazione.TabIndex = 27
Me.fraPrenotazione.Visible = False
'
'lblStatoPrenotazione
'
Me.lblStatoPrenotazione.ForeColor = System.Drawing.Color.Red
Me.lblStatoPrenotazione.Location = New System.Drawing.Point(63, 116)
Me.lblStatoPrenotazione.Name = "lblStatoPrenotazione"
Me.lblStatoPrenotazione.Size = New System.Drawing.Size(196, 22)
Me.lblStatoPrenotazione.TabIndex = 56
'
'cmbNome
'
Me.cmbNome.ForeColor = System.Drawing.Color.Red
Me.cmbNome.Location = New System.Drawing.Point(63, 71)
Me.cmbNome.Name = "cmbNome"
Me.cmbNome.Size = New System.Drawing.Size(196, 30)
Me.cmbNome.TabIndex = 55
'
'lblPrenotazioneAl
'
Me.lblPrenotazioneAl.AutoSize = True
Me.lblPrenotazioneAl.ForeColor = System.Drawing.Color.Red
Me.lblPrenotazioneAl.Location = New System.Drawing.Point(178, 43)
Me.lblPrenotazioneAl.Name = "lblPrenotazioneAl"
Me.lblPrenotazioneAl.Size = New System.Drawing.Size(11, 13)
Me.lblPrenotazioneAl.TabIndex = 54
Me.lblPrenotazioneAl.Text = "-"
'
'lblPrenotazioneDal
'
Me.lblPrenotazioneDal.AutoSize = True
Me.lblPrenotazioneDal.ForeColor = System.Drawing.Color.Red
Me.lblPrenotazioneDal.Location = New System.Drawing.Point(63, 43)
Me.lblPrenotazioneDal.Name = "lblPrenotazioneDal"
Me.lblPrenotazioneDal.Size = New System.Drawing.Size(11, 13)
Me.lblPrenotazioneDal.TabIndex = 53
Me.lblPrenotazioneDal.Text = "-"
'
'Label18
'
Me.Label18.AutoSize = True
Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label18.ForeColor = System.Drawing.Color.Red
Me.Label18.Location = New System.Drawing.Point(2, 5)
Me.Label18.Name = "Label18"
Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label18.Size = New System.Drawing.Size(132, 15)
Me.Label18.TabIndex = 52
Me.Label18.Text = "Selezione corrente:"
Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblChiudiSituazione
'
Me.lblChiudiSituazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblChiudiSituazione.BackColor = System.Drawing.SystemColors.Control
Me.lblChiudiSituazione.Cursor = System.Windows.Forms.Cursors.Default
Me.lblChiudiSituazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.lblChiudiSituazione.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblChiudiSituazione.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblChiudiSituazione.Location = New System.Drawing.Point(212, -1)
Me.lblChiudiSituazione.Name = "lblChiudiSituazione"
Me.lblChiudiSituazione.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblChiudiSituazione.Size = New System.Drawing.Size(60, 28)
Me.lblChiudiSituazione.TabIndex = 22
Me.lblChiudiSituazione.Text = "X"
Me.lblChiudiSituazione.UseVisualStyleBackColor = True
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label7.Location = New System.Drawing.Point(16, 116)
Me.Label7.Name = "Label7"
Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label7.Size = New System.Drawing.Size(41, 13)
Me.Label7.TabIndex = 51
Me.Label7.Text = "Stato:"
Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label6.Location = New System.Drawing.Point(27, 43)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(30, 13)
Me.Label6.TabIndex = 45
Me.Label6.Text = "Dal:"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'cmdRicercaDettagliPren
'
Me.cmdRicercaDettagliPren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.cmdRicercaDettagliPren.Image = CType(resources.GetObject("cmdRicercaDettagliPren.Image"), System.Drawing.Image)
Me.cmdRicercaDettagliPren.Location = New System.Drawing.Point(10, 151)
Me.cmdRicercaDettagliPren.Name = "cmdRicercaDettagliPren"
Me.cmdRicercaDettagliPren.Size = New System.Drawing.Size(249, 45)
Me.cmdRicercaDettagliPren.TabIndex = 21
Me.cmdRicercaDettagliPren.Text = "Dettagli prenotazione"
Me.cmdRicercaDettagliPren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.cmdRicercaDettagliPren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.cmdRicercaDettagliPren.UseVisualStyleBackColor = True
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label5.Location = New System.Drawing.Point(150, 43)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(22, 13)
Me.Label5.TabIndex = 46
Me.Label5.Text = "Al:"
Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label15
'
Me.Label15.AutoSize = True
Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label15.Location = New System.Drawing.Point(7, 71)
Me.Label15.Name = "Label15"
Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label15.Size = New System.Drawing.Size(50, 13)
Me.Label15.TabIndex = 49
Me.Label15.Text = "Cliente:"
Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'picG
'
Me.picG.BackColor = System.Drawing.SystemColors.Control
Me.picG.Cursor = System.Windows.Forms.Cursors.Default
Me.picG.ForeColor = System.Drawing.SystemColors.WindowText
Me.picG.Image = CType(resources.GetObject("picG.Image"), System.Drawing.Image)
Me.picG.Location = New System.Drawing.Point(49, 37)
Me.picG.Name = "picG"
Me.picG.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.picG.Size = New System.Drawing.Size(10, 11)
Me.picG.TabIndex = 17
Me.picG.TabStop = False
Me.picG.Visible = False
'
'picD
'
Me.picD.BackColor = System.Drawing.SystemColors.Control
Me.picD.Cursor = System.Windows.Forms.Cursors.Default
Me.picD.ForeColor = System.Drawing.SystemColors.WindowText
Me.picD.Image = CType(resources.GetObject("picD.Image"), System.Drawing.Image)
Me.picD.Location = New System.Drawing.Point(24, 80)
Me.picD.Name = "picD"
Me.picD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.picD.Size = New System.Drawing.Size(11, 10)
Me.picD.TabIndex = 16
Me.picD.TabStop = False
Me.picD.Visible = False
'
'msMappa
'
Me.msMappa.BackgroundColor = System.Drawing.Color.White
Me.msMappa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.msMappa.Dock = System.Windows.Forms.DockStyle.Fill
Me.msMappa.Location = New System.Drawing.Point(0, 0)
Me.msMappa.Name = "msMappa"
Me.msMappa.Size = New System.Drawing.Size(715, 522)
Me.msMappa.TabIndex = 30
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.Location = New System.Drawing.Point(232, 96)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(62, 13)
Me.Label9.TabIndex = 116
Me.Label9.Text = "Selezione"
'
'lblColSelezionato
'
Me.lblColSelezionato.BackColor = System.Drawing.Color.White
Me.lblColSelezionato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblColSelezionato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblColSelezionato.Location = New System.Drawing.Point(193, 96)
Me.lblColSelezionato.Name = "lblColSelezionato"
Me.lblColSelezionato.Size = New System.Drawing.Size(33, 13)
Me.lblColSelezionato.TabIndex = 115
'
'Label16
'
Me.Label16.AutoSize = True
Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label16.Location = New System.Drawing.Point(433, 96)
Me.Label16.Name = "Label16"
Me.Label16.Size = New System.Drawing.Size(81, 13)
Me.Label16.TabIndex = 114
Me.Label16.Text = "Prenotazione"
'
'lblColPrenotazione
'
Me.lblColPrenotazione.BackColor = System.Drawing.Color.White
Me.lblColPrenotazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblColPrenotazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblColPrenotazione.Location = New System.Drawing.Point(394, 96)
Me.lblColPrenotazione.Name = "lblColPrenotazione"
Me.lblColPrenotazione.Size = New System.Drawing.Size(33, 13)
Me.lblColPrenotazione.TabIndex = 113
'
'Label14
'
Me.Label14.AutoSize = True
Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label14.Location = New System.Drawing.Point(340, 96)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(46, 13)
Me.Label14.TabIndex = 112
Me.Label14.Text = "Offerta"
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label13.Location = New System.Drawing.Point(144, 96)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(42, 13)
Me.Label13.TabIndex = 111
Me.Label13.Text = "Libero"
'
'lblColOfferta
'
Me.lblColOfferta.BackColor = System.Drawing.Color.White
Me.lblColOfferta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblColOfferta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblColOfferta.Location = New System.Drawing.Point(301, 96)
Me.lblColOfferta.Name = "lblColOfferta"
Me.lblColOfferta.Size = New System.Drawing.Size(33, 13)
Me.lblColOfferta.TabIndex = 110
'
'lblColLibero
'
Me.lblColLibero.BackColor = System.Drawing.Color.White
Me.lblColLibero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblColLibero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblColLibero.Location = New System.Drawing.Point(105, 96)
Me.lblColLibero.Name = "lblColLibero"
Me.lblColLibero.Size = New System.Drawing.Size(33, 13)
Me.lblColLibero.TabIndex = 109
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.Location = New System.Drawing.Point(4, 96)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(95, 13)
Me.Label8.TabIndex = 108
Me.Label8.Text = "Legenda colori:"
'
'dtPeriodo
'
Me.dtPeriodo.Location = New System.Drawing.Point(0, 0)
Me.dtPeriodo.Name = "dtPeriodo"
Me.dtPeriodo.Size = New System.Drawing.Size(200, 20)
Me.dtPeriodo.TabIndex = 0
'
'Toolbar1
'
Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me.ToolStripButton17, Me.ToolStripButton1, Me._Toolbar1_Button5})
Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
Me.Toolbar1.Name = "Toolbar1"
Me.Toolbar1.Size = New System.Drawing.Size(992, 54)
Me.Toolbar1.TabIndex = 23
'
'_Toolbar1_Button1
'
Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
Me._Toolbar1_Button1.Size = New System.Drawing.Size(110, 51)
Me._Toolbar1_Button1.Tag = "aggiorna"
Me._Toolbar1_Button1.Text = "Aggiorna planning"
Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'ToolStripButton17
'
Me.ToolStripButton17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaElencoVisualizzatoToolStripMenuItem, Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem})
Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
Me.ToolStripButton17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.ToolStripButton17.Name = "ToolStripButton17"
Me.ToolStripButton17.Size = New System.Drawing.Size(60, 51)
Me.ToolStripButton17.Tag = "stampavisualizzati"
Me.ToolStripButton17.Text = "Stampa"
Me.ToolStripButton17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'StampaElencoVisualizzatoToolStripMenuItem
'
Me.StampaElencoVisualizzatoToolStripMenuItem.Image = CType(resources.GetObject("StampaElencoVisualizzatoToolStripMenuItem.Image"), System.Drawing.Image)
Me.StampaElencoVisualizzatoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.StampaElencoVisualizzatoToolStripMenuItem.Name = "StampaElencoVisualizzatoToolStripMenuItem"
Me.StampaElencoVisualizzatoToolStripMenuItem.Size = New System.Drawing.Size(197, 38)
Me.StampaElencoVisualizzatoToolStripMenuItem.Text = "Stampa occupazioni"
'
'StampaRicevutaDellingressoSelezionatoToolStripMenuItem
'
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Image = CType(resources.GetObject("StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Image"), System.Drawing.Image)
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Name = "StampaRicevutaDellingressoSelezionatoToolStripMenuItem"
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Size = New System.Drawing.Size(197, 38)
Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Text = "Stampa liberi"
'
'ToolStripButton1
'
Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton1.Name = "ToolStripButton1"
Me.ToolStripButton1.Size = New System.Drawing.Size(118, 51)
Me.ToolStripButton1.Tag = "prenota"
Me.ToolStripButton1.Text = "Nuova prenotazione"
Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'_Toolbar1_Button5
'
Me._Toolbar1_Button5.Image = CType(resources.GetObject("_Toolbar1_Button5.Image"), System.Drawing.Image)
Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me._Toolbar1_Button5.ImageTransparentColor = System.Drawing.Color.Magenta
Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
Me._Toolbar1_Button5.Size = New System.Drawing.Size(88, 51)
Me._Toolbar1_Button5.Tag = "chiudi"
Me._Toolbar1_Button5.Text = "Chiudi finestra"
Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'GroupBox1
'
Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.GroupBox1.BackColor = System.Drawing.Color.White
Me.GroupBox1.Controls.Add(Me.dtPeriodo_1)
Me.GroupBox1.Controls.Add(Me.lblDalle)
Me.GroupBox1.Controls.Add(Me.lblAlle)
Me.GroupBox1.Controls.Add(Me.btnRicercaCambioPeriodo)
Me.GroupBox1.Controls.Add(Me.Label10)
Me.GroupBox1.Controls.Add(Me.Label1)
Me.GroupBox1.Controls.Add(Me.dtPeriodo_0)
Me.GroupBox1.Controls.Add(Me.Label2)
Me.GroupBox1.Controls.Add(Me.Label12)
Me.GroupBox1.Controls.Add(Me.lblNAccessorio)
Me.GroupBox1.Controls.Add(Me.cmbFiltro)
Me.GroupBox1.Controls.Add(Me.Label11)
Me.GroupBox1.Controls.Add(Me.Label9)
Me.GroupBox1.Controls.Add(Me.lblColSelezionato)
Me.GroupBox1.Controls.Add(Me.fraMappa)
Me.GroupBox1.Controls.Add(Me.Label16)
Me.GroupBox1.Controls.Add(Me.Label8)
Me.GroupBox1.Controls.Add(Me.lblColPrenotazione)
Me.GroupBox1.Controls.Add(Me.lblColLibero)
Me.GroupBox1.Controls.Add(Me.Label14)
Me.GroupBox1.Controls.Add(Me.lblColOfferta)
Me.GroupBox1.Controls.Add(Me.Label13)
Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox1.Location = New System.Drawing.Point(253, 60)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(727, 644)
Me.GroupBox1.TabIndex = 24
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "Periodo visualizzato:"
'
'dtPeriodo_1
'
Me.dtPeriodo_1.AutoSize = True
Me.dtPeriodo_1.BackColor = System.Drawing.Color.Transparent
Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.dtPeriodo_1.ForeColor = System.Drawing.Color.Red
Me.dtPeriodo_1.Location = New System.Drawing.Point(236, 27)
Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.dtPeriodo_1.Name = "dtPeriodo_1"
Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
Me.dtPeriodo_1.TabIndex = 133
Me.dtPeriodo_1.Text = "01/01/2000"
Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblDalle
'
Me.lblDalle.AutoSize = True
Me.lblDalle.BackColor = System.Drawing.Color.Transparent
Me.lblDalle.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDalle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDalle.ForeColor = System.Drawing.Color.Red
Me.lblDalle.Location = New System.Drawing.Point(113, 48)
Me.lblDalle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.lblDalle.Name = "lblDalle"
Me.lblDalle.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblDalle.Size = New System.Drawing.Size(44, 16)
Me.lblDalle.TabIndex = 127
Me.lblDalle.Text = "18.30"
Me.lblDalle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblAlle
'
Me.lblAlle.AutoSize = True
Me.lblAlle.BackColor = System.Drawing.Color.Transparent
Me.lblAlle.Cursor = System.Windows.Forms.Cursors.Default
Me.lblAlle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblAlle.ForeColor = System.Drawing.Color.Red
Me.lblAlle.Location = New System.Drawing.Point(236, 48)
Me.lblAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.lblAlle.Name = "lblAlle"
Me.lblAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblAlle.Size = New System.Drawing.Size(36, 16)
Me.lblAlle.TabIndex = 128
Me.lblAlle.Text = "8.30"
Me.lblAlle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'btnRicercaCambioPeriodo
'
Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(331, 21)
Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(91, 43)
Me.btnRicercaCambioPeriodo.TabIndex = 131
Me.btnRicercaCambioPeriodo.Text = "Cambia periodo"
Me.btnRicercaCambioPeriodo.UseVisualStyleBackColor = True
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label10.Location = New System.Drawing.Point(7, 29)
Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label10.Name = "Label10"
Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label10.Size = New System.Drawing.Size(98, 13)
Me.Label10.TabIndex = 130
Me.Label10.Text = "Prenotazioni dal"
Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label1.Location = New System.Drawing.Point(69, 50)
Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(36, 13)
Me.Label1.TabIndex = 126
Me.Label1.Text = "Dalle"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'dtPeriodo_0
'
Me.dtPeriodo_0.AutoSize = True
Me.dtPeriodo_0.BackColor = System.Drawing.Color.Transparent
Me.dtPeriodo_0.Cursor = System.Windows.Forms.Cursors.Default
Me.dtPeriodo_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.dtPeriodo_0.ForeColor = System.Drawing.Color.Red
Me.dtPeriodo_0.Location = New System.Drawing.Point(113, 27)
Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.dtPeriodo_0.Name = "dtPeriodo_0"
Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
Me.dtPeriodo_0.TabIndex = 132
Me.dtPeriodo_0.Text = "01/01/2000"
Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label2.Location = New System.Drawing.Point(201, 50)
Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(27, 13)
Me.Label2.TabIndex = 125
Me.Label2.Text = "alle"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label12.Location = New System.Drawing.Point(211, 28)
Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label12.Name = "Label12"
Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label12.Size = New System.Drawing.Size(17, 13)
Me.Label12.TabIndex = 129
Me.Label12.Text = "al"
Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'lblNAccessorio
'
Me.lblNAccessorio.AutoSize = True
Me.lblNAccessorio.Cursor = System.Windows.Forms.Cursors.Default
Me.lblNAccessorio.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblNAccessorio.Location = New System.Drawing.Point(502, 66)
Me.lblNAccessorio.Name = "lblNAccessorio"
Me.lblNAccessorio.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblNAccessorio.Size = New System.Drawing.Size(12, 15)
Me.lblNAccessorio.TabIndex = 124
Me.lblNAccessorio.Text = "-"
Me.lblNAccessorio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.lblNAccessorio.Visible = False
'
'cmbFiltro
'
Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFiltro.FormattingEnabled = True
Me.cmbFiltro.Location = New System.Drawing.Point(552, 23)
Me.cmbFiltro.Name = "cmbFiltro"
Me.cmbFiltro.Size = New System.Drawing.Size(167, 23)
Me.cmbFiltro.TabIndex = 123
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label11.Location = New System.Drawing.Point(502, 27)
Me.Label11.Name = "Label11"
Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label11.Size = New System.Drawing.Size(44, 15)
Me.Label11.TabIndex = 122
Me.Label11.Text = "Filtro:"
Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'GroupBox3
'
Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.GroupBox3.BackColor = System.Drawing.Color.White
Me.GroupBox3.Controls.Add(Me.treeArticoli)
Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox3.Location = New System.Drawing.Point(5, 60)
Me.GroupBox3.Name = "GroupBox3"
Me.GroupBox3.Size = New System.Drawing.Size(242, 644)
Me.GroupBox3.TabIndex = 26
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = "Seleziona articoli:"
'
'treeArticoli
'
Me.treeArticoli.ChildBackColorNormal = System.Drawing.Color.White
Me.treeArticoli.ChildBackColorSelected = System.Drawing.Color.LightCoral
Me.treeArticoli.ChildFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
Me.treeArticoli.ChildForeColorNormal = System.Drawing.Color.Black
Me.treeArticoli.ChildForeColorSelected = System.Drawing.Color.White
Me.treeArticoli.Dock = System.Windows.Forms.DockStyle.Fill
Me.treeArticoli.FatherBackColorNormal = System.Drawing.Color.White
Me.treeArticoli.FatherBackColorSelected = System.Drawing.Color.White
Me.treeArticoli.FatherFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
Me.treeArticoli.FatherForeColorNormal = System.Drawing.Color.Red
Me.treeArticoli.FatherForeColorSelected = System.Drawing.Color.Red
Me.treeArticoli.Location = New System.Drawing.Point(3, 17)
Me.treeArticoli.MultiSelect = False
Me.treeArticoli.Name = "treeArticoli"
Me.treeArticoli.Size = New System.Drawing.Size(236, 624)
Me.treeArticoli.TabIndex = 0
'
'lblOrdinamentoStampa
'
Me.lblOrdinamentoStampa.AutoSize = True
Me.lblOrdinamentoStampa.Cursor = System.Windows.Forms.Cursors.Default
Me.lblOrdinamentoStampa.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblOrdinamentoStampa.Location = New System.Drawing.Point(21, 87)
Me.lblOrdinamentoStampa.Name = "lblOrdinamentoStampa"
Me.lblOrdinamentoStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblOrdinamentoStampa.Size = New System.Drawing.Size(70, 13)
Me.lblOrdinamentoStampa.TabIndex = 55
Me.lblOrdinamentoStampa.Text = "Ordina per:"
Me.lblOrdinamentoStampa.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'cmbOrdinamentoStampa
'
Me.cmbOrdinamentoStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbOrdinamentoStampa.FormattingEnabled = True
Me.cmbOrdinamentoStampa.Location = New System.Drawing.Point(98, 84)
Me.cmbOrdinamentoStampa.Name = "cmbOrdinamentoStampa"
Me.cmbOrdinamentoStampa.Size = New System.Drawing.Size(130, 21)
Me.cmbOrdinamentoStampa.TabIndex = 54
'
'panStampa
'
Me.panStampa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.panStampa.Controls.Add(Me.lblOrdinamentoStampa)
Me.panStampa.Controls.Add(Me.dtStampa)
Me.panStampa.Controls.Add(Me.cmbOrdinamentoStampa)
Me.panStampa.Controls.Add(Me.Label20)
Me.panStampa.Controls.Add(Me.Label21)
Me.panStampa.Controls.Add(Me.lblChiudiStampa)
Me.panStampa.Controls.Add(Me.btnRicercaStampa)
Me.panStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.panStampa.Location = New System.Drawing.Point(250, 517)
Me.panStampa.Name = "panStampa"
Me.panStampa.Size = New System.Drawing.Size(273, 184)
Me.panStampa.TabIndex = 56
Me.panStampa.Visible = False
'
'dtStampa
'
Me.dtStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.dtStampa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtStampa.Location = New System.Drawing.Point(98, 51)
Me.dtStampa.Margin = New System.Windows.Forms.Padding(4)
Me.dtStampa.Name = "dtStampa"
Me.dtStampa.Size = New System.Drawing.Size(130, 26)
Me.dtStampa.TabIndex = 56
'
'Label20
'
Me.Label20.AutoSize = True
Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label20.Location = New System.Drawing.Point(53, 59)
Me.Label20.Name = "Label20"
Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label20.Size = New System.Drawing.Size(38, 13)
Me.Label20.TabIndex = 55
Me.Label20.Text = "Data:"
Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label21
'
Me.Label21.AutoSize = True
Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label21.ForeColor = System.Drawing.Color.Red
Me.Label21.Location = New System.Drawing.Point(2, 5)
Me.Label21.Name = "Label21"
Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label21.Size = New System.Drawing.Size(133, 15)
Me.Label21.TabIndex = 52
Me.Label21.Text = "Selezionare giorno:"
Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblChiudiStampa
'
Me.lblChiudiStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblChiudiStampa.BackColor = System.Drawing.SystemColors.Control
Me.lblChiudiStampa.Cursor = System.Windows.Forms.Cursors.Default
Me.lblChiudiStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.lblChiudiStampa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblChiudiStampa.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblChiudiStampa.Location = New System.Drawing.Point(212, -1)
Me.lblChiudiStampa.Name = "lblChiudiStampa"
Me.lblChiudiStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblChiudiStampa.Size = New System.Drawing.Size(60, 28)
Me.lblChiudiStampa.TabIndex = 22
Me.lblChiudiStampa.Text = "X"
Me.lblChiudiStampa.UseVisualStyleBackColor = True
'
'btnRicercaStampa
'
Me.btnRicercaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnRicercaStampa.Image = CType(resources.GetObject("btnRicercaStampa.Image"), System.Drawing.Image)
Me.btnRicercaStampa.Location = New System.Drawing.Point(9, 124)
Me.btnRicercaStampa.Name = "btnRicercaStampa"
Me.btnRicercaStampa.Size = New System.Drawing.Size(249, 45)
Me.btnRicercaStampa.TabIndex = 21
Me.btnRicercaStampa.Text = "Stampa"
Me.btnRicercaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnRicercaStampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.btnRicercaStampa.UseVisualStyleBackColor = True
'
'frmMappaPrenotazioni
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(992, 716)
Me.Controls.Add(Me.panStampa)
Me.Controls.Add(Me.GroupBox3)
Me.Controls.Add(Me.GroupBox1)
Me.Controls.Add(Me.Toolbar1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.DoubleBuffered = true
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 30)
Me.Name = "frmMappaPrenotazioni"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "PLANNING PRENOTAZIONI"
CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
Me.fraMappa.ResumeLayout(false)
Me.fraPrenotazione.ResumeLayout(false)
Me.fraPrenotazione.PerformLayout
CType(Me.picG, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.picD, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.msMappa, System.ComponentModel.ISupportInitialize).EndInit()
Me.Toolbar1.ResumeLayout(false)
Me.Toolbar1.PerformLayout
Me.GroupBox1.ResumeLayout(false)
Me.GroupBox1.PerformLayout
Me.GroupBox3.ResumeLayout(false)
Me.panStampa.ResumeLayout(false)
Me.panStampa.PerformLayout
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
	Friend WithEvents cmdRicercaDettagliPren As System.Windows.Forms.Button
		Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
		Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents lblColOfferta As System.Windows.Forms.Label
	Friend WithEvents lblColLibero As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents lblColPrenotazione As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents lblColSelezionato As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents fraPrenotazione As System.Windows.Forms.Panel
	Public WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents fraSel As System.Windows.Forms.Label
	Friend WithEvents fraSel2 As System.Windows.Forms.Label
	Friend WithEvents treeArticoli As Calrara.clsTreeCategorie
	Friend WithEvents msMappa As System.Windows.Forms.DataGridView
	Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents cmbOrdinamentoStampa As fgen.clsMyCombo
    Public WithEvents lblOrdinamentoStampa As System.Windows.Forms.Label
    Friend WithEvents panStampa As System.Windows.Forms.Panel
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents lblChiudiStampa As System.Windows.Forms.Button
    Friend WithEvents btnRicercaStampa As System.Windows.Forms.Button
    Public WithEvents dtStampa As System.Windows.Forms.DateTimePicker
	Public WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents cmbFiltro As fgen.clsMyCombo
	Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
	Public WithEvents lblNAccessorio As System.Windows.Forms.Label
	Friend WithEvents lblPrenotazioneDal As System.Windows.Forms.Label
	Friend WithEvents lblPrenotazioneAl As System.Windows.Forms.Label
	Friend WithEvents cmbNome As System.Windows.Forms.Label
	Friend WithEvents lblStatoPrenotazione As System.Windows.Forms.Label
	Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
	Public WithEvents lblDalle As System.Windows.Forms.Label
	Public WithEvents lblAlle As System.Windows.Forms.Label
	Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents StampaElencoVisualizzatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaRicevutaDellingressoSelezionatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
