Partial Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrenotazione))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.msRiepilogo = New System.Windows.Forms.DataGridView()
        Me.btnTogli = New System.Windows.Forms.Button()
        Me.cmdSceltaAzzeraConto = New System.Windows.Forms.Button()
        Me.panRicerca = New System.Windows.Forms.Panel()
        Me.tlpRicerca = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me._imgRegole_3 = New System.Windows.Forms.PictureBox()
        Me._chkRegole_1 = New System.Windows.Forms.CheckBox()
        Me._imgRegole_1 = New System.Windows.Forms.PictureBox()
        Me.cmbSettore = New fgen.clsMyCombo()
        Me._imgRegole_0 = New System.Windows.Forms.PictureBox()
        Me._chkRegole_0 = New System.Windows.Forms.CheckBox()
        Me.cmbOre = New System.Windows.Forms.ComboBox()
        Me._chkRegole_3 = New System.Windows.Forms.CheckBox()
        Me.cmbFasciaOraria = New fgen.clsMyCombo()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me._imgRegole_2 = New System.Windows.Forms.PictureBox()
        Me._chkRegole_2 = New System.Windows.Forms.CheckBox()
        Me._imgG_1 = New System.Windows.Forms.PictureBox()
        Me.cmbGiorno = New System.Windows.Forms.ComboBox()
        Me._imgG_0 = New System.Windows.Forms.PictureBox()
        Me._optG_0 = New System.Windows.Forms.RadioButton()
        Me.cmbFormule = New fgen.clsMyCombo()
        Me._optG_1 = New System.Windows.Forms.RadioButton()
        Me.chkOmaggio = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.msListino = New System.Windows.Forms.DataGridView()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me.msMappaArticoli = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me._cmdSceltaZoom_1 = New System.Windows.Forms.Button()
        Me._cmdSceltaZoom_0 = New System.Windows.Forms.Button()
        Me.cmbPeriodo = New System.Windows.Forms.ComboBox()
        Me.lblTotGiorni = New System.Windows.Forms.Label()
        Me.lblPrzScontato = New System.Windows.Forms.Label()
        Me.lblSconto = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me.cmdRicercaApplicaSconto = New System.Windows.Forms.Button()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me.cmbListino = New fgen.clsMyCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoPrenotazioneRiepilogo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me._cmdRicercaSpostamento_1 = New System.Windows.Forms.Button()
        Me.panButtonDettagli = New System.Windows.Forms.Panel()
        Me.cmdRicercaElimina = New System.Windows.Forms.Button()
        Me.cmdRicercaStampa = New System.Windows.Forms.Button()
        Me.cmdRicercaAcconto = New System.Windows.Forms.Button()
        Me._cmdRicercaSpostamento_0 = New System.Windows.Forms.Button()
        Me.cmdRicercaEsci = New System.Windows.Forms.Button()
        Me.cmdSceltaNuovaPrenotazione = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.imgRicerca = New System.Windows.Forms.PictureBox()
        Me.chkRicerca = New System.Windows.Forms.CheckBox()
        Me.imgMostraDettArticolo = New System.Windows.Forms.PictureBox()
        Me.chkMostraDettArticolo = New System.Windows.Forms.CheckBox()
        Me.rtbArticoloSel = New System.Windows.Forms.RichTextBox()
        Me.panFase1 = New System.Windows.Forms.Panel()
        Me.dtPren_1 = New System.Windows.Forms.Label()
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button()
        Me.dtPren_0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDescrGiorniSelezionati = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRicercaAvanzataGiorni = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panFase3 = New System.Windows.Forms.Panel()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panFase4 = New System.Windows.Forms.Panel()
        Me.panElencoOccupantiArticolo = New System.Windows.Forms.Panel()
        Me.btnRimuoviTutti = New System.Windows.Forms.Button()
        Me.btnAggiungiTutti = New System.Windows.Forms.Button()
        Me.btnRicercaAnnullaOccupanti = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnRicercaConfermaOccupanti = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnAggiungiOccupante = New System.Windows.Forms.Button()
        Me.gridOccupanti = New System.Windows.Forms.DataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.gridOccupantiArticolo = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.msSelezionePosti = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panSelezioneMappa = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnAdattaMappa = New System.Windows.Forms.Button()
        Me.btnRicaricaMappa = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblLegendaSelezionato = New System.Windows.Forms.Label()
        Me.lblLegendaOccupato = New System.Windows.Forms.Label()
        Me.lblLegendaLibero = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnTornaSelezionePosti = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblConto = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTipoVariazione = New System.Windows.Forms.Label()
        Me.lblLabelCodPren = New System.Windows.Forms.Label()
        Me.lblCodPren = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panSelezioneGiorni = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.imgGiorniSelezionati = New System.Windows.Forms.PictureBox()
        Me.lblGiorniSelezionati = New System.Windows.Forms.Label()
        Me.imgTuttiGiorni = New System.Windows.Forms.PictureBox()
        Me.radioGiorniSelezionati = New System.Windows.Forms.RadioButton()
        Me.imgLimitaIngressi = New System.Windows.Forms.PictureBox()
        Me.radioTuttiGiorni = New System.Windows.Forms.RadioButton()
        Me.chkLimitaIngressi = New System.Windows.Forms.CheckBox()
        Me.grpLimitaIngressi = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNIngressiRimanenti = New System.Windows.Forms.TextBox()
        Me.imgAzzeraConteggioIngressi = New System.Windows.Forms.PictureBox()
        Me.chkAzzeraConteggioIngressi = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNIngressiConsentiti = New System.Windows.Forms.TextBox()
        Me.cmbPeriodoAzzeramentoIngressi = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnRicercaAnnulla = New System.Windows.Forms.Button()
        Me.btnRicercaConferma = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvCalendario = New System.Windows.Forms.DataGridView()
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.treeCat = New Calrara.clsTreeCategorie()
        Me.Panel4.SuspendLayout()
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRicerca.SuspendLayout()
        Me.tlpRicerca.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me._imgRegole_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me._imgRegole_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgG_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.msListino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msMappaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtonDettagli.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.imgRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMostraDettArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFase1.SuspendLayout()
        Me.panFase3.SuspendLayout()
        Me.panFase4.SuspendLayout()
        Me.panElencoOccupantiArticolo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridOccupanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridOccupantiArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msSelezionePosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelezioneMappa.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panSelezioneGiorni.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.imgGiorniSelezionati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTuttiGiorni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLimitaIngressi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLimitaIngressi.SuspendLayout()
        CType(Me.imgAzzeraConteggioIngressi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.msRiepilogo)
        Me.Panel4.Controls.Add(Me.btnTogli)
        Me.Panel4.Location = New System.Drawing.Point(1, 46)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(766, 169)
        Me.Panel4.TabIndex = 193
        '
        'msRiepilogo
        '
        Me.msRiepilogo.AllowUserToAddRows = False
        Me.msRiepilogo.AllowUserToDeleteRows = False
        Me.msRiepilogo.AllowUserToResizeRows = False
        Me.msRiepilogo.BackgroundColor = System.Drawing.Color.White
        Me.msRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msRiepilogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msRiepilogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.msRiepilogo.Location = New System.Drawing.Point(0, 0)
        Me.msRiepilogo.MultiSelect = False
        Me.msRiepilogo.Name = "msRiepilogo"
        Me.msRiepilogo.ReadOnly = True
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.msRiepilogo.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.msRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msRiepilogo.Size = New System.Drawing.Size(766, 169)
        Me.msRiepilogo.TabIndex = 146
        '
        'btnTogli
        '
        Me.btnTogli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTogli.Image = CType(resources.GetObject("btnTogli.Image"), System.Drawing.Image)
        Me.btnTogli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTogli.Location = New System.Drawing.Point(410, 57)
        Me.btnTogli.Name = "btnTogli"
        Me.btnTogli.Size = New System.Drawing.Size(65, 35)
        Me.btnTogli.TabIndex = 27
        Me.btnTogli.Text = "Togli"
        Me.btnTogli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTogli.UseVisualStyleBackColor = True
        Me.btnTogli.Visible = False
        '
        'cmdSceltaAzzeraConto
        '
        Me.cmdSceltaAzzeraConto.BackColor = System.Drawing.Color.White
        Me.cmdSceltaAzzeraConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaAzzeraConto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaAzzeraConto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaAzzeraConto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaAzzeraConto.Image = CType(resources.GetObject("cmdSceltaAzzeraConto.Image"), System.Drawing.Image)
        Me.cmdSceltaAzzeraConto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSceltaAzzeraConto.Location = New System.Drawing.Point(525, 3)
        Me.cmdSceltaAzzeraConto.Name = "cmdSceltaAzzeraConto"
        Me.cmdSceltaAzzeraConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaAzzeraConto.Size = New System.Drawing.Size(236, 41)
        Me.cmdSceltaAzzeraConto.TabIndex = 27
        Me.cmdSceltaAzzeraConto.Text = "Azzera lista articoli selezionati"
        Me.cmdSceltaAzzeraConto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaAzzeraConto.UseVisualStyleBackColor = False
        '
        'panRicerca
        '
        Me.panRicerca.AutoSize = True
        Me.panRicerca.Controls.Add(Me.tlpRicerca)
        Me.panRicerca.Location = New System.Drawing.Point(1, 46)
        Me.panRicerca.Name = "panRicerca"
        Me.panRicerca.Size = New System.Drawing.Size(769, 169)
        Me.panRicerca.TabIndex = 191
        Me.panRicerca.Visible = False
        '
        'tlpRicerca
        '
        Me.tlpRicerca.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpRicerca.ColumnCount = 1
        Me.tlpRicerca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpRicerca.Controls.Add(Me.Panel5, 0, 0)
        Me.tlpRicerca.Controls.Add(Me.Panel6, 0, 1)
        Me.tlpRicerca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRicerca.Location = New System.Drawing.Point(0, 0)
        Me.tlpRicerca.Name = "tlpRicerca"
        Me.tlpRicerca.RowCount = 2
        Me.tlpRicerca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRicerca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRicerca.Size = New System.Drawing.Size(769, 169)
        Me.tlpRicerca.TabIndex = 188
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me._imgRegole_3)
        Me.Panel5.Controls.Add(Me._chkRegole_1)
        Me.Panel5.Controls.Add(Me._imgRegole_1)
        Me.Panel5.Controls.Add(Me.cmbSettore)
        Me.Panel5.Controls.Add(Me._imgRegole_0)
        Me.Panel5.Controls.Add(Me._chkRegole_0)
        Me.Panel5.Controls.Add(Me.cmbOre)
        Me.Panel5.Controls.Add(Me._chkRegole_3)
        Me.Panel5.Controls.Add(Me.cmbFasciaOraria)
        Me.Panel5.Location = New System.Drawing.Point(4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(756, 77)
        Me.Panel5.TabIndex = 106
        '
        '_imgRegole_3
        '
        Me._imgRegole_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgRegole_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_3.Location = New System.Drawing.Point(3, 6)
        Me._imgRegole_3.Name = "_imgRegole_3"
        Me._imgRegole_3.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_3.TabIndex = 99
        Me._imgRegole_3.TabStop = False
        Me._imgRegole_3.Visible = False
        '
        '_chkRegole_1
        '
        Me._chkRegole_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkRegole_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_1.Location = New System.Drawing.Point(549, 8)
        Me._chkRegole_1.Name = "_chkRegole_1"
        Me._chkRegole_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_1.Size = New System.Drawing.Size(198, 23)
        Me._chkRegole_1.TabIndex = 14
        Me._chkRegole_1.Text = "FASCIA ORARIA"
        Me._chkRegole_1.UseVisualStyleBackColor = False
        '
        '_imgRegole_1
        '
        Me._imgRegole_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgRegole_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_1.Location = New System.Drawing.Point(519, 6)
        Me._imgRegole_1.Name = "_imgRegole_1"
        Me._imgRegole_1.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_1.TabIndex = 105
        Me._imgRegole_1.TabStop = False
        Me._imgRegole_1.Visible = False
        '
        'cmbSettore
        '
        Me.cmbSettore.BackColor = System.Drawing.Color.White
        Me.cmbSettore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSettore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettore.Enabled = False
        Me.cmbSettore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSettore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSettore.Location = New System.Drawing.Point(34, 35)
        Me.cmbSettore.Name = "cmbSettore"
        Me.cmbSettore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSettore.Size = New System.Drawing.Size(197, 28)
        Me.cmbSettore.TabIndex = 11
        '
        '_imgRegole_0
        '
        Me._imgRegole_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgRegole_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_0.Location = New System.Drawing.Point(267, 6)
        Me._imgRegole_0.Name = "_imgRegole_0"
        Me._imgRegole_0.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_0.TabIndex = 102
        Me._imgRegole_0.TabStop = False
        Me._imgRegole_0.Visible = False
        '
        '_chkRegole_0
        '
        Me._chkRegole_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkRegole_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_0.Location = New System.Drawing.Point(297, 8)
        Me._chkRegole_0.Name = "_chkRegole_0"
        Me._chkRegole_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_0.Size = New System.Drawing.Size(198, 23)
        Me._chkRegole_0.TabIndex = 12
        Me._chkRegole_0.Text = "ORE"
        Me._chkRegole_0.UseVisualStyleBackColor = False
        '
        'cmbOre
        '
        Me.cmbOre.BackColor = System.Drawing.Color.White
        Me.cmbOre.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOre.Enabled = False
        Me.cmbOre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOre.Location = New System.Drawing.Point(297, 35)
        Me.cmbOre.Name = "cmbOre"
        Me.cmbOre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOre.Size = New System.Drawing.Size(198, 28)
        Me.cmbOre.TabIndex = 13
        '
        '_chkRegole_3
        '
        Me._chkRegole_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkRegole_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_3.Location = New System.Drawing.Point(34, 6)
        Me._chkRegole_3.Name = "_chkRegole_3"
        Me._chkRegole_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_3.Size = New System.Drawing.Size(198, 23)
        Me._chkRegole_3.TabIndex = 10
        Me._chkRegole_3.Text = "SETTORE / ZONA"
        Me._chkRegole_3.UseVisualStyleBackColor = False
        '
        'cmbFasciaOraria
        '
        Me.cmbFasciaOraria.BackColor = System.Drawing.Color.White
        Me.cmbFasciaOraria.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFasciaOraria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFasciaOraria.Enabled = False
        Me.cmbFasciaOraria.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFasciaOraria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFasciaOraria.Location = New System.Drawing.Point(549, 35)
        Me.cmbFasciaOraria.Name = "cmbFasciaOraria"
        Me.cmbFasciaOraria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFasciaOraria.Size = New System.Drawing.Size(198, 28)
        Me.cmbFasciaOraria.TabIndex = 15
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me._imgRegole_2)
        Me.Panel6.Controls.Add(Me._chkRegole_2)
        Me.Panel6.Controls.Add(Me._imgG_1)
        Me.Panel6.Controls.Add(Me.cmbGiorno)
        Me.Panel6.Controls.Add(Me._imgG_0)
        Me.Panel6.Controls.Add(Me._optG_0)
        Me.Panel6.Controls.Add(Me.cmbFormule)
        Me.Panel6.Controls.Add(Me._optG_1)
        Me.Panel6.Location = New System.Drawing.Point(4, 88)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(756, 77)
        Me.Panel6.TabIndex = 107
        '
        '_imgRegole_2
        '
        Me._imgRegole_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgRegole_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_2.Location = New System.Drawing.Point(3, 6)
        Me._imgRegole_2.Name = "_imgRegole_2"
        Me._imgRegole_2.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_2.TabIndex = 116
        Me._imgRegole_2.TabStop = False
        Me._imgRegole_2.Visible = False
        '
        '_chkRegole_2
        '
        Me._chkRegole_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkRegole_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_2.Location = New System.Drawing.Point(35, 6)
        Me._chkRegole_2.Name = "_chkRegole_2"
        Me._chkRegole_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_2.Size = New System.Drawing.Size(197, 23)
        Me._chkRegole_2.TabIndex = 16
        Me._chkRegole_2.Text = "GIORNO DELLA SETTIMANA"
        Me._chkRegole_2.UseVisualStyleBackColor = False
        '
        '_imgG_1
        '
        Me._imgG_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgG_1.Location = New System.Drawing.Point(519, 5)
        Me._imgG_1.Name = "_imgG_1"
        Me._imgG_1.Size = New System.Drawing.Size(25, 25)
        Me._imgG_1.TabIndex = 115
        Me._imgG_1.TabStop = False
        Me._imgG_1.Visible = False
        '
        'cmbGiorno
        '
        Me.cmbGiorno.BackColor = System.Drawing.Color.White
        Me.cmbGiorno.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGiorno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGiorno.Enabled = False
        Me.cmbGiorno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGiorno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGiorno.Location = New System.Drawing.Point(298, 36)
        Me.cmbGiorno.Name = "cmbGiorno"
        Me.cmbGiorno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGiorno.Size = New System.Drawing.Size(196, 28)
        Me.cmbGiorno.TabIndex = 18
        '
        '_imgG_0
        '
        Me._imgG_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgG_0.Location = New System.Drawing.Point(266, 5)
        Me._imgG_0.Name = "_imgG_0"
        Me._imgG_0.Size = New System.Drawing.Size(25, 25)
        Me._imgG_0.TabIndex = 114
        Me._imgG_0.TabStop = False
        Me._imgG_0.Visible = False
        '
        '_optG_0
        '
        Me._optG_0.BackColor = System.Drawing.SystemColors.Control
        Me._optG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optG_0.Location = New System.Drawing.Point(297, 3)
        Me._optG_0.Name = "_optG_0"
        Me._optG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optG_0.Size = New System.Drawing.Size(196, 27)
        Me._optG_0.TabIndex = 17
        Me._optG_0.TabStop = True
        Me._optG_0.Text = "Singolo giorno"
        Me._optG_0.UseVisualStyleBackColor = False
        '
        'cmbFormule
        '
        Me.cmbFormule.BackColor = System.Drawing.Color.White
        Me.cmbFormule.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFormule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormule.Enabled = False
        Me.cmbFormule.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormule.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFormule.Location = New System.Drawing.Point(550, 36)
        Me.cmbFormule.Name = "cmbFormule"
        Me.cmbFormule.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFormule.Size = New System.Drawing.Size(197, 28)
        Me.cmbFormule.TabIndex = 20
        '
        '_optG_1
        '
        Me._optG_1.BackColor = System.Drawing.SystemColors.Control
        Me._optG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optG_1.Location = New System.Drawing.Point(550, 3)
        Me._optG_1.Name = "_optG_1"
        Me._optG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optG_1.Size = New System.Drawing.Size(197, 27)
        Me._optG_1.TabIndex = 19
        Me._optG_1.TabStop = True
        Me._optG_1.Text = "Giorni predefiniti"
        Me._optG_1.UseVisualStyleBackColor = False
        '
        'chkOmaggio
        '
        Me.chkOmaggio.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOmaggio.BackColor = System.Drawing.Color.White
        Me.chkOmaggio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOmaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOmaggio.Location = New System.Drawing.Point(465, 13)
        Me.chkOmaggio.Name = "chkOmaggio"
        Me.chkOmaggio.Size = New System.Drawing.Size(91, 31)
        Me.chkOmaggio.TabIndex = 93
        Me.chkOmaggio.Text = "OMAGGIO"
        Me.chkOmaggio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkOmaggio.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.msListino)
        Me.Panel2.Controls.Add(Me.btnAggiungi)
        Me.Panel2.Location = New System.Drawing.Point(225, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(761, 209)
        Me.Panel2.TabIndex = 188
        '
        'msListino
        '
        Me.msListino.AllowUserToAddRows = False
        Me.msListino.AllowUserToDeleteRows = False
        Me.msListino.AllowUserToResizeRows = False
        Me.msListino.BackgroundColor = System.Drawing.Color.White
        Me.msListino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msListino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.msListino.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.msListino.Location = New System.Drawing.Point(0, 0)
        Me.msListino.MultiSelect = False
        Me.msListino.Name = "msListino"
        Me.msListino.ReadOnly = True
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.msListino.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.msListino.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msListino.Size = New System.Drawing.Size(761, 209)
        Me.msListino.TabIndex = 145
        '
        'btnAggiungi
        '
        Me.btnAggiungi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungi.Image = CType(resources.GetObject("btnAggiungi.Image"), System.Drawing.Image)
        Me.btnAggiungi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungi.Location = New System.Drawing.Point(139, 111)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(81, 35)
        Me.btnAggiungi.TabIndex = 25
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungi.UseVisualStyleBackColor = True
        Me.btnAggiungi.Visible = False
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.Black
        Me._Label1_2.Location = New System.Drawing.Point(233, 20)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(162, 15)
        Me._Label1_2.TabIndex = 91
        Me._Label1_2.Text = "Quantità da aggiungere:"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'msMappaArticoli
        '
        Me.msMappaArticoli.AllowUserToAddRows = False
        Me.msMappaArticoli.AllowUserToDeleteRows = False
        Me.msMappaArticoli.AllowUserToResizeColumns = False
        Me.msMappaArticoli.AllowUserToResizeRows = False
        Me.msMappaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msMappaArticoli.BackgroundColor = System.Drawing.Color.White
        Me.msMappaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msMappaArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7})
        Me.msMappaArticoli.Location = New System.Drawing.Point(1, 142)
        Me.msMappaArticoli.Name = "msMappaArticoli"
        Me.msMappaArticoli.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msMappaArticoli.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.msMappaArticoli.RowHeadersVisible = False
        Me.msMappaArticoli.Size = New System.Drawing.Size(989, 130)
        Me.msMappaArticoli.TabIndex = 153
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "mappa articoli"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 982
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNote.Location = New System.Drawing.Point(81, 58)
        Me.txtNote.MaxLength = 0
        Me.txtNote.Name = "txtNote"
        Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(355, 21)
        Me.txtNote.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(34, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(41, 15)
        Me.Label32.TabIndex = 187
        Me.Label32.Text = "Note:"
        '
        '_cmdSceltaZoom_1
        '
        Me._cmdSceltaZoom_1.BackColor = System.Drawing.Color.White
        Me._cmdSceltaZoom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaZoom_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaZoom_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaZoom_1.Image = CType(resources.GetObject("_cmdSceltaZoom_1.Image"), System.Drawing.Image)
        Me._cmdSceltaZoom_1.Location = New System.Drawing.Point(366, 3)
        Me._cmdSceltaZoom_1.Name = "_cmdSceltaZoom_1"
        Me._cmdSceltaZoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaZoom_1.Size = New System.Drawing.Size(47, 40)
        Me._cmdSceltaZoom_1.TabIndex = 43
        Me._cmdSceltaZoom_1.UseVisualStyleBackColor = False
        '
        '_cmdSceltaZoom_0
        '
        Me._cmdSceltaZoom_0.BackColor = System.Drawing.Color.White
        Me._cmdSceltaZoom_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaZoom_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaZoom_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaZoom_0.Image = CType(resources.GetObject("_cmdSceltaZoom_0.Image"), System.Drawing.Image)
        Me._cmdSceltaZoom_0.Location = New System.Drawing.Point(320, 3)
        Me._cmdSceltaZoom_0.Name = "_cmdSceltaZoom_0"
        Me._cmdSceltaZoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaZoom_0.Size = New System.Drawing.Size(47, 40)
        Me._cmdSceltaZoom_0.TabIndex = 42
        Me._cmdSceltaZoom_0.UseVisualStyleBackColor = False
        '
        'cmbPeriodo
        '
        Me.cmbPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeriodo.FormattingEnabled = True
        Me.cmbPeriodo.Location = New System.Drawing.Point(6, 113)
        Me.cmbPeriodo.Name = "cmbPeriodo"
        Me.cmbPeriodo.Size = New System.Drawing.Size(223, 26)
        Me.cmbPeriodo.TabIndex = 199
        '
        'lblTotGiorni
        '
        Me.lblTotGiorni.AutoSize = True
        Me.lblTotGiorni.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotGiorni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGiorni.ForeColor = System.Drawing.Color.Red
        Me.lblTotGiorni.Location = New System.Drawing.Point(149, 110)
        Me.lblTotGiorni.Name = "lblTotGiorni"
        Me.lblTotGiorni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotGiorni.Size = New System.Drawing.Size(39, 20)
        Me.lblTotGiorni.TabIndex = 41
        Me.lblTotGiorni.Text = "888"
        Me.lblTotGiorni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrzScontato
        '
        Me.lblPrzScontato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrzScontato.AutoSize = True
        Me.lblPrzScontato.BackColor = System.Drawing.Color.Transparent
        Me.lblPrzScontato.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrzScontato.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrzScontato.ForeColor = System.Drawing.Color.Red
        Me.lblPrzScontato.Location = New System.Drawing.Point(667, 0)
        Me.lblPrzScontato.Name = "lblPrzScontato"
        Me.lblPrzScontato.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.lblPrzScontato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrzScontato.Size = New System.Drawing.Size(96, 33)
        Me.lblPrzScontato.TabIndex = 176
        Me.lblPrzScontato.Text = "8.888,88"
        Me.lblPrzScontato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSconto
        '
        Me.lblSconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSconto.AutoSize = True
        Me.lblSconto.BackColor = System.Drawing.Color.Transparent
        Me.lblSconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSconto.ForeColor = System.Drawing.Color.Red
        Me.lblSconto.Location = New System.Drawing.Point(174, 0)
        Me.lblSconto.Name = "lblSconto"
        Me.lblSconto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSconto.Size = New System.Drawing.Size(45, 29)
        Me.lblSconto.TabIndex = 168
        Me.lblSconto.Text = "0,00"
        Me.lblSconto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label1_4
        '
        Me._Label1_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.Color.Black
        Me._Label1_4.Location = New System.Drawing.Point(581, 0)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(80, 30)
        Me._Label1_4.TabIndex = 177
        Me._Label1_4.Text = "Tot. ordine:"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRicercaApplicaSconto
        '
        Me.cmdRicercaApplicaSconto.BackColor = System.Drawing.Color.White
        Me.cmdRicercaApplicaSconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaApplicaSconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaApplicaSconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaApplicaSconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaApplicaSconto.Image = CType(resources.GetObject("cmdRicercaApplicaSconto.Image"), System.Drawing.Image)
        Me.cmdRicercaApplicaSconto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaApplicaSconto.Location = New System.Drawing.Point(251, 3)
        Me.cmdRicercaApplicaSconto.Name = "cmdRicercaApplicaSconto"
        Me.cmdRicercaApplicaSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaApplicaSconto.Size = New System.Drawing.Size(95, 33)
        Me.cmdRicercaApplicaSconto.TabIndex = 48
        Me.cmdRicercaApplicaSconto.Text = "Cambia"
        Me.cmdRicercaApplicaSconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaApplicaSconto.UseVisualStyleBackColor = False
        '
        '_Label1_3
        '
        Me._Label1_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.Black
        Me._Label1_3.Location = New System.Drawing.Point(3, 0)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(165, 25)
        Me._Label1_3.TabIndex = 167
        Me._Label1_3.Text = "Variazione su tot. listino:"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbListino
        '
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListino.FormattingEnabled = True
        Me.cmbListino.Location = New System.Drawing.Point(694, 30)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(292, 23)
        Me.cmbListino.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(571, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "Listino applicato:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoPrenotazioneRiepilogo
        '
        Me.cmbTipoPrenotazioneRiepilogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPrenotazioneRiepilogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPrenotazioneRiepilogo.FormattingEnabled = True
        Me.cmbTipoPrenotazioneRiepilogo.Items.AddRange(New Object() {"OFFERTA", "PRENOTAZIONE"})
        Me.cmbTipoPrenotazioneRiepilogo.Location = New System.Drawing.Point(694, 58)
        Me.cmbTipoPrenotazioneRiepilogo.Name = "cmbTipoPrenotazioneRiepilogo"
        Me.cmbTipoPrenotazioneRiepilogo.Size = New System.Drawing.Size(292, 23)
        Me.cmbTipoPrenotazioneRiepilogo.TabIndex = 198
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(588, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 191
        Me.Label1.Text = "Tipo di ordine:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(19, 33)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(56, 15)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "Cliente:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_cmdRicercaSpostamento_1
        '
        Me._cmdRicercaSpostamento_1.BackColor = System.Drawing.Color.White
        Me._cmdRicercaSpostamento_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._cmdRicercaSpostamento_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSpostamento_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSpostamento_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSpostamento_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSpostamento_1.Image = CType(resources.GetObject("_cmdRicercaSpostamento_1.Image"), System.Drawing.Image)
        Me._cmdRicercaSpostamento_1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdRicercaSpostamento_1.Location = New System.Drawing.Point(898, 3)
        Me._cmdRicercaSpostamento_1.Name = "_cmdRicercaSpostamento_1"
        Me._cmdRicercaSpostamento_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSpostamento_1.Size = New System.Drawing.Size(93, 41)
        Me._cmdRicercaSpostamento_1.TabIndex = 50
        Me._cmdRicercaSpostamento_1.Text = "Avanti"
        Me._cmdRicercaSpostamento_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._cmdRicercaSpostamento_1.UseVisualStyleBackColor = False
        '
        'panButtonDettagli
        '
        Me.panButtonDettagli.Controls.Add(Me.cmdRicercaElimina)
        Me.panButtonDettagli.Controls.Add(Me.cmdRicercaStampa)
        Me.panButtonDettagli.Controls.Add(Me.cmdRicercaAcconto)
        Me.panButtonDettagli.Location = New System.Drawing.Point(366, 0)
        Me.panButtonDettagli.Name = "panButtonDettagli"
        Me.panButtonDettagli.Size = New System.Drawing.Size(493, 41)
        Me.panButtonDettagli.TabIndex = 57
        '
        'cmdRicercaElimina
        '
        Me.cmdRicercaElimina.BackColor = System.Drawing.Color.White
        Me.cmdRicercaElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRicercaElimina.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaElimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaElimina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaElimina.Image = CType(resources.GetObject("cmdRicercaElimina.Image"), System.Drawing.Image)
        Me.cmdRicercaElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaElimina.Location = New System.Drawing.Point(293, 0)
        Me.cmdRicercaElimina.Name = "cmdRicercaElimina"
        Me.cmdRicercaElimina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaElimina.Size = New System.Drawing.Size(196, 41)
        Me.cmdRicercaElimina.TabIndex = 56
        Me.cmdRicercaElimina.Text = "Annulla/Elimina l'ordine"
        Me.cmdRicercaElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaElimina.UseVisualStyleBackColor = False
        '
        'cmdRicercaStampa
        '
        Me.cmdRicercaStampa.BackColor = System.Drawing.Color.White
        Me.cmdRicercaStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRicercaStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaStampa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaStampa.Image = CType(resources.GetObject("cmdRicercaStampa.Image"), System.Drawing.Image)
        Me.cmdRicercaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaStampa.Location = New System.Drawing.Point(0, 0)
        Me.cmdRicercaStampa.Name = "cmdRicercaStampa"
        Me.cmdRicercaStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaStampa.Size = New System.Drawing.Size(154, 41)
        Me.cmdRicercaStampa.TabIndex = 53
        Me.cmdRicercaStampa.Text = "Stampa ricevuta "
        Me.cmdRicercaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaStampa.UseVisualStyleBackColor = False
        '
        'cmdRicercaAcconto
        '
        Me.cmdRicercaAcconto.BackColor = System.Drawing.Color.White
        Me.cmdRicercaAcconto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRicercaAcconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAcconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAcconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAcconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAcconto.Image = CType(resources.GetObject("cmdRicercaAcconto.Image"), System.Drawing.Image)
        Me.cmdRicercaAcconto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaAcconto.Location = New System.Drawing.Point(153, 0)
        Me.cmdRicercaAcconto.Name = "cmdRicercaAcconto"
        Me.cmdRicercaAcconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAcconto.Size = New System.Drawing.Size(141, 41)
        Me.cmdRicercaAcconto.TabIndex = 52
        Me.cmdRicercaAcconto.Text = "Pagamento"
        Me.cmdRicercaAcconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAcconto.UseVisualStyleBackColor = False
        '
        '_cmdRicercaSpostamento_0
        '
        Me._cmdRicercaSpostamento_0.BackColor = System.Drawing.Color.White
        Me._cmdRicercaSpostamento_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._cmdRicercaSpostamento_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSpostamento_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSpostamento_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSpostamento_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSpostamento_0.Image = CType(resources.GetObject("_cmdRicercaSpostamento_0.Image"), System.Drawing.Image)
        Me._cmdRicercaSpostamento_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._cmdRicercaSpostamento_0.Location = New System.Drawing.Point(799, 3)
        Me._cmdRicercaSpostamento_0.Name = "_cmdRicercaSpostamento_0"
        Me._cmdRicercaSpostamento_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSpostamento_0.Size = New System.Drawing.Size(93, 41)
        Me._cmdRicercaSpostamento_0.TabIndex = 51
        Me._cmdRicercaSpostamento_0.Text = "Indietro"
        Me._cmdRicercaSpostamento_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdRicercaSpostamento_0.UseVisualStyleBackColor = False
        '
        'cmdRicercaEsci
        '
        Me.cmdRicercaEsci.BackColor = System.Drawing.Color.White
        Me.cmdRicercaEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRicercaEsci.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaEsci.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaEsci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaEsci.Image = CType(resources.GetObject("cmdRicercaEsci.Image"), System.Drawing.Image)
        Me.cmdRicercaEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaEsci.Location = New System.Drawing.Point(854, 0)
        Me.cmdRicercaEsci.Name = "cmdRicercaEsci"
        Me.cmdRicercaEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaEsci.Size = New System.Drawing.Size(140, 41)
        Me.cmdRicercaEsci.TabIndex = 55
        Me.cmdRicercaEsci.Text = "Chiudi finestra"
        Me.cmdRicercaEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaEsci.UseVisualStyleBackColor = False
        '
        'cmdSceltaNuovaPrenotazione
        '
        Me.cmdSceltaNuovaPrenotazione.BackColor = System.Drawing.Color.White
        Me.cmdSceltaNuovaPrenotazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSceltaNuovaPrenotazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaNuovaPrenotazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaNuovaPrenotazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaNuovaPrenotazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaNuovaPrenotazione.Image = CType(resources.GetObject("cmdSceltaNuovaPrenotazione.Image"), System.Drawing.Image)
        Me.cmdSceltaNuovaPrenotazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSceltaNuovaPrenotazione.Location = New System.Drawing.Point(234, 0)
        Me.cmdSceltaNuovaPrenotazione.Name = "cmdSceltaNuovaPrenotazione"
        Me.cmdSceltaNuovaPrenotazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaNuovaPrenotazione.Size = New System.Drawing.Size(133, 41)
        Me.cmdSceltaNuovaPrenotazione.TabIndex = 54
        Me.cmdSceltaNuovaPrenotazione.Text = "Nuovo ordine"
        Me.cmdSceltaNuovaPrenotazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaNuovaPrenotazione.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.imgRicerca)
        Me.Panel8.Controls.Add(Me.chkRicerca)
        Me.Panel8.Controls.Add(Me.cmdSceltaAzzeraConto)
        Me.Panel8.Controls.Add(Me.panRicerca)
        Me.Panel8.Controls.Add(Me.Panel4)
        Me.Panel8.Location = New System.Drawing.Point(225, 260)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(769, 220)
        Me.Panel8.TabIndex = 200
        '
        'imgRicerca
        '
        Me.imgRicerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRicerca.Location = New System.Drawing.Point(8, 11)
        Me.imgRicerca.Name = "imgRicerca"
        Me.imgRicerca.Size = New System.Drawing.Size(25, 25)
        Me.imgRicerca.TabIndex = 201
        Me.imgRicerca.TabStop = False
        '
        'chkRicerca
        '
        Me.chkRicerca.BackColor = System.Drawing.SystemColors.Control
        Me.chkRicerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRicerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRicerca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRicerca.Location = New System.Drawing.Point(39, 11)
        Me.chkRicerca.Name = "chkRicerca"
        Me.chkRicerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRicerca.Size = New System.Drawing.Size(249, 25)
        Me.chkRicerca.TabIndex = 200
        Me.chkRicerca.Text = "Visualizza filtri per le voci di listino"
        Me.chkRicerca.UseVisualStyleBackColor = False
        '
        'imgMostraDettArticolo
        '
        Me.imgMostraDettArticolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMostraDettArticolo.Location = New System.Drawing.Point(659, 19)
        Me.imgMostraDettArticolo.Name = "imgMostraDettArticolo"
        Me.imgMostraDettArticolo.Size = New System.Drawing.Size(25, 25)
        Me.imgMostraDettArticolo.TabIndex = 199
        Me.imgMostraDettArticolo.TabStop = False
        '
        'chkMostraDettArticolo
        '
        Me.chkMostraDettArticolo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMostraDettArticolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMostraDettArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostraDettArticolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMostraDettArticolo.Location = New System.Drawing.Point(690, 19)
        Me.chkMostraDettArticolo.Name = "chkMostraDettArticolo"
        Me.chkMostraDettArticolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMostraDettArticolo.Size = New System.Drawing.Size(296, 25)
        Me.chkMostraDettArticolo.TabIndex = 198
        Me.chkMostraDettArticolo.Text = "Selezionando gli articoli mostra i dettagli"
        Me.chkMostraDettArticolo.UseVisualStyleBackColor = False
        '
        'rtbArticoloSel
        '
        Me.rtbArticoloSel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbArticoloSel.BackColor = System.Drawing.Color.White
        Me.rtbArticoloSel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbArticoloSel.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbArticoloSel.ForeColor = System.Drawing.Color.Red
        Me.rtbArticoloSel.Location = New System.Drawing.Point(6, 49)
        Me.rtbArticoloSel.Name = "rtbArticoloSel"
        Me.rtbArticoloSel.ReadOnly = True
        Me.rtbArticoloSel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbArticoloSel.Size = New System.Drawing.Size(975, 68)
        Me.rtbArticoloSel.TabIndex = 186
        Me.rtbArticoloSel.Text = "-" & Global.Microsoft.VisualBasic.ChrW(10) & "-" & Global.Microsoft.VisualBasic.ChrW(10) & "-"
        '
        'panFase1
        '
        Me.panFase1.BackColor = System.Drawing.Color.White
        Me.panFase1.Controls.Add(Me.dtPren_1)
        Me.panFase1.Controls.Add(Me.btnRicercaCambioPeriodo)
        Me.panFase1.Controls.Add(Me.dtPren_0)
        Me.panFase1.Controls.Add(Me.Label4)
        Me.panFase1.Controls.Add(Me.Label5)
        Me.panFase1.Controls.Add(Me.ObjCercaCliente1)
        Me.panFase1.Controls.Add(Me.lblDescrGiorniSelezionati)
        Me.panFase1.Controls.Add(Me.Label2)
        Me.panFase1.Controls.Add(Me.btnRicercaAvanzataGiorni)
        Me.panFase1.Controls.Add(Me.Label3)
        Me.panFase1.Controls.Add(Me.Label6)
        Me.panFase1.Controls.Add(Me.cmbPeriodo)
        Me.panFase1.Controls.Add(Me.Label32)
        Me.panFase1.Controls.Add(Me.cmbTipoPrenotazioneRiepilogo)
        Me.panFase1.Controls.Add(Me.txtNote)
        Me.panFase1.Controls.Add(Me.cmbListino)
        Me.panFase1.Controls.Add(Me.Label34)
        Me.panFase1.Controls.Add(Me.Label1)
        Me.panFase1.Location = New System.Drawing.Point(0, 41)
        Me.panFase1.Name = "panFase1"
        Me.panFase1.Size = New System.Drawing.Size(994, 149)
        Me.panFase1.TabIndex = 203
        '
        'dtPren_1
        '
        Me.dtPren_1.AutoSize = True
        Me.dtPren_1.BackColor = System.Drawing.Color.Transparent
        Me.dtPren_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPren_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPren_1.ForeColor = System.Drawing.Color.Red
        Me.dtPren_1.Location = New System.Drawing.Point(387, 118)
        Me.dtPren_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPren_1.Name = "dtPren_1"
        Me.dtPren_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPren_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPren_1.TabIndex = 212
        Me.dtPren_1.Text = "01/01/2000"
        Me.dtPren_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(482, 107)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(116, 39)
        Me.btnRicercaCambioPeriodo.TabIndex = 210
        Me.btnRicercaCambioPeriodo.Text = "Cambia periodo"
        Me.btnRicercaCambioPeriodo.UseVisualStyleBackColor = True
        '
        'dtPren_0
        '
        Me.dtPren_0.AutoSize = True
        Me.dtPren_0.BackColor = System.Drawing.Color.Transparent
        Me.dtPren_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPren_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPren_0.ForeColor = System.Drawing.Color.Red
        Me.dtPren_0.Location = New System.Drawing.Point(268, 118)
        Me.dtPren_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPren_0.Name = "dtPren_0"
        Me.dtPren_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPren_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPren_0.TabIndex = 211
        Me.dtPren_0.Text = "01/01/2000"
        Me.dtPren_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(362, 120)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(17, 13)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "al"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(235, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 208
        Me.Label5.Text = "Dal"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescrGiorniSelezionati
        '
        Me.lblDescrGiorniSelezionati.AutoSize = True
        Me.lblDescrGiorniSelezionati.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescrGiorniSelezionati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrGiorniSelezionati.ForeColor = System.Drawing.Color.Red
        Me.lblDescrGiorniSelezionati.Location = New System.Drawing.Point(625, 119)
        Me.lblDescrGiorniSelezionati.Name = "lblDescrGiorniSelezionati"
        Me.lblDescrGiorniSelezionati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescrGiorniSelezionati.Size = New System.Drawing.Size(160, 15)
        Me.lblDescrGiorniSelezionati.TabIndex = 206
        Me.lblDescrGiorniSelezionati.Text = "Giorni selezionati: 8888"
        Me.lblDescrGiorniSelezionati.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 13)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "1. Inserire i dati del cliente intestatario:"
        '
        'btnRicercaAvanzataGiorni
        '
        Me.btnRicercaAvanzataGiorni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAvanzataGiorni.Image = CType(resources.GetObject("btnRicercaAvanzataGiorni.Image"), System.Drawing.Image)
        Me.btnRicercaAvanzataGiorni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicercaAvanzataGiorni.Location = New System.Drawing.Point(791, 107)
        Me.btnRicercaAvanzataGiorni.Name = "btnRicercaAvanzataGiorni"
        Me.btnRicercaAvanzataGiorni.Size = New System.Drawing.Size(195, 39)
        Me.btnRicercaAvanzataGiorni.TabIndex = 205
        Me.btnRicercaAvanzataGiorni.Text = "Selezione manuale giorni"
        Me.btnRicercaAvanzataGiorni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAvanzataGiorni.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(3, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 13)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "2. Selezionare un periodo:"
        '
        'panFase3
        '
        Me.panFase3.BackColor = System.Drawing.Color.White
        Me.panFase3.Controls.Add(Me.Panel8)
        Me.panFase3.Controls.Add(Me.treeCat)
        Me.panFase3.Controls.Add(Me.txtQuantita)
        Me.panFase3.Controls.Add(Me.imgMostraDettArticolo)
        Me.panFase3.Controls.Add(Me.chkOmaggio)
        Me.panFase3.Controls.Add(Me.Label7)
        Me.panFase3.Controls.Add(Me.chkMostraDettArticolo)
        Me.panFase3.Controls.Add(Me._Label1_2)
        Me.panFase3.Controls.Add(Me.Panel2)
        Me.panFase3.Location = New System.Drawing.Point(0, 189)
        Me.panFase3.Name = "panFase3"
        Me.panFase3.Size = New System.Drawing.Size(994, 480)
        Me.panFase3.TabIndex = 202
        '
        'txtQuantita
        '
        Me.txtQuantita.BackColor = System.Drawing.Color.White
        Me.txtQuantita.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantita.Location = New System.Drawing.Point(401, 13)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.ReadOnly = True
        Me.txtQuantita.Size = New System.Drawing.Size(58, 31)
        Me.txtQuantita.TabIndex = 208
        Me.txtQuantita.Text = "1"
        Me.txtQuantita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(3, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 13)
        Me.Label7.TabIndex = 205
        Me.Label7.Text = "3. Selezionare gli articoli per l'ordine:"
        '
        'panFase4
        '
        Me.panFase4.BackColor = System.Drawing.Color.White
        Me.panFase4.Controls.Add(Me.panElencoOccupantiArticolo)
        Me.panFase4.Controls.Add(Me.Label8)
        Me.panFase4.Controls.Add(Me.msSelezionePosti)
        Me.panFase4.Controls.Add(Me.Label11)
        Me.panFase4.Location = New System.Drawing.Point(0, 189)
        Me.panFase4.Name = "panFase4"
        Me.panFase4.Size = New System.Drawing.Size(994, 480)
        Me.panFase4.TabIndex = 194
        '
        'panElencoOccupantiArticolo
        '
        Me.panElencoOccupantiArticolo.BackColor = System.Drawing.Color.White
        Me.panElencoOccupantiArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panElencoOccupantiArticolo.Controls.Add(Me.btnRimuoviTutti)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.btnAggiungiTutti)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.btnRicercaAnnullaOccupanti)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.Label19)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.btnRicercaConfermaOccupanti)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.GroupBox1)
        Me.panElencoOccupantiArticolo.Controls.Add(Me.GroupBox3)
        Me.panElencoOccupantiArticolo.Location = New System.Drawing.Point(119, 35)
        Me.panElencoOccupantiArticolo.Name = "panElencoOccupantiArticolo"
        Me.panElencoOccupantiArticolo.Size = New System.Drawing.Size(756, 411)
        Me.panElencoOccupantiArticolo.TabIndex = 208
        Me.panElencoOccupantiArticolo.Visible = False
        '
        'btnRimuoviTutti
        '
        Me.btnRimuoviTutti.BackColor = System.Drawing.Color.White
        Me.btnRimuoviTutti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRimuoviTutti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRimuoviTutti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRimuoviTutti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRimuoviTutti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRimuoviTutti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRimuoviTutti.Location = New System.Drawing.Point(256, 218)
        Me.btnRimuoviTutti.Name = "btnRimuoviTutti"
        Me.btnRimuoviTutti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRimuoviTutti.Size = New System.Drawing.Size(105, 46)
        Me.btnRimuoviTutti.TabIndex = 212
        Me.btnRimuoviTutti.Text = "< Rimuovi tutti"
        Me.btnRimuoviTutti.UseVisualStyleBackColor = False
        '
        'btnAggiungiTutti
        '
        Me.btnAggiungiTutti.BackColor = System.Drawing.Color.White
        Me.btnAggiungiTutti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAggiungiTutti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiungiTutti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiTutti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiTutti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAggiungiTutti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiTutti.Location = New System.Drawing.Point(256, 173)
        Me.btnAggiungiTutti.Name = "btnAggiungiTutti"
        Me.btnAggiungiTutti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAggiungiTutti.Size = New System.Drawing.Size(105, 46)
        Me.btnAggiungiTutti.TabIndex = 211
        Me.btnAggiungiTutti.Text = "Aggiungi tutti >"
        Me.btnAggiungiTutti.UseVisualStyleBackColor = False
        '
        'btnRicercaAnnullaOccupanti
        '
        Me.btnRicercaAnnullaOccupanti.BackColor = System.Drawing.Color.White
        Me.btnRicercaAnnullaOccupanti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRicercaAnnullaOccupanti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaAnnullaOccupanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnullaOccupanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaAnnullaOccupanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaAnnullaOccupanti.Image = CType(resources.GetObject("btnRicercaAnnullaOccupanti.Image"), System.Drawing.Image)
        Me.btnRicercaAnnullaOccupanti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicercaAnnullaOccupanti.Location = New System.Drawing.Point(609, 206)
        Me.btnRicercaAnnullaOccupanti.Name = "btnRicercaAnnullaOccupanti"
        Me.btnRicercaAnnullaOccupanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaAnnullaOccupanti.Size = New System.Drawing.Size(139, 46)
        Me.btnRicercaAnnullaOccupanti.TabIndex = 58
        Me.btnRicercaAnnullaOccupanti.Text = "Annulla / Chiudi"
        Me.btnRicercaAnnullaOccupanti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAnnullaOccupanti.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightBlue
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(754, 31)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "Associazione clienti all'articolo corrente:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRicercaConfermaOccupanti
        '
        Me.btnRicercaConfermaOccupanti.BackColor = System.Drawing.Color.White
        Me.btnRicercaConfermaOccupanti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRicercaConfermaOccupanti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaConfermaOccupanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaConfermaOccupanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaConfermaOccupanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaConfermaOccupanti.Image = CType(resources.GetObject("btnRicercaConfermaOccupanti.Image"), System.Drawing.Image)
        Me.btnRicercaConfermaOccupanti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicercaConfermaOccupanti.Location = New System.Drawing.Point(609, 161)
        Me.btnRicercaConfermaOccupanti.Name = "btnRicercaConfermaOccupanti"
        Me.btnRicercaConfermaOccupanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaConfermaOccupanti.Size = New System.Drawing.Size(139, 46)
        Me.btnRicercaConfermaOccupanti.TabIndex = 57
        Me.btnRicercaConfermaOccupanti.Text = "Conferma elenco"
        Me.btnRicercaConfermaOccupanti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaConfermaOccupanti.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.btnAggiungiOccupante)
        Me.GroupBox1.Controls.Add(Me.gridOccupanti)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 367)
        Me.GroupBox1.TabIndex = 217
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Clienti associati alla prenotazione:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(120, 98)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(110, 35)
        Me.Button2.TabIndex = 215
        Me.Button2.Text = "Rimuovi"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnAggiungiOccupante
        '
        Me.btnAggiungiOccupante.BackColor = System.Drawing.Color.White
        Me.btnAggiungiOccupante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAggiungiOccupante.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiungiOccupante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiOccupante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiOccupante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAggiungiOccupante.Image = CType(resources.GetObject("btnAggiungiOccupante.Image"), System.Drawing.Image)
        Me.btnAggiungiOccupante.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiOccupante.Location = New System.Drawing.Point(6, 98)
        Me.btnAggiungiOccupante.Name = "btnAggiungiOccupante"
        Me.btnAggiungiOccupante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAggiungiOccupante.Size = New System.Drawing.Size(115, 35)
        Me.btnAggiungiOccupante.TabIndex = 214
        Me.btnAggiungiOccupante.Text = "Aggiungi"
        Me.btnAggiungiOccupante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiOccupante.UseVisualStyleBackColor = False
        '
        'gridOccupanti
        '
        Me.gridOccupanti.AllowUserToAddRows = False
        Me.gridOccupanti.AllowUserToDeleteRows = False
        Me.gridOccupanti.AllowUserToResizeRows = False
        Me.gridOccupanti.BackgroundColor = System.Drawing.Color.White
        Me.gridOccupanti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOccupanti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridOccupanti.Location = New System.Drawing.Point(6, 136)
        Me.gridOccupanti.MultiSelect = False
        Me.gridOccupanti.Name = "gridOccupanti"
        Me.gridOccupanti.ReadOnly = True
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.gridOccupanti.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridOccupanti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOccupanti.Size = New System.Drawing.Size(224, 225)
        Me.gridOccupanti.TabIndex = 209
        '
        'Label20
        '
        Me.Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(227, 79)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "Per associare i clienti all'articolo corrente cliccare sulla riga corrispondente " &
    "nell'elenco." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per aggiungere un cliente all'elenco cliccar" &
    "e su ""Aggiungi""."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.gridOccupantiArticolo)
        Me.GroupBox3.Location = New System.Drawing.Point(367, 37)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(236, 367)
        Me.GroupBox3.TabIndex = 218
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Clienti associati all'articolo:"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(224, 61)
        Me.Label22.TabIndex = 216
        Me.Label22.Text = "Per rimuovere un cliente associato all'articolo corrente, cliccare sulla riga cor" &
    "rispondente nell'elenco."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gridOccupantiArticolo
        '
        Me.gridOccupantiArticolo.AllowUserToAddRows = False
        Me.gridOccupantiArticolo.AllowUserToDeleteRows = False
        Me.gridOccupantiArticolo.AllowUserToResizeRows = False
        Me.gridOccupantiArticolo.BackgroundColor = System.Drawing.Color.White
        Me.gridOccupantiArticolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOccupantiArticolo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridOccupantiArticolo.Location = New System.Drawing.Point(7, 98)
        Me.gridOccupantiArticolo.MultiSelect = False
        Me.gridOccupantiArticolo.Name = "gridOccupantiArticolo"
        Me.gridOccupantiArticolo.ReadOnly = True
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.gridOccupantiArticolo.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridOccupantiArticolo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOccupantiArticolo.Size = New System.Drawing.Size(224, 263)
        Me.gridOccupantiArticolo.TabIndex = 208
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 13)
        Me.Label8.TabIndex = 205
        Me.Label8.Text = "4. Riepilogo articoli scelti:"
        '
        'msSelezionePosti
        '
        Me.msSelezionePosti.AllowUserToAddRows = False
        Me.msSelezionePosti.AllowUserToDeleteRows = False
        Me.msSelezionePosti.AllowUserToResizeRows = False
        Me.msSelezionePosti.BackgroundColor = System.Drawing.Color.White
        Me.msSelezionePosti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msSelezionePosti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.msSelezionePosti.Location = New System.Drawing.Point(6, 85)
        Me.msSelezionePosti.MultiSelect = False
        Me.msSelezionePosti.Name = "msSelezionePosti"
        Me.msSelezionePosti.ReadOnly = True
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.msSelezionePosti.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.msSelezionePosti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msSelezionePosti.Size = New System.Drawing.Size(980, 392)
        Me.msSelezionePosti.TabIndex = 207
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(6, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(980, 66)
        Me.Label11.TabIndex = 206
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'panSelezioneMappa
        '
        Me.panSelezioneMappa.Controls.Add(Me.Label15)
        Me.panSelezioneMappa.Controls.Add(Me.btnAdattaMappa)
        Me.panSelezioneMappa.Controls.Add(Me.btnRicaricaMappa)
        Me.panSelezioneMappa.Controls.Add(Me.msMappaArticoli)
        Me.panSelezioneMappa.Controls.Add(Me.Panel9)
        Me.panSelezioneMappa.Controls.Add(Me.btnTornaSelezionePosti)
        Me.panSelezioneMappa.Controls.Add(Me.rtbArticoloSel)
        Me.panSelezioneMappa.Controls.Add(Me._cmdSceltaZoom_0)
        Me.panSelezioneMappa.Controls.Add(Me._cmdSceltaZoom_1)
        Me.panSelezioneMappa.Location = New System.Drawing.Point(0, 726)
        Me.panSelezioneMappa.Name = "panSelezioneMappa"
        Me.panSelezioneMappa.Size = New System.Drawing.Size(989, 275)
        Me.panSelezioneMappa.TabIndex = 206
        Me.panSelezioneMappa.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(3, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(846, 15)
        Me.Label15.TabIndex = 207
        Me.Label15.Text = "Nella seguente mappa sono visualizzati i posti disponibili per gli articoli scelti" &
    ". Per selezionare/deselezionare un posto cliccare sul numero corrispondente."
        '
        'btnAdattaMappa
        '
        Me.btnAdattaMappa.BackColor = System.Drawing.Color.White
        Me.btnAdattaMappa.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdattaMappa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdattaMappa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdattaMappa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdattaMappa.Image = CType(resources.GetObject("btnAdattaMappa.Image"), System.Drawing.Image)
        Me.btnAdattaMappa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdattaMappa.Location = New System.Drawing.Point(412, 3)
        Me.btnAdattaMappa.Name = "btnAdattaMappa"
        Me.btnAdattaMappa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdattaMappa.Size = New System.Drawing.Size(79, 40)
        Me.btnAdattaMappa.TabIndex = 194
        Me.btnAdattaMappa.Text = "100%"
        Me.btnAdattaMappa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdattaMappa.UseVisualStyleBackColor = False
        '
        'btnRicaricaMappa
        '
        Me.btnRicaricaMappa.BackColor = System.Drawing.Color.White
        Me.btnRicaricaMappa.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicaricaMappa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicaricaMappa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicaricaMappa.Image = CType(resources.GetObject("btnRicaricaMappa.Image"), System.Drawing.Image)
        Me.btnRicaricaMappa.Location = New System.Drawing.Point(223, 3)
        Me.btnRicaricaMappa.Name = "btnRicaricaMappa"
        Me.btnRicaricaMappa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicaricaMappa.Size = New System.Drawing.Size(98, 40)
        Me.btnRicaricaMappa.TabIndex = 193
        Me.btnRicaricaMappa.Text = "Ricarica"
        Me.btnRicaricaMappa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicaricaMappa.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.Controls.Add(Me.lblLegendaSelezionato)
        Me.Panel9.Controls.Add(Me.lblLegendaOccupato)
        Me.Panel9.Controls.Add(Me.lblLegendaLibero)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Location = New System.Drawing.Point(609, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(372, 40)
        Me.Panel9.TabIndex = 192
        '
        'lblLegendaSelezionato
        '
        Me.lblLegendaSelezionato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLegendaSelezionato.Location = New System.Drawing.Point(234, 6)
        Me.lblLegendaSelezionato.Name = "lblLegendaSelezionato"
        Me.lblLegendaSelezionato.Size = New System.Drawing.Size(112, 28)
        Me.lblLegendaSelezionato.TabIndex = 191
        Me.lblLegendaSelezionato.Text = "Scelto dal cliente"
        Me.lblLegendaSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLegendaOccupato
        '
        Me.lblLegendaOccupato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLegendaOccupato.Location = New System.Drawing.Point(167, 6)
        Me.lblLegendaOccupato.Name = "lblLegendaOccupato"
        Me.lblLegendaOccupato.Size = New System.Drawing.Size(68, 28)
        Me.lblLegendaOccupato.TabIndex = 190
        Me.lblLegendaOccupato.Text = "Occupato"
        Me.lblLegendaOccupato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLegendaLibero
        '
        Me.lblLegendaLibero.BackColor = System.Drawing.SystemColors.Control
        Me.lblLegendaLibero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLegendaLibero.Location = New System.Drawing.Point(119, 6)
        Me.lblLegendaLibero.Name = "lblLegendaLibero"
        Me.lblLegendaLibero.Size = New System.Drawing.Size(49, 28)
        Me.lblLegendaLibero.TabIndex = 189
        Me.lblLegendaLibero.Text = "Libero"
        Me.lblLegendaLibero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 188
        Me.Label10.Text = "Legenda colori:"
        '
        'btnTornaSelezionePosti
        '
        Me.btnTornaSelezionePosti.BackColor = System.Drawing.Color.White
        Me.btnTornaSelezionePosti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTornaSelezionePosti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTornaSelezionePosti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTornaSelezionePosti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTornaSelezionePosti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTornaSelezionePosti.Image = CType(resources.GetObject("btnTornaSelezionePosti.Image"), System.Drawing.Image)
        Me.btnTornaSelezionePosti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTornaSelezionePosti.Location = New System.Drawing.Point(3, 3)
        Me.btnTornaSelezionePosti.Name = "btnTornaSelezionePosti"
        Me.btnTornaSelezionePosti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTornaSelezionePosti.Size = New System.Drawing.Size(221, 40)
        Me.btnTornaSelezionePosti.TabIndex = 187
        Me.btnTornaSelezionePosti.Text = "Torna all'elenco degli articoli"
        Me.btnTornaSelezionePosti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTornaSelezionePosti.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(769, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(24, 33)
        Me.Label14.TabIndex = 182
        Me.Label14.Text = "€"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(194, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(20, 34)
        Me.Label12.TabIndex = 181
        Me.Label12.Text = "€"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(24, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(78, 30)
        Me.Label9.TabIndex = 179
        Me.Label9.Text = "Tot. listino:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConto
        '
        Me.lblConto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConto.AutoSize = True
        Me.lblConto.BackColor = System.Drawing.Color.Transparent
        Me.lblConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConto.ForeColor = System.Drawing.Color.Red
        Me.lblConto.Location = New System.Drawing.Point(108, 0)
        Me.lblConto.Name = "lblConto"
        Me.lblConto.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConto.Size = New System.Drawing.Size(80, 34)
        Me.lblConto.TabIndex = 178
        Me.lblConto.Text = "8.888,88"
        Me.lblConto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Articolo:"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me._cmdRicercaSpostamento_1)
        Me.FlowLayoutPanel1.Controls.Add(Me._cmdRicercaSpostamento_0)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblPrzScontato)
        Me.FlowLayoutPanel1.Controls.Add(Me._Label1_4)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblConto)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 667)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(994, 49)
        Me.FlowLayoutPanel1.TabIndex = 183
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2.Controls.Add(Me._Label1_3)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblSconto)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblTipoVariazione)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmdRicercaApplicaSconto)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(222, 5)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(5)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(351, 41)
        Me.FlowLayoutPanel2.TabIndex = 207
        '
        'lblTipoVariazione
        '
        Me.lblTipoVariazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoVariazione.AutoSize = True
        Me.lblTipoVariazione.BackColor = System.Drawing.Color.Transparent
        Me.lblTipoVariazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTipoVariazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoVariazione.ForeColor = System.Drawing.Color.Red
        Me.lblTipoVariazione.Location = New System.Drawing.Point(225, 0)
        Me.lblTipoVariazione.Name = "lblTipoVariazione"
        Me.lblTipoVariazione.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblTipoVariazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTipoVariazione.Size = New System.Drawing.Size(20, 29)
        Me.lblTipoVariazione.TabIndex = 169
        Me.lblTipoVariazione.Text = "€"
        Me.lblTipoVariazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLabelCodPren
        '
        Me.lblLabelCodPren.AutoSize = True
        Me.lblLabelCodPren.BackColor = System.Drawing.Color.Transparent
        Me.lblLabelCodPren.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelCodPren.Location = New System.Drawing.Point(6, 12)
        Me.lblLabelCodPren.Name = "lblLabelCodPren"
        Me.lblLabelCodPren.Size = New System.Drawing.Size(116, 15)
        Me.lblLabelCodPren.TabIndex = 207
        Me.lblLabelCodPren.Text = "Cod. operazione:"
        '
        'lblCodPren
        '
        Me.lblCodPren.AutoSize = True
        Me.lblCodPren.BackColor = System.Drawing.Color.Transparent
        Me.lblCodPren.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodPren.ForeColor = System.Drawing.Color.Red
        Me.lblCodPren.Location = New System.Drawing.Point(123, 5)
        Me.lblCodPren.Name = "lblCodPren"
        Me.lblCodPren.Size = New System.Drawing.Size(20, 25)
        Me.lblCodPren.TabIndex = 208
        Me.lblCodPren.Text = "-"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblLabelCodPren)
        Me.Panel1.Controls.Add(Me.lblCodPren)
        Me.Panel1.Controls.Add(Me.cmdSceltaNuovaPrenotazione)
        Me.Panel1.Controls.Add(Me.cmdRicercaEsci)
        Me.Panel1.Controls.Add(Me.panButtonDettagli)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 41)
        Me.Panel1.TabIndex = 209
        '
        'panSelezioneGiorni
        '
        Me.panSelezioneGiorni.Controls.Add(Me.Panel3)
        Me.panSelezioneGiorni.Location = New System.Drawing.Point(5, 722)
        Me.panSelezioneGiorni.Name = "panSelezioneGiorni"
        Me.panSelezioneGiorni.Size = New System.Drawing.Size(989, 207)
        Me.panSelezioneGiorni.TabIndex = 210
        Me.panSelezioneGiorni.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.imgGiorniSelezionati)
        Me.Panel3.Controls.Add(Me.lblGiorniSelezionati)
        Me.Panel3.Controls.Add(Me.imgTuttiGiorni)
        Me.Panel3.Controls.Add(Me.radioGiorniSelezionati)
        Me.Panel3.Controls.Add(Me.imgLimitaIngressi)
        Me.Panel3.Controls.Add(Me.lblTotGiorni)
        Me.Panel3.Controls.Add(Me.radioTuttiGiorni)
        Me.Panel3.Controls.Add(Me.chkLimitaIngressi)
        Me.Panel3.Controls.Add(Me.grpLimitaIngressi)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.btnRicercaAnnulla)
        Me.Panel3.Controls.Add(Me.btnRicercaConferma)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(989, 207)
        Me.Panel3.TabIndex = 119
        '
        'imgGiorniSelezionati
        '
        Me.imgGiorniSelezionati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgGiorniSelezionati.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGiorniSelezionati.Location = New System.Drawing.Point(16, 137)
        Me.imgGiorniSelezionati.Name = "imgGiorniSelezionati"
        Me.imgGiorniSelezionati.Size = New System.Drawing.Size(25, 25)
        Me.imgGiorniSelezionati.TabIndex = 135
        Me.imgGiorniSelezionati.TabStop = False
        Me.imgGiorniSelezionati.Visible = False
        '
        'lblGiorniSelezionati
        '
        Me.lblGiorniSelezionati.AutoSize = True
        Me.lblGiorniSelezionati.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiorniSelezionati.ForeColor = System.Drawing.Color.Red
        Me.lblGiorniSelezionati.Location = New System.Drawing.Point(242, 138)
        Me.lblGiorniSelezionati.Name = "lblGiorniSelezionati"
        Me.lblGiorniSelezionati.Size = New System.Drawing.Size(39, 20)
        Me.lblGiorniSelezionati.TabIndex = 133
        Me.lblGiorniSelezionati.Text = "888"
        '
        'imgTuttiGiorni
        '
        Me.imgTuttiGiorni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgTuttiGiorni.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTuttiGiorni.Location = New System.Drawing.Point(16, 110)
        Me.imgTuttiGiorni.Name = "imgTuttiGiorni"
        Me.imgTuttiGiorni.Size = New System.Drawing.Size(25, 25)
        Me.imgTuttiGiorni.TabIndex = 134
        Me.imgTuttiGiorni.TabStop = False
        Me.imgTuttiGiorni.Visible = False
        '
        'radioGiorniSelezionati
        '
        Me.radioGiorniSelezionati.AutoSize = True
        Me.radioGiorniSelezionati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioGiorniSelezionati.Location = New System.Drawing.Point(49, 138)
        Me.radioGiorniSelezionati.Name = "radioGiorniSelezionati"
        Me.radioGiorniSelezionati.Size = New System.Drawing.Size(197, 19)
        Me.radioGiorniSelezionati.TabIndex = 131
        Me.radioGiorniSelezionati.Text = "Solo nei giorni selezionati:"
        Me.radioGiorniSelezionati.UseVisualStyleBackColor = True
        '
        'imgLimitaIngressi
        '
        Me.imgLimitaIngressi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgLimitaIngressi.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLimitaIngressi.Location = New System.Drawing.Point(16, 9)
        Me.imgLimitaIngressi.Name = "imgLimitaIngressi"
        Me.imgLimitaIngressi.Size = New System.Drawing.Size(25, 25)
        Me.imgLimitaIngressi.TabIndex = 133
        Me.imgLimitaIngressi.TabStop = False
        Me.imgLimitaIngressi.Visible = False
        '
        'radioTuttiGiorni
        '
        Me.radioTuttiGiorni.AutoSize = True
        Me.radioTuttiGiorni.Checked = True
        Me.radioTuttiGiorni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioTuttiGiorni.Location = New System.Drawing.Point(49, 111)
        Me.radioTuttiGiorni.Name = "radioTuttiGiorni"
        Me.radioTuttiGiorni.Size = New System.Drawing.Size(106, 19)
        Me.radioTuttiGiorni.TabIndex = 130
        Me.radioTuttiGiorni.TabStop = True
        Me.radioTuttiGiorni.Text = "Tutti i giorni:"
        Me.radioTuttiGiorni.UseVisualStyleBackColor = True
        '
        'chkLimitaIngressi
        '
        Me.chkLimitaIngressi.AutoSize = True
        Me.chkLimitaIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimitaIngressi.Location = New System.Drawing.Point(49, 10)
        Me.chkLimitaIngressi.Name = "chkLimitaIngressi"
        Me.chkLimitaIngressi.Size = New System.Drawing.Size(200, 19)
        Me.chkLimitaIngressi.TabIndex = 128
        Me.chkLimitaIngressi.Text = "Numero limitato di ingressi"
        Me.chkLimitaIngressi.UseVisualStyleBackColor = True
        '
        'grpLimitaIngressi
        '
        Me.grpLimitaIngressi.Controls.Add(Me.Label18)
        Me.grpLimitaIngressi.Controls.Add(Me.txtNIngressiRimanenti)
        Me.grpLimitaIngressi.Controls.Add(Me.imgAzzeraConteggioIngressi)
        Me.grpLimitaIngressi.Controls.Add(Me.chkAzzeraConteggioIngressi)
        Me.grpLimitaIngressi.Controls.Add(Me.Label16)
        Me.grpLimitaIngressi.Controls.Add(Me.txtNIngressiConsentiti)
        Me.grpLimitaIngressi.Controls.Add(Me.cmbPeriodoAzzeramentoIngressi)
        Me.grpLimitaIngressi.Enabled = False
        Me.grpLimitaIngressi.Location = New System.Drawing.Point(5, 11)
        Me.grpLimitaIngressi.Name = "grpLimitaIngressi"
        Me.grpLimitaIngressi.Size = New System.Drawing.Size(808, 61)
        Me.grpLimitaIngressi.TabIndex = 129
        Me.grpLimitaIngressi.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(284, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 15)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "Rimanenti:"
        '
        'txtNIngressiRimanenti
        '
        Me.txtNIngressiRimanenti.BackColor = System.Drawing.Color.White
        Me.txtNIngressiRimanenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNIngressiRimanenti.Location = New System.Drawing.Point(365, 24)
        Me.txtNIngressiRimanenti.Name = "txtNIngressiRimanenti"
        Me.txtNIngressiRimanenti.ReadOnly = True
        Me.txtNIngressiRimanenti.Size = New System.Drawing.Size(58, 29)
        Me.txtNIngressiRimanenti.TabIndex = 136
        Me.txtNIngressiRimanenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imgAzzeraConteggioIngressi
        '
        Me.imgAzzeraConteggioIngressi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgAzzeraConteggioIngressi.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAzzeraConteggioIngressi.Location = New System.Drawing.Point(443, 28)
        Me.imgAzzeraConteggioIngressi.Name = "imgAzzeraConteggioIngressi"
        Me.imgAzzeraConteggioIngressi.Size = New System.Drawing.Size(25, 25)
        Me.imgAzzeraConteggioIngressi.TabIndex = 134
        Me.imgAzzeraConteggioIngressi.TabStop = False
        Me.imgAzzeraConteggioIngressi.Visible = False
        '
        'chkAzzeraConteggioIngressi
        '
        Me.chkAzzeraConteggioIngressi.AutoSize = True
        Me.chkAzzeraConteggioIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAzzeraConteggioIngressi.Location = New System.Drawing.Point(474, 30)
        Me.chkAzzeraConteggioIngressi.Name = "chkAzzeraConteggioIngressi"
        Me.chkAzzeraConteggioIngressi.Size = New System.Drawing.Size(197, 19)
        Me.chkAzzeraConteggioIngressi.TabIndex = 129
        Me.chkAzzeraConteggioIngressi.Text = "Azzerare il conteggio ogni:"
        Me.chkAzzeraConteggioIngressi.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(199, 15)
        Me.Label16.TabIndex = 109
        Me.Label16.Text = "Numero di ingressi consentiti:"
        '
        'txtNIngressiConsentiti
        '
        Me.txtNIngressiConsentiti.BackColor = System.Drawing.Color.White
        Me.txtNIngressiConsentiti.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNIngressiConsentiti.Location = New System.Drawing.Point(218, 24)
        Me.txtNIngressiConsentiti.Name = "txtNIngressiConsentiti"
        Me.txtNIngressiConsentiti.ReadOnly = True
        Me.txtNIngressiConsentiti.Size = New System.Drawing.Size(58, 29)
        Me.txtNIngressiConsentiti.TabIndex = 124
        Me.txtNIngressiConsentiti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbPeriodoAzzeramentoIngressi
        '
        Me.cmbPeriodoAzzeramentoIngressi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodoAzzeramentoIngressi.Enabled = False
        Me.cmbPeriodoAzzeramentoIngressi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeriodoAzzeramentoIngressi.FormattingEnabled = True
        Me.cmbPeriodoAzzeramentoIngressi.Location = New System.Drawing.Point(677, 22)
        Me.cmbPeriodoAzzeramentoIngressi.Name = "cmbPeriodoAzzeramentoIngressi"
        Me.cmbPeriodoAzzeramentoIngressi.Size = New System.Drawing.Size(122, 32)
        Me.cmbPeriodoAzzeramentoIngressi.TabIndex = 125
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(5, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(183, 15)
        Me.Label17.TabIndex = 126
        Me.Label17.Text = "Validità della prenotazione:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRicercaAnnulla
        '
        Me.btnRicercaAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRicercaAnnulla.BackColor = System.Drawing.Color.White
        Me.btnRicercaAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaAnnulla.Image = CType(resources.GetObject("btnRicercaAnnulla.Image"), System.Drawing.Image)
        Me.btnRicercaAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicercaAnnulla.Location = New System.Drawing.Point(864, 49)
        Me.btnRicercaAnnulla.Name = "btnRicercaAnnulla"
        Me.btnRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaAnnulla.Size = New System.Drawing.Size(120, 47)
        Me.btnRicercaAnnulla.TabIndex = 116
        Me.btnRicercaAnnulla.Text = "Annulla"
        Me.btnRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAnnulla.UseVisualStyleBackColor = False
        '
        'btnRicercaConferma
        '
        Me.btnRicercaConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRicercaConferma.BackColor = System.Drawing.Color.White
        Me.btnRicercaConferma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaConferma.Image = CType(resources.GetObject("btnRicercaConferma.Image"), System.Drawing.Image)
        Me.btnRicercaConferma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicercaConferma.Location = New System.Drawing.Point(864, 3)
        Me.btnRicercaConferma.Name = "btnRicercaConferma"
        Me.btnRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaConferma.Size = New System.Drawing.Size(120, 47)
        Me.btnRicercaConferma.TabIndex = 115
        Me.btnRicercaConferma.Text = "Conferma"
        Me.btnRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaConferma.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgvCalendario)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 137)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(974, 60)
        Me.GroupBox2.TabIndex = 132
        Me.GroupBox2.TabStop = False
        '
        'dgvCalendario
        '
        Me.dgvCalendario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCalendario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalendario.Location = New System.Drawing.Point(3, 31)
        Me.dgvCalendario.Name = "dgvCalendario"
        Me.dgvCalendario.Size = New System.Drawing.Size(968, 26)
        Me.dgvCalendario.TabIndex = 106
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(81, 25)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(126, 32)
        Me.ObjCercaCliente1.TabIndex = 207
        '
        'treeCat
        '
        Me.treeCat.ChildBackColorNormal = System.Drawing.Color.White
        Me.treeCat.ChildBackColorSelected = System.Drawing.Color.LightCoral
        Me.treeCat.ChildFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.treeCat.ChildForeColorNormal = System.Drawing.Color.Black
        Me.treeCat.ChildForeColorSelected = System.Drawing.Color.White
        Me.treeCat.FatherBackColorNormal = System.Drawing.Color.White
        Me.treeCat.FatherBackColorSelected = System.Drawing.Color.White
        Me.treeCat.FatherFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.treeCat.FatherForeColorNormal = System.Drawing.Color.Red
        Me.treeCat.FatherForeColorSelected = System.Drawing.Color.Red
        Me.treeCat.Location = New System.Drawing.Point(1, 50)
        Me.treeCat.MultiSelect = False
        Me.treeCat.Name = "treeCat"
        Me.treeCat.Size = New System.Drawing.Size(223, 425)
        Me.treeCat.TabIndex = 209
        '
        'frmPrenotazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 1002)
        Me.Controls.Add(Me.panSelezioneMappa)
        Me.Controls.Add(Me.panFase1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panSelezioneGiorni)
        Me.Controls.Add(Me.panFase3)
        Me.Controls.Add(Me.panFase4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.Name = "frmPrenotazione"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel4.ResumeLayout(False)
        CType(Me.msRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRicerca.ResumeLayout(False)
        Me.tlpRicerca.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me._imgRegole_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me._imgRegole_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgG_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgG_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.msListino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msMappaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtonDettagli.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.imgRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMostraDettArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFase1.ResumeLayout(False)
        Me.panFase1.PerformLayout()
        Me.panFase3.ResumeLayout(False)
        Me.panFase3.PerformLayout()
        Me.panFase4.ResumeLayout(False)
        Me.panFase4.PerformLayout()
        Me.panElencoOccupantiArticolo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gridOccupanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.gridOccupantiArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msSelezionePosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelezioneMappa.ResumeLayout(False)
        Me.panSelezioneMappa.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panSelezioneGiorni.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.imgGiorniSelezionati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTuttiGiorni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLimitaIngressi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLimitaIngressi.ResumeLayout(False)
        Me.grpLimitaIngressi.PerformLayout()
        CType(Me.imgAzzeraConteggioIngressi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
