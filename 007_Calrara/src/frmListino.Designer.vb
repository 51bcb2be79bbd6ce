Partial Class frmListino
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListino))
        Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabListino = New System.Windows.Forms.TabControl()
        Me._tabListino_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.gridListaListini = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRicercaAnnullaListino = New System.Windows.Forms.Button()
        Me.btnRicercaSalvaListino = New System.Windows.Forms.Button()
        Me.txtNomeListino = New System.Windows.Forms.TextBox()
        Me.chkLstAttivo = New System.Windows.Forms.CheckBox()
        Me.imgLstAttivo = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me._tabListino_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame3 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnRicercaEsportaListinoArticolo = New System.Windows.Forms.Button()
        Me.btnRicercaArchivioArticoli = New System.Windows.Forms.Button()
        Me.imgSelMultipla = New System.Windows.Forms.PictureBox()
        Me.chkSelMultipla = New System.Windows.Forms.CheckBox()
        Me.treeCat = New Calrara.clsTreeCategorie()
        Me.btnRicercaStampaListinoArticolo = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolNuovo = New System.Windows.Forms.ToolStripButton()
        Me.toolModifica = New System.Windows.Forms.ToolStripButton()
        Me.toolElimina = New System.Windows.Forms.ToolStripButton()
        Me.panRicerca = New System.Windows.Forms.Panel()
        Me.tlpRicerca = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.imgFiltro3 = New System.Windows.Forms.PictureBox()
        Me.chkFiltro1 = New System.Windows.Forms.CheckBox()
        Me.imgFiltro1 = New System.Windows.Forms.PictureBox()
        Me._cmbFiltro_4 = New fgen.clsMyCombo()
        Me.imgFiltro0 = New System.Windows.Forms.PictureBox()
        Me.chkFiltro0 = New System.Windows.Forms.CheckBox()
        Me._cmbFiltro_0 = New System.Windows.Forms.ComboBox()
        Me.chkFiltro3 = New System.Windows.Forms.CheckBox()
        Me._cmbFiltro_1 = New fgen.clsMyCombo()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.imgFiltro2 = New System.Windows.Forms.PictureBox()
        Me.chkFiltro2 = New System.Windows.Forms.CheckBox()
        Me.imgG1 = New System.Windows.Forms.PictureBox()
        Me._cmbFiltro_2 = New System.Windows.Forms.ComboBox()
        Me.imgG0 = New System.Windows.Forms.PictureBox()
        Me.optG0 = New System.Windows.Forms.RadioButton()
        Me._cmbFiltro_3 = New fgen.clsMyCombo()
        Me.optG1 = New System.Windows.Forms.RadioButton()
        Me.imgRicerca = New System.Windows.Forms.PictureBox()
        Me.chkRicerca = New System.Windows.Forms.CheckBox()
        Me.imgMostraDettArticolo = New System.Windows.Forms.PictureBox()
        Me.chkMostraDettArticolo = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtVoceListinoSelezionata = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvListino = New System.Windows.Forms.DataGridView()
        Me.txtArticoliSelezionati = New System.Windows.Forms.TextBox()
        Me._tabListino_TabPage3 = New System.Windows.Forms.TabPage()
        Me.fraRegole = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmbOre = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me._cmdRicercaNuovo_3 = New System.Windows.Forms.Button()
        Me._cmdRicercaModifica_3 = New System.Windows.Forms.Button()
        Me.cmbSettore = New fgen.clsMyCombo()
        Me._cmdSceltaAggiorna_3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me._cmdRicercaNuovo_1 = New System.Windows.Forms.Button()
        Me._cmdRicercaModifica_1 = New System.Windows.Forms.Button()
        Me.cmbFasciaOraria = New fgen.clsMyCombo()
        Me._cmdSceltaAggiorna_1 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._chkRegole_4 = New System.Windows.Forms.CheckBox()
        Me._imgRegole_4 = New System.Windows.Forms.PictureBox()
        Me.txtPrezzoUnico = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdRicercaPrezzoUnico = New System.Windows.Forms.Button()
        Me.fraGiorni = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmbFormule = New fgen.clsMyCombo()
        Me._cmdRicercaNuovo_2 = New System.Windows.Forms.Button()
        Me._cmdRicercaModifica_2 = New System.Windows.Forms.Button()
        Me._cmdSceltaAggiorna_2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbGiorno = New System.Windows.Forms.ComboBox()
        Me._optG_0 = New System.Windows.Forms.RadioButton()
        Me._optG_1 = New System.Windows.Forms.RadioButton()
        Me._imgG_1 = New System.Windows.Forms.PictureBox()
        Me._imgG_0 = New System.Windows.Forms.PictureBox()
        Me._chkRegole_1 = New System.Windows.Forms.CheckBox()
        Me._chkRegole_0 = New System.Windows.Forms.CheckBox()
        Me._chkRegole_2 = New System.Windows.Forms.CheckBox()
        Me._cmbPrezzo_0 = New System.Windows.Forms.ComboBox()
        Me._chkRegole_3 = New System.Windows.Forms.CheckBox()
        Me._cmbPrezzo_1 = New System.Windows.Forms.ComboBox()
        Me._cmbPrezzo_2 = New System.Windows.Forms.ComboBox()
        Me._lblPrezzo_2 = New System.Windows.Forms.Label()
        Me._lblPrezzo_1 = New System.Windows.Forms.Label()
        Me._imgRegole_3 = New System.Windows.Forms.PictureBox()
        Me._imgRegole_0 = New System.Windows.Forms.PictureBox()
        Me._imgRegole_1 = New System.Windows.Forms.PictureBox()
        Me._imgRegole_2 = New System.Windows.Forms.PictureBox()
        Me._lblPrezzo_0 = New System.Windows.Forms.Label()
        Me._tabListino_TabPage4 = New System.Windows.Forms.TabPage()
        Me.Frame10 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblListinoRiepilogo = New System.Windows.Forms.Label()
        Me.panDescrizionePersonalizzata = New System.Windows.Forms.Panel()
        Me.btnRicercaAnnullaDescrizione = New System.Windows.Forms.Button()
        Me.btnRicercaConfermaDescrizione = New System.Windows.Forms.Button()
        Me.gridQuantitaArticolo = New System.Windows.Forms.DataGridView()
        Me.btnRicercaPersonalizzaDescrizione = New System.Windows.Forms.Button()
        Me.gridRiepilogo = New System.Windows.Forms.DataGridView()
        Me.txtArticolo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._cmdSceltaSpostamento_1 = New System.Windows.Forms.Button()
        Me._cmdSceltaSpostamento_0 = New System.Windows.Forms.Button()
        Me.cmdRicercaEsci = New System.Windows.Forms.Button()
        Me.lblSelezioni = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblOperazioni = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panFasi = New System.Windows.Forms.Panel()
        Me._cmdRicercaModifica_0 = New System.Windows.Forms.ToolStripButton()
        Me._cmdRicercaNuovo_0 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRicercaCopiaListino = New System.Windows.Forms.ToolStripButton()
        Me.tabListino.SuspendLayout()
        Me._tabListino_TabPage0.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gridListaListini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.imgLstAttivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me._tabListino_TabPage1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.imgSelMultipla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.panRicerca.SuspendLayout()
        Me.tlpRicerca.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.imgFiltro3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFiltro1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFiltro0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.imgFiltro2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgG0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMostraDettArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabListino_TabPage3.SuspendLayout()
        Me.fraRegole.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me._imgRegole_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGiorni.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me._imgG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgG_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgRegole_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabListino_TabPage4.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panDescrizionePersonalizzata.SuspendLayout()
        CType(Me.gridQuantitaArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFasi.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabListino
        '
        Me.tabListino.Controls.Add(Me._tabListino_TabPage0)
        Me.tabListino.Controls.Add(Me._tabListino_TabPage1)
        Me.tabListino.Controls.Add(Me._tabListino_TabPage3)
        Me.tabListino.Controls.Add(Me._tabListino_TabPage4)
        Me.tabListino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabListino.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabListino.Location = New System.Drawing.Point(0, 49)
        Me.tabListino.Name = "tabListino"
        Me.tabListino.SelectedIndex = 0
        Me.tabListino.Size = New System.Drawing.Size(996, 605)
        Me.tabListino.TabIndex = 0
        '
        '_tabListino_TabPage0
        '
        Me._tabListino_TabPage0.Controls.Add(Me.Frame2)
        Me._tabListino_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._tabListino_TabPage0.Name = "_tabListino_TabPage0"
        Me._tabListino_TabPage0.Size = New System.Drawing.Size(988, 579)
        Me._tabListino_TabPage0.TabIndex = 0
        Me._tabListino_TabPage0.Text = "1. Seleziona listino"
        Me._tabListino_TabPage0.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Window
        Me.Frame2.Controls.Add(Me.GroupBox5)
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(988, 579)
        Me.Frame2.TabIndex = 11
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gridListaListini)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.Toolbar1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(970, 556)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Seleziona un listino:"
        '
        'gridListaListini
        '
        Me.gridListaListini.AllowUserToAddRows = False
        Me.gridListaListini.AllowUserToDeleteRows = False
        Me.gridListaListini.AllowUserToResizeRows = False
        Me.gridListaListini.BackgroundColor = System.Drawing.Color.White
        Me.gridListaListini.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridListaListini.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridListaListini.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridListaListini.Location = New System.Drawing.Point(3, 173)
        Me.gridListaListini.MultiSelect = False
        Me.gridListaListini.Name = "gridListaListini"
        Me.gridListaListini.ReadOnly = True
        dataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightCoral
        dataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.gridListaListini.RowsDefaultCellStyle = dataGridViewCellStyle7
        Me.gridListaListini.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridListaListini.Size = New System.Drawing.Size(964, GRID_LISTINI_MIN)
        Me.gridListaListini.TabIndex = 144
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnRicercaAnnullaListino)
        Me.Panel1.Controls.Add(Me.btnRicercaSalvaListino)
        Me.Panel1.Controls.Add(Me.txtNomeListino)
        Me.Panel1.Controls.Add(Me.chkLstAttivo)
        Me.Panel1.Controls.Add(Me.imgLstAttivo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(3, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 91)
        Me.Panel1.TabIndex = 152
        '
        'btnRicercaAnnullaListino
        '
        Me.btnRicercaAnnullaListino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnullaListino.Image = CType(resources.GetObject("btnRicercaAnnullaListino.Image"), System.Drawing.Image)
        Me.btnRicercaAnnullaListino.Location = New System.Drawing.Point(617, 13)
        Me.btnRicercaAnnullaListino.Name = "btnRicercaAnnullaListino"
        Me.btnRicercaAnnullaListino.Size = New System.Drawing.Size(120, 57)
        Me.btnRicercaAnnullaListino.TabIndex = 152
        Me.btnRicercaAnnullaListino.Text = "Annulla"
        Me.btnRicercaAnnullaListino.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAnnullaListino.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaAnnullaListino.UseVisualStyleBackColor = True
        '
        'btnRicercaSalvaListino
        '
        Me.btnRicercaSalvaListino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaSalvaListino.Image = CType(resources.GetObject("btnRicercaSalvaListino.Image"), System.Drawing.Image)
        Me.btnRicercaSalvaListino.Location = New System.Drawing.Point(509, 13)
        Me.btnRicercaSalvaListino.Name = "btnRicercaSalvaListino"
        Me.btnRicercaSalvaListino.Size = New System.Drawing.Size(109, 57)
        Me.btnRicercaSalvaListino.TabIndex = 151
        Me.btnRicercaSalvaListino.Text = "Salva"
        Me.btnRicercaSalvaListino.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaSalvaListino.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaSalvaListino.UseVisualStyleBackColor = True
        '
        'txtNomeListino
        '
        Me.txtNomeListino.AcceptsReturn = True
        Me.txtNomeListino.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeListino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNomeListino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNomeListino.Location = New System.Drawing.Point(132, 13)
        Me.txtNomeListino.MaxLength = 0
        Me.txtNomeListino.Name = "txtNomeListino"
        Me.txtNomeListino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNomeListino.Size = New System.Drawing.Size(349, 21)
        Me.txtNomeListino.TabIndex = 147
        '
        'chkLstAttivo
        '
        Me.chkLstAttivo.BackColor = System.Drawing.SystemColors.Control
        Me.chkLstAttivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLstAttivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLstAttivo.Location = New System.Drawing.Point(132, 45)
        Me.chkLstAttivo.Name = "chkLstAttivo"
        Me.chkLstAttivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLstAttivo.Size = New System.Drawing.Size(349, 25)
        Me.chkLstAttivo.TabIndex = 148
        Me.chkLstAttivo.Text = "Imposta come listino attualmente in uso dai clienti"
        Me.chkLstAttivo.UseVisualStyleBackColor = False
        '
        'imgLstAttivo
        '
        Me.imgLstAttivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLstAttivo.Location = New System.Drawing.Point(101, 45)
        Me.imgLstAttivo.Name = "imgLstAttivo"
        Me.imgLstAttivo.Size = New System.Drawing.Size(25, 25)
        Me.imgLstAttivo.TabIndex = 150
        Me.imgLstAttivo.TabStop = False
        Me.imgLstAttivo.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(34, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "Nome listino:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button6, Me._Toolbar1_Button3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripButton3})
        Me.Toolbar1.Location = New System.Drawing.Point(3, 17)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(964, 52)
        Me.Toolbar1.TabIndex = 146
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(88, 49)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna elenco"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.Image = CType(resources.GetObject("_Toolbar1_Button6.Image"), System.Drawing.Image)
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(72, 49)
        Me._Toolbar1_Button6.Tag = "nuovo"
        Me._Toolbar1_Button6.Text = "Nuovo listino"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(166, 49)
        Me._Toolbar1_Button3.Tag = "modifica"
        Me._Toolbar1_Button3.Text = "Modifica nome listino selezionato"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(125, 49)
        Me.ToolStripButton1.Tag = "copia"
        Me.ToolStripButton1.Text = "Copia listino selezionato"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(130, 49)
        Me.ToolStripButton2.Tag = "elimina"
        Me.ToolStripButton2.Text = "Elimina listino selezionato"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(134, 49)
        Me.ToolStripButton4.Tag = "stampa"
        Me.ToolStripButton4.Text = "Stampa listino selezionato"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(135, 49)
        Me.ToolStripButton3.Tag = "esporta"
        Me.ToolStripButton3.Text = "Esporta listino selezionato"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tabListino_TabPage1
        '
        Me._tabListino_TabPage1.Controls.Add(Me.Frame3)
        Me._tabListino_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._tabListino_TabPage1.Name = "_tabListino_TabPage1"
        Me._tabListino_TabPage1.Size = New System.Drawing.Size(988, 579)
        Me._tabListino_TabPage1.TabIndex = 1
        Me._tabListino_TabPage1.Text = "2. Seleziona articolo"
        Me._tabListino_TabPage1.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Window
        Me.Frame3.Controls.Add(Me.GroupBox4)
        Me.Frame3.Controls.Add(Me.GroupBox3)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(988, 579)
        Me.Frame3.TabIndex = 9
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnRicercaEsportaListinoArticolo)
        Me.GroupBox4.Controls.Add(Me.btnRicercaArchivioArticoli)
        Me.GroupBox4.Controls.Add(Me.imgSelMultipla)
        Me.GroupBox4.Controls.Add(Me.chkSelMultipla)
        Me.GroupBox4.Controls.Add(Me.treeCat)
        Me.GroupBox4.Controls.Add(Me.btnRicercaStampaListinoArticolo)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(235, 567)
        Me.GroupBox4.TabIndex = 97
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lista articoli:"
        '
        'btnRicercaEsportaListinoArticolo
        '
        Me.btnRicercaEsportaListinoArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaEsportaListinoArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaEsportaListinoArticolo.Image = CType(resources.GetObject("btnRicercaEsportaListinoArticolo.Image"), System.Drawing.Image)
        Me.btnRicercaEsportaListinoArticolo.Location = New System.Drawing.Point(6, 517)
        Me.btnRicercaEsportaListinoArticolo.Name = "btnRicercaEsportaListinoArticolo"
        Me.btnRicercaEsportaListinoArticolo.Size = New System.Drawing.Size(223, 44)
        Me.btnRicercaEsportaListinoArticolo.TabIndex = 195
        Me.btnRicercaEsportaListinoArticolo.Text = "Esporta listino visualizzato"
        Me.btnRicercaEsportaListinoArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaEsportaListinoArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaEsportaListinoArticolo.UseVisualStyleBackColor = False
        '
        'btnRicercaArchivioArticoli
        '
        Me.btnRicercaArchivioArticoli.BackColor = System.Drawing.SystemColors.Control
        Me.btnRicercaArchivioArticoli.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaArchivioArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaArchivioArticoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaArchivioArticoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaArchivioArticoli.Image = CType(resources.GetObject("btnRicercaArchivioArticoli.Image"), System.Drawing.Image)
        Me.btnRicercaArchivioArticoli.Location = New System.Drawing.Point(6, 431)
        Me.btnRicercaArchivioArticoli.Name = "btnRicercaArchivioArticoli"
        Me.btnRicercaArchivioArticoli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaArchivioArticoli.Size = New System.Drawing.Size(223, 44)
        Me.btnRicercaArchivioArticoli.TabIndex = 194
        Me.btnRicercaArchivioArticoli.Text = "Aggiungi / Modifica articoli"
        Me.btnRicercaArchivioArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaArchivioArticoli.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaArchivioArticoli.UseVisualStyleBackColor = True
        '
        'imgSelMultipla
        '
        Me.imgSelMultipla.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSelMultipla.Location = New System.Drawing.Point(15, 382)
        Me.imgSelMultipla.Name = "imgSelMultipla"
        Me.imgSelMultipla.Size = New System.Drawing.Size(25, 25)
        Me.imgSelMultipla.TabIndex = 93
        Me.imgSelMultipla.TabStop = False
        '
        'chkSelMultipla
        '
        Me.chkSelMultipla.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelMultipla.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelMultipla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelMultipla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelMultipla.Location = New System.Drawing.Point(51, 381)
        Me.chkSelMultipla.Name = "chkSelMultipla"
        Me.chkSelMultipla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelMultipla.Size = New System.Drawing.Size(178, 25)
        Me.chkSelMultipla.TabIndex = 8
        Me.chkSelMultipla.Text = "Seleziona più articoli"
        Me.chkSelMultipla.UseVisualStyleBackColor = False
        '
        'treeCat
        '
        Me.treeCat.BackColor = System.Drawing.SystemColors.Window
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
        Me.treeCat.Location = New System.Drawing.Point(6, 20)
        Me.treeCat.MultiSelect = False
        Me.treeCat.Name = "treeCat"
        Me.treeCat.Size = New System.Drawing.Size(223, 355)
        Me.treeCat.TabIndex = 94
        '
        'btnRicercaStampaListinoArticolo
        '
        Me.btnRicercaStampaListinoArticolo.BackColor = System.Drawing.SystemColors.Control
        Me.btnRicercaStampaListinoArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaStampaListinoArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaStampaListinoArticolo.Image = CType(resources.GetObject("btnRicercaStampaListinoArticolo.Image"), System.Drawing.Image)
        Me.btnRicercaStampaListinoArticolo.Location = New System.Drawing.Point(6, 474)
        Me.btnRicercaStampaListinoArticolo.Name = "btnRicercaStampaListinoArticolo"
        Me.btnRicercaStampaListinoArticolo.Size = New System.Drawing.Size(223, 44)
        Me.btnRicercaStampaListinoArticolo.TabIndex = 47
        Me.btnRicercaStampaListinoArticolo.Text = "Stampa listino visualizzato"
        Me.btnRicercaStampaListinoArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaStampaListinoArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaStampaListinoArticolo.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ToolStrip1)
        Me.GroupBox3.Controls.Add(Me.panRicerca)
        Me.GroupBox3.Controls.Add(Me.imgRicerca)
        Me.GroupBox3.Controls.Add(Me.chkRicerca)
        Me.GroupBox3.Controls.Add(Me.imgMostraDettArticolo)
        Me.GroupBox3.Controls.Add(Me.chkMostraDettArticolo)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtVoceListinoSelezionata)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.dgvListino)
        Me.GroupBox3.Controls.Add(Me.txtArticoliSelezionati)
        Me.GroupBox3.Location = New System.Drawing.Point(244, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(741, 567)
        Me.GroupBox3.TabIndex = 96
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Voci di listino che contengono gli articoli selezionati:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNuovo, Me.toolModifica, Me.toolElimina})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(735, 52)
        Me.ToolStrip1.TabIndex = 205
        '
        'toolNuovo
        '
        Me.toolNuovo.Image = CType(resources.GetObject("toolNuovo.Image"), System.Drawing.Image)
        Me.toolNuovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolNuovo.Name = "toolNuovo"
        Me.toolNuovo.Size = New System.Drawing.Size(109, 49)
        Me.toolNuovo.Tag = "nuovo"
        Me.toolNuovo.Text = "Nuova voce di listino"
        Me.toolNuovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolModifica
        '
        Me.toolModifica.Image = CType(resources.GetObject("toolModifica.Image"), System.Drawing.Image)
        Me.toolModifica.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolModifica.Name = "toolModifica"
        Me.toolModifica.Size = New System.Drawing.Size(174, 49)
        Me.toolModifica.Tag = "modifica"
        Me.toolModifica.Text = "Modifica voce di listino selezionata"
        Me.toolModifica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolElimina
        '
        Me.toolElimina.Image = CType(resources.GetObject("toolElimina.Image"), System.Drawing.Image)
        Me.toolElimina.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolElimina.Name = "toolElimina"
        Me.toolElimina.Size = New System.Drawing.Size(167, 49)
        Me.toolElimina.Tag = "elimina"
        Me.toolElimina.Text = "Elimina voce di listino selezionata"
        Me.toolElimina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'panRicerca
        '
        Me.panRicerca.Controls.Add(Me.tlpRicerca)
        Me.panRicerca.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panRicerca.Location = New System.Drawing.Point(3, 415)
        Me.panRicerca.Name = "panRicerca"
        Me.panRicerca.Size = New System.Drawing.Size(735, 149)
        Me.panRicerca.TabIndex = 204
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
        Me.tlpRicerca.Size = New System.Drawing.Size(735, 149)
        Me.tlpRicerca.TabIndex = 188
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.imgFiltro3)
        Me.Panel5.Controls.Add(Me.chkFiltro1)
        Me.Panel5.Controls.Add(Me.imgFiltro1)
        Me.Panel5.Controls.Add(Me._cmbFiltro_4)
        Me.Panel5.Controls.Add(Me.imgFiltro0)
        Me.Panel5.Controls.Add(Me.chkFiltro0)
        Me.Panel5.Controls.Add(Me._cmbFiltro_0)
        Me.Panel5.Controls.Add(Me.chkFiltro3)
        Me.Panel5.Controls.Add(Me._cmbFiltro_1)
        Me.Panel5.Location = New System.Drawing.Point(4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(723, 67)
        Me.Panel5.TabIndex = 106
        '
        'imgFiltro3
        '
        Me.imgFiltro3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFiltro3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFiltro3.Location = New System.Drawing.Point(3, 6)
        Me.imgFiltro3.Name = "imgFiltro3"
        Me.imgFiltro3.Size = New System.Drawing.Size(25, 25)
        Me.imgFiltro3.TabIndex = 99
        Me.imgFiltro3.TabStop = False
        Me.imgFiltro3.Visible = False
        '
        'chkFiltro1
        '
        Me.chkFiltro1.BackColor = System.Drawing.SystemColors.Control
        Me.chkFiltro1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFiltro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltro1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFiltro1.Location = New System.Drawing.Point(502, 8)
        Me.chkFiltro1.Name = "chkFiltro1"
        Me.chkFiltro1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFiltro1.Size = New System.Drawing.Size(198, 23)
        Me.chkFiltro1.TabIndex = 14
        Me.chkFiltro1.Text = "FASCIA ORARIA"
        Me.chkFiltro1.UseVisualStyleBackColor = False
        '
        'imgFiltro1
        '
        Me.imgFiltro1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFiltro1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFiltro1.Location = New System.Drawing.Point(472, 6)
        Me.imgFiltro1.Name = "imgFiltro1"
        Me.imgFiltro1.Size = New System.Drawing.Size(25, 25)
        Me.imgFiltro1.TabIndex = 105
        Me.imgFiltro1.TabStop = False
        Me.imgFiltro1.Visible = False
        '
        '_cmbFiltro_4
        '
        Me._cmbFiltro_4.BackColor = System.Drawing.Color.White
        Me._cmbFiltro_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFiltro_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFiltro_4.Enabled = False
        Me._cmbFiltro_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFiltro_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFiltro_4.Location = New System.Drawing.Point(34, 35)
        Me._cmbFiltro_4.Name = "_cmbFiltro_4"
        Me._cmbFiltro_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFiltro_4.Size = New System.Drawing.Size(197, 28)
        Me._cmbFiltro_4.TabIndex = 11
        '
        'imgFiltro0
        '
        Me.imgFiltro0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFiltro0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFiltro0.Location = New System.Drawing.Point(238, 6)
        Me.imgFiltro0.Name = "imgFiltro0"
        Me.imgFiltro0.Size = New System.Drawing.Size(25, 25)
        Me.imgFiltro0.TabIndex = 102
        Me.imgFiltro0.TabStop = False
        Me.imgFiltro0.Visible = False
        '
        'chkFiltro0
        '
        Me.chkFiltro0.BackColor = System.Drawing.SystemColors.Control
        Me.chkFiltro0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFiltro0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltro0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFiltro0.Location = New System.Drawing.Point(268, 8)
        Me.chkFiltro0.Name = "chkFiltro0"
        Me.chkFiltro0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFiltro0.Size = New System.Drawing.Size(198, 23)
        Me.chkFiltro0.TabIndex = 12
        Me.chkFiltro0.Text = "ORE"
        Me.chkFiltro0.UseVisualStyleBackColor = False
        '
        '_cmbFiltro_0
        '
        Me._cmbFiltro_0.BackColor = System.Drawing.Color.White
        Me._cmbFiltro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFiltro_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFiltro_0.Enabled = False
        Me._cmbFiltro_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFiltro_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFiltro_0.Location = New System.Drawing.Point(268, 35)
        Me._cmbFiltro_0.Name = "_cmbFiltro_0"
        Me._cmbFiltro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFiltro_0.Size = New System.Drawing.Size(198, 28)
        Me._cmbFiltro_0.TabIndex = 13
        '
        'chkFiltro3
        '
        Me.chkFiltro3.BackColor = System.Drawing.SystemColors.Control
        Me.chkFiltro3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFiltro3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltro3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFiltro3.Location = New System.Drawing.Point(34, 8)
        Me.chkFiltro3.Name = "chkFiltro3"
        Me.chkFiltro3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFiltro3.Size = New System.Drawing.Size(198, 23)
        Me.chkFiltro3.TabIndex = 10
        Me.chkFiltro3.Text = "SETTORE / ZONA"
        Me.chkFiltro3.UseVisualStyleBackColor = False
        '
        '_cmbFiltro_1
        '
        Me._cmbFiltro_1.BackColor = System.Drawing.Color.White
        Me._cmbFiltro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFiltro_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFiltro_1.Enabled = False
        Me._cmbFiltro_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFiltro_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFiltro_1.Location = New System.Drawing.Point(502, 35)
        Me._cmbFiltro_1.Name = "_cmbFiltro_1"
        Me._cmbFiltro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFiltro_1.Size = New System.Drawing.Size(198, 28)
        Me._cmbFiltro_1.TabIndex = 15
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.imgFiltro2)
        Me.Panel6.Controls.Add(Me.chkFiltro2)
        Me.Panel6.Controls.Add(Me.imgG1)
        Me.Panel6.Controls.Add(Me._cmbFiltro_2)
        Me.Panel6.Controls.Add(Me.imgG0)
        Me.Panel6.Controls.Add(Me.optG0)
        Me.Panel6.Controls.Add(Me._cmbFiltro_3)
        Me.Panel6.Controls.Add(Me.optG1)
        Me.Panel6.Location = New System.Drawing.Point(4, 78)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(723, 67)
        Me.Panel6.TabIndex = 107
        '
        'imgFiltro2
        '
        Me.imgFiltro2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFiltro2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFiltro2.Location = New System.Drawing.Point(3, 6)
        Me.imgFiltro2.Name = "imgFiltro2"
        Me.imgFiltro2.Size = New System.Drawing.Size(25, 25)
        Me.imgFiltro2.TabIndex = 116
        Me.imgFiltro2.TabStop = False
        Me.imgFiltro2.Visible = False
        '
        'chkFiltro2
        '
        Me.chkFiltro2.BackColor = System.Drawing.SystemColors.Control
        Me.chkFiltro2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFiltro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltro2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFiltro2.Location = New System.Drawing.Point(35, 6)
        Me.chkFiltro2.Name = "chkFiltro2"
        Me.chkFiltro2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFiltro2.Size = New System.Drawing.Size(197, 23)
        Me.chkFiltro2.TabIndex = 16
        Me.chkFiltro2.Text = "GIORNO DELLA SETTIMANA"
        Me.chkFiltro2.UseVisualStyleBackColor = False
        '
        'imgG1
        '
        Me.imgG1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgG1.Location = New System.Drawing.Point(472, 6)
        Me.imgG1.Name = "imgG1"
        Me.imgG1.Size = New System.Drawing.Size(25, 25)
        Me.imgG1.TabIndex = 115
        Me.imgG1.TabStop = False
        Me.imgG1.Visible = False
        '
        '_cmbFiltro_2
        '
        Me._cmbFiltro_2.BackColor = System.Drawing.Color.White
        Me._cmbFiltro_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFiltro_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFiltro_2.Enabled = False
        Me._cmbFiltro_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFiltro_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFiltro_2.Location = New System.Drawing.Point(270, 37)
        Me._cmbFiltro_2.Name = "_cmbFiltro_2"
        Me._cmbFiltro_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFiltro_2.Size = New System.Drawing.Size(196, 28)
        Me._cmbFiltro_2.TabIndex = 18
        '
        'imgG0
        '
        Me.imgG0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgG0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgG0.Location = New System.Drawing.Point(238, 6)
        Me.imgG0.Name = "imgG0"
        Me.imgG0.Size = New System.Drawing.Size(25, 25)
        Me.imgG0.TabIndex = 114
        Me.imgG0.TabStop = False
        Me.imgG0.Visible = False
        '
        'optG0
        '
        Me.optG0.BackColor = System.Drawing.SystemColors.Control
        Me.optG0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optG0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optG0.Location = New System.Drawing.Point(269, 4)
        Me.optG0.Name = "optG0"
        Me.optG0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optG0.Size = New System.Drawing.Size(196, 27)
        Me.optG0.TabIndex = 17
        Me.optG0.TabStop = True
        Me.optG0.Text = "Singolo giorno"
        Me.optG0.UseVisualStyleBackColor = False
        '
        '_cmbFiltro_3
        '
        Me._cmbFiltro_3.BackColor = System.Drawing.Color.White
        Me._cmbFiltro_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFiltro_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFiltro_3.Enabled = False
        Me._cmbFiltro_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFiltro_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFiltro_3.Location = New System.Drawing.Point(503, 37)
        Me._cmbFiltro_3.Name = "_cmbFiltro_3"
        Me._cmbFiltro_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFiltro_3.Size = New System.Drawing.Size(197, 28)
        Me._cmbFiltro_3.TabIndex = 20
        '
        'optG1
        '
        Me.optG1.BackColor = System.Drawing.SystemColors.Control
        Me.optG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optG1.Location = New System.Drawing.Point(503, 4)
        Me.optG1.Name = "optG1"
        Me.optG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optG1.Size = New System.Drawing.Size(197, 27)
        Me.optG1.TabIndex = 19
        Me.optG1.TabStop = True
        Me.optG1.Text = "Giorni predefiniti"
        Me.optG1.UseVisualStyleBackColor = False
        '
        'imgRicerca
        '
        Me.imgRicerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRicerca.Location = New System.Drawing.Point(444, 149)
        Me.imgRicerca.Name = "imgRicerca"
        Me.imgRicerca.Size = New System.Drawing.Size(25, 25)
        Me.imgRicerca.TabIndex = 203
        Me.imgRicerca.TabStop = False
        '
        'chkRicerca
        '
        Me.chkRicerca.BackColor = System.Drawing.SystemColors.Control
        Me.chkRicerca.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRicerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRicerca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRicerca.Location = New System.Drawing.Point(475, 149)
        Me.chkRicerca.Name = "chkRicerca"
        Me.chkRicerca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRicerca.Size = New System.Drawing.Size(260, 25)
        Me.chkRicerca.TabIndex = 202
        Me.chkRicerca.Text = "Visualizza filtri per le voci di listino"
        Me.chkRicerca.UseVisualStyleBackColor = False
        '
        'imgMostraDettArticolo
        '
        Me.imgMostraDettArticolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMostraDettArticolo.Location = New System.Drawing.Point(7, 149)
        Me.imgMostraDettArticolo.Name = "imgMostraDettArticolo"
        Me.imgMostraDettArticolo.Size = New System.Drawing.Size(25, 25)
        Me.imgMostraDettArticolo.TabIndex = 197
        Me.imgMostraDettArticolo.TabStop = False
        '
        'chkMostraDettArticolo
        '
        Me.chkMostraDettArticolo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMostraDettArticolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMostraDettArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostraDettArticolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMostraDettArticolo.Location = New System.Drawing.Point(38, 149)
        Me.chkMostraDettArticolo.Name = "chkMostraDettArticolo"
        Me.chkMostraDettArticolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMostraDettArticolo.Size = New System.Drawing.Size(297, 25)
        Me.chkMostraDettArticolo.TabIndex = 196
        Me.chkMostraDettArticolo.Text = "Selezionando gli articoli mostra i dettagli"
        Me.chkMostraDettArticolo.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(179, 15)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "Voce di listino selezionata:"
        '
        'txtVoceListinoSelezionata
        '
        Me.txtVoceListinoSelezionata.BackColor = System.Drawing.Color.White
        Me.txtVoceListinoSelezionata.Location = New System.Drawing.Point(192, 110)
        Me.txtVoceListinoSelezionata.Name = "txtVoceListinoSelezionata"
        Me.txtVoceListinoSelezionata.ReadOnly = True
        Me.txtVoceListinoSelezionata.Size = New System.Drawing.Size(526, 20)
        Me.txtVoceListinoSelezionata.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(57, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(129, 15)
        Me.Label1.TabIndex = 194
        Me.Label1.Text = "Articoli selezionati:"
        '
        'dgvListino
        '
        Me.dgvListino.AllowUserToAddRows = False
        Me.dgvListino.AllowUserToDeleteRows = False
        Me.dgvListino.AllowUserToResizeRows = False
        Me.dgvListino.BackgroundColor = System.Drawing.Color.White
        Me.dgvListino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListino.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvListino.Location = New System.Drawing.Point(3, 180)
        Me.dgvListino.Name = "dgvListino"
        Me.dgvListino.ReadOnly = True
        dataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.LightCoral
        dataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvListino.RowsDefaultCellStyle = dataGridViewCellStyle8
        Me.dgvListino.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListino.Size = New System.Drawing.Size(732, 381)
        Me.dgvListino.TabIndex = 77
        '
        'txtArticoliSelezionati
        '
        Me.txtArticoliSelezionati.AcceptsReturn = True
        Me.txtArticoliSelezionati.BackColor = System.Drawing.SystemColors.Window
        Me.txtArticoliSelezionati.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArticoliSelezionati.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArticoliSelezionati.Location = New System.Drawing.Point(192, 80)
        Me.txtArticoliSelezionati.MaxLength = 0
        Me.txtArticoliSelezionati.Name = "txtArticoliSelezionati"
        Me.txtArticoliSelezionati.ReadOnly = True
        Me.txtArticoliSelezionati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArticoliSelezionati.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArticoliSelezionati.Size = New System.Drawing.Size(526, 20)
        Me.txtArticoliSelezionati.TabIndex = 46
        '
        '_tabListino_TabPage3
        '
        Me._tabListino_TabPage3.Controls.Add(Me.fraRegole)
        Me._tabListino_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._tabListino_TabPage3.Name = "_tabListino_TabPage3"
        Me._tabListino_TabPage3.Size = New System.Drawing.Size(988, 579)
        Me._tabListino_TabPage3.TabIndex = 2
        Me._tabListino_TabPage3.Text = "3. Imposta modalità di prenotazione"
        Me._tabListino_TabPage3.UseVisualStyleBackColor = True
        '
        'fraRegole
        '
        Me.fraRegole.BackColor = System.Drawing.SystemColors.Window
        Me.fraRegole.Controls.Add(Me.Panel8)
        Me.fraRegole.Controls.Add(Me.Panel3)
        Me.fraRegole.Controls.Add(Me.Panel2)
        Me.fraRegole.Controls.Add(Me.Label21)
        Me.fraRegole.Controls.Add(Me.Label20)
        Me.fraRegole.Controls.Add(Me.Label18)
        Me.fraRegole.Controls.Add(Me.Label17)
        Me.fraRegole.Controls.Add(Me.Label16)
        Me.fraRegole.Controls.Add(Me.Label15)
        Me.fraRegole.Controls.Add(Me.Label14)
        Me.fraRegole.Controls.Add(Me.Label11)
        Me.fraRegole.Controls.Add(Me.Label9)
        Me.fraRegole.Controls.Add(Me._chkRegole_4)
        Me.fraRegole.Controls.Add(Me._imgRegole_4)
        Me.fraRegole.Controls.Add(Me.txtPrezzoUnico)
        Me.fraRegole.Controls.Add(Me.Label5)
        Me.fraRegole.Controls.Add(Me.cmdRicercaPrezzoUnico)
        Me.fraRegole.Controls.Add(Me.fraGiorni)
        Me.fraRegole.Controls.Add(Me._chkRegole_1)
        Me.fraRegole.Controls.Add(Me._chkRegole_0)
        Me.fraRegole.Controls.Add(Me._chkRegole_2)
        Me.fraRegole.Controls.Add(Me._cmbPrezzo_0)
        Me.fraRegole.Controls.Add(Me._chkRegole_3)
        Me.fraRegole.Controls.Add(Me._cmbPrezzo_1)
        Me.fraRegole.Controls.Add(Me._cmbPrezzo_2)
        Me.fraRegole.Controls.Add(Me._lblPrezzo_2)
        Me.fraRegole.Controls.Add(Me._lblPrezzo_1)
        Me.fraRegole.Controls.Add(Me._imgRegole_3)
        Me.fraRegole.Controls.Add(Me._imgRegole_0)
        Me.fraRegole.Controls.Add(Me._imgRegole_1)
        Me.fraRegole.Controls.Add(Me._imgRegole_2)
        Me.fraRegole.Controls.Add(Me._lblPrezzo_0)
        Me.fraRegole.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraRegole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraRegole.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraRegole.Location = New System.Drawing.Point(0, 0)
        Me.fraRegole.Name = "fraRegole"
        Me.fraRegole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRegole.Size = New System.Drawing.Size(988, 579)
        Me.fraRegole.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.cmbOre)
        Me.Panel8.Location = New System.Drawing.Point(373, 33)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(71, 33)
        Me.Panel8.TabIndex = 75
        Me.Panel8.Visible = False
        '
        'cmbOre
        '
        Me.cmbOre.BackColor = System.Drawing.Color.White
        Me.cmbOre.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOre.Location = New System.Drawing.Point(4, 5)
        Me.cmbOre.Name = "cmbOre"
        Me.cmbOre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOre.Size = New System.Drawing.Size(61, 21)
        Me.cmbOre.TabIndex = 26
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me._cmdRicercaNuovo_3)
        Me.Panel3.Controls.Add(Me._cmdRicercaModifica_3)
        Me.Panel3.Controls.Add(Me.cmbSettore)
        Me.Panel3.Controls.Add(Me._cmdSceltaAggiorna_3)
        Me.Panel3.Location = New System.Drawing.Point(448, 286)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(502, 29)
        Me.Panel3.TabIndex = 74
        Me.Panel3.Visible = False
        '
        '_cmdRicercaNuovo_3
        '
        Me._cmdRicercaNuovo_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaNuovo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaNuovo_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaNuovo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaNuovo_3.Location = New System.Drawing.Point(349, 2)
        Me._cmdRicercaNuovo_3.Name = "_cmdRicercaNuovo_3"
        Me._cmdRicercaNuovo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaNuovo_3.Size = New System.Drawing.Size(63, 24)
        Me._cmdRicercaNuovo_3.TabIndex = 45
        Me._cmdRicercaNuovo_3.Text = "Nuovo"
        Me._cmdRicercaNuovo_3.UseVisualStyleBackColor = True
        '
        '_cmdRicercaModifica_3
        '
        Me._cmdRicercaModifica_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaModifica_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaModifica_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaModifica_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaModifica_3.Location = New System.Drawing.Point(411, 2)
        Me._cmdRicercaModifica_3.Name = "_cmdRicercaModifica_3"
        Me._cmdRicercaModifica_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaModifica_3.Size = New System.Drawing.Size(88, 24)
        Me._cmdRicercaModifica_3.TabIndex = 46
        Me._cmdRicercaModifica_3.Text = "Modifica"
        Me._cmdRicercaModifica_3.UseVisualStyleBackColor = True
        '
        'cmbSettore
        '
        Me.cmbSettore.BackColor = System.Drawing.Color.White
        Me.cmbSettore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSettore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSettore.Location = New System.Drawing.Point(3, 3)
        Me.cmbSettore.Name = "cmbSettore"
        Me.cmbSettore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSettore.Size = New System.Drawing.Size(310, 21)
        Me.cmbSettore.TabIndex = 43
        '
        '_cmdSceltaAggiorna_3
        '
        Me._cmdSceltaAggiorna_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAggiorna_3.BackgroundImage = CType(resources.GetObject("_cmdSceltaAggiorna_3.BackgroundImage"), System.Drawing.Image)
        Me._cmdSceltaAggiorna_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdSceltaAggiorna_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAggiorna_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAggiorna_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAggiorna_3.Location = New System.Drawing.Point(319, 2)
        Me._cmdSceltaAggiorna_3.Name = "_cmdSceltaAggiorna_3"
        Me._cmdSceltaAggiorna_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAggiorna_3.Size = New System.Drawing.Size(31, 24)
        Me._cmdSceltaAggiorna_3.TabIndex = 44
        Me._cmdSceltaAggiorna_3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me._cmdRicercaNuovo_1)
        Me.Panel2.Controls.Add(Me._cmdRicercaModifica_1)
        Me.Panel2.Controls.Add(Me.cmbFasciaOraria)
        Me.Panel2.Controls.Add(Me._cmdSceltaAggiorna_1)
        Me.Panel2.Location = New System.Drawing.Point(448, 90)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(502, 29)
        Me.Panel2.TabIndex = 73
        Me.Panel2.Visible = False
        '
        '_cmdRicercaNuovo_1
        '
        Me._cmdRicercaNuovo_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaNuovo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaNuovo_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaNuovo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaNuovo_1.Location = New System.Drawing.Point(349, 3)
        Me._cmdRicercaNuovo_1.Name = "_cmdRicercaNuovo_1"
        Me._cmdRicercaNuovo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaNuovo_1.Size = New System.Drawing.Size(63, 24)
        Me._cmdRicercaNuovo_1.TabIndex = 30
        Me._cmdRicercaNuovo_1.Text = "Nuova"
        Me._cmdRicercaNuovo_1.UseVisualStyleBackColor = True
        '
        '_cmdRicercaModifica_1
        '
        Me._cmdRicercaModifica_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaModifica_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaModifica_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaModifica_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaModifica_1.Location = New System.Drawing.Point(411, 3)
        Me._cmdRicercaModifica_1.Name = "_cmdRicercaModifica_1"
        Me._cmdRicercaModifica_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaModifica_1.Size = New System.Drawing.Size(88, 24)
        Me._cmdRicercaModifica_1.TabIndex = 31
        Me._cmdRicercaModifica_1.Text = "Modifica"
        Me._cmdRicercaModifica_1.UseVisualStyleBackColor = True
        '
        'cmbFasciaOraria
        '
        Me.cmbFasciaOraria.BackColor = System.Drawing.Color.White
        Me.cmbFasciaOraria.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFasciaOraria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFasciaOraria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFasciaOraria.Location = New System.Drawing.Point(3, 3)
        Me.cmbFasciaOraria.Name = "cmbFasciaOraria"
        Me.cmbFasciaOraria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFasciaOraria.Size = New System.Drawing.Size(310, 21)
        Me.cmbFasciaOraria.TabIndex = 28
        '
        '_cmdSceltaAggiorna_1
        '
        Me._cmdSceltaAggiorna_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAggiorna_1.BackgroundImage = CType(resources.GetObject("_cmdSceltaAggiorna_1.BackgroundImage"), System.Drawing.Image)
        Me._cmdSceltaAggiorna_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdSceltaAggiorna_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAggiorna_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAggiorna_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAggiorna_1.Location = New System.Drawing.Point(319, 3)
        Me._cmdSceltaAggiorna_1.Name = "_cmdSceltaAggiorna_1"
        Me._cmdSceltaAggiorna_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAggiorna_1.Size = New System.Drawing.Size(31, 24)
        Me._cmdSceltaAggiorna_1.TabIndex = 29
        Me._cmdSceltaAggiorna_1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(808, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(141, 15)
        Me.Label21.TabIndex = 72
        Me.Label21.Text = "* campo obbligatorio"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(245, 374)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 13)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 374)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(238, 15)
        Me.Label18.TabIndex = 69
        Me.Label18.Text = "Prezzi per la bassa, media e alta stagione:"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 485)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(256, 53)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Se abilitata, non verrà effettuato il calcolo automatico in base al numero di ore " &
    "o giorni (es. per abbonamento):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 290)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(251, 15)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Prenotazione in base al tipo di settore / zona:"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(253, 40)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Prenotazione in base al giorno di una settimana (specifico o giorni stabiliti):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(245, 15)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Prenotazione in base al tipo di fascia oraria:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 13)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "Tipi di prenotazione:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(219, 15)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Prenotazione in base al numero di ore:"
        '
        '_chkRegole_4
        '
        Me._chkRegole_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_4.Location = New System.Drawing.Point(305, 485)
        Me._chkRegole_4.Name = "_chkRegole_4"
        Me._chkRegole_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_4.Size = New System.Drawing.Size(229, 23)
        Me._chkRegole_4.TabIndex = 61
        Me._chkRegole_4.Text = "PREZZO FISSO"
        Me._chkRegole_4.UseVisualStyleBackColor = False
        '
        '_imgRegole_4
        '
        Me._imgRegole_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_4.Location = New System.Drawing.Point(271, 488)
        Me._imgRegole_4.Name = "_imgRegole_4"
        Me._imgRegole_4.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_4.TabIndex = 62
        Me._imgRegole_4.TabStop = False
        Me._imgRegole_4.Visible = False
        '
        'txtPrezzoUnico
        '
        Me.txtPrezzoUnico.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoUnico.Location = New System.Drawing.Point(737, 370)
        Me.txtPrezzoUnico.Name = "txtPrezzoUnico"
        Me.txtPrezzoUnico.Size = New System.Drawing.Size(103, 24)
        Me.txtPrezzoUnico.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(566, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(147, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Imposta tutti i prezzi a €:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRicercaPrezzoUnico
        '
        Me.cmdRicercaPrezzoUnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaPrezzoUnico.Location = New System.Drawing.Point(846, 370)
        Me.cmdRicercaPrezzoUnico.Name = "cmdRicercaPrezzoUnico"
        Me.cmdRicercaPrezzoUnico.Size = New System.Drawing.Size(103, 24)
        Me.cmdRicercaPrezzoUnico.TabIndex = 58
        Me.cmdRicercaPrezzoUnico.Text = "Conferma"
        Me.cmdRicercaPrezzoUnico.UseVisualStyleBackColor = True
        '
        'fraGiorni
        '
        Me.fraGiorni.BackColor = System.Drawing.SystemColors.Window
        Me.fraGiorni.Controls.Add(Me.Panel7)
        Me.fraGiorni.Controls.Add(Me.Panel4)
        Me.fraGiorni.Controls.Add(Me._optG_0)
        Me.fraGiorni.Controls.Add(Me._optG_1)
        Me.fraGiorni.Controls.Add(Me._imgG_1)
        Me.fraGiorni.Controls.Add(Me._imgG_0)
        Me.fraGiorni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraGiorni.Location = New System.Drawing.Point(341, 174)
        Me.fraGiorni.Name = "fraGiorni"
        Me.fraGiorni.Padding = New System.Windows.Forms.Padding(0)
        Me.fraGiorni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraGiorni.Size = New System.Drawing.Size(609, 96)
        Me.fraGiorni.TabIndex = 19
        Me.fraGiorni.TabStop = False
        Me.fraGiorni.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmbFormule)
        Me.Panel7.Controls.Add(Me._cmdRicercaNuovo_2)
        Me.Panel7.Controls.Add(Me._cmdRicercaModifica_2)
        Me.Panel7.Controls.Add(Me._cmdSceltaAggiorna_2)
        Me.Panel7.Location = New System.Drawing.Point(195, 51)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(413, 44)
        Me.Panel7.TabIndex = 47
        Me.Panel7.Visible = False
        '
        'cmbFormule
        '
        Me.cmbFormule.BackColor = System.Drawing.Color.White
        Me.cmbFormule.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFormule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormule.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFormule.Location = New System.Drawing.Point(2, 8)
        Me.cmbFormule.Name = "cmbFormule"
        Me.cmbFormule.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFormule.Size = New System.Drawing.Size(223, 21)
        Me.cmbFormule.TabIndex = 38
        '
        '_cmdRicercaNuovo_2
        '
        Me._cmdRicercaNuovo_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaNuovo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaNuovo_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaNuovo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaNuovo_2.Location = New System.Drawing.Point(261, 8)
        Me._cmdRicercaNuovo_2.Name = "_cmdRicercaNuovo_2"
        Me._cmdRicercaNuovo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaNuovo_2.Size = New System.Drawing.Size(63, 24)
        Me._cmdRicercaNuovo_2.TabIndex = 40
        Me._cmdRicercaNuovo_2.Text = "Nuovi"
        Me._cmdRicercaNuovo_2.UseVisualStyleBackColor = True
        '
        '_cmdRicercaModifica_2
        '
        Me._cmdRicercaModifica_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaModifica_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaModifica_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaModifica_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaModifica_2.Location = New System.Drawing.Point(323, 8)
        Me._cmdRicercaModifica_2.Name = "_cmdRicercaModifica_2"
        Me._cmdRicercaModifica_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaModifica_2.Size = New System.Drawing.Size(88, 24)
        Me._cmdRicercaModifica_2.TabIndex = 41
        Me._cmdRicercaModifica_2.Text = "Modifica"
        Me._cmdRicercaModifica_2.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAggiorna_2
        '
        Me._cmdSceltaAggiorna_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAggiorna_2.BackgroundImage = CType(resources.GetObject("_cmdSceltaAggiorna_2.BackgroundImage"), System.Drawing.Image)
        Me._cmdSceltaAggiorna_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdSceltaAggiorna_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAggiorna_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAggiorna_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAggiorna_2.Location = New System.Drawing.Point(231, 8)
        Me._cmdSceltaAggiorna_2.Name = "_cmdSceltaAggiorna_2"
        Me._cmdSceltaAggiorna_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAggiorna_2.Size = New System.Drawing.Size(31, 24)
        Me._cmdSceltaAggiorna_2.TabIndex = 39
        Me._cmdSceltaAggiorna_2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmbGiorno)
        Me.Panel4.Location = New System.Drawing.Point(193, 14)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(242, 28)
        Me.Panel4.TabIndex = 46
        Me.Panel4.Visible = False
        '
        'cmbGiorno
        '
        Me.cmbGiorno.BackColor = System.Drawing.Color.White
        Me.cmbGiorno.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGiorno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGiorno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGiorno.Location = New System.Drawing.Point(4, 5)
        Me.cmbGiorno.Name = "cmbGiorno"
        Me.cmbGiorno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGiorno.Size = New System.Drawing.Size(223, 21)
        Me.cmbGiorno.TabIndex = 34
        '
        '_optG_0
        '
        Me._optG_0.BackColor = System.Drawing.SystemColors.Control
        Me._optG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optG_0.Location = New System.Drawing.Point(46, 16)
        Me._optG_0.Name = "_optG_0"
        Me._optG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optG_0.Size = New System.Drawing.Size(145, 27)
        Me._optG_0.TabIndex = 33
        Me._optG_0.TabStop = True
        Me._optG_0.Text = "Singolo giorno"
        Me._optG_0.UseVisualStyleBackColor = False
        '
        '_optG_1
        '
        Me._optG_1.BackColor = System.Drawing.SystemColors.Control
        Me._optG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optG_1.Location = New System.Drawing.Point(46, 57)
        Me._optG_1.Name = "_optG_1"
        Me._optG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optG_1.Size = New System.Drawing.Size(145, 27)
        Me._optG_1.TabIndex = 37
        Me._optG_1.TabStop = True
        Me._optG_1.Text = "Giorni predefiniti"
        Me._optG_1.UseVisualStyleBackColor = False
        '
        '_imgG_1
        '
        Me._imgG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgG_1.Location = New System.Drawing.Point(12, 59)
        Me._imgG_1.Name = "_imgG_1"
        Me._imgG_1.Size = New System.Drawing.Size(25, 25)
        Me._imgG_1.TabIndex = 44
        Me._imgG_1.TabStop = False
        Me._imgG_1.Visible = False
        '
        '_imgG_0
        '
        Me._imgG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgG_0.Location = New System.Drawing.Point(12, 18)
        Me._imgG_0.Name = "_imgG_0"
        Me._imgG_0.Size = New System.Drawing.Size(25, 25)
        Me._imgG_0.TabIndex = 45
        Me._imgG_0.TabStop = False
        Me._imgG_0.Visible = False
        '
        '_chkRegole_1
        '
        Me._chkRegole_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_1.Location = New System.Drawing.Point(305, 91)
        Me._chkRegole_1.Name = "_chkRegole_1"
        Me._chkRegole_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_1.Size = New System.Drawing.Size(137, 23)
        Me._chkRegole_1.TabIndex = 27
        Me._chkRegole_1.Text = "FASCIA ORARIA"
        Me._chkRegole_1.UseVisualStyleBackColor = False
        '
        '_chkRegole_0
        '
        Me._chkRegole_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_0.Location = New System.Drawing.Point(305, 37)
        Me._chkRegole_0.Name = "_chkRegole_0"
        Me._chkRegole_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_0.Size = New System.Drawing.Size(62, 23)
        Me._chkRegole_0.TabIndex = 25
        Me._chkRegole_0.Text = "ORE"
        Me._chkRegole_0.UseVisualStyleBackColor = False
        '
        '_chkRegole_2
        '
        Me._chkRegole_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_2.Location = New System.Drawing.Point(305, 145)
        Me._chkRegole_2.Name = "_chkRegole_2"
        Me._chkRegole_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_2.Size = New System.Drawing.Size(214, 23)
        Me._chkRegole_2.TabIndex = 32
        Me._chkRegole_2.Text = "GIORNO DELLA SETTIMANA"
        Me._chkRegole_2.UseVisualStyleBackColor = False
        '
        '_cmbPrezzo_0
        '
        Me._cmbPrezzo_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbPrezzo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPrezzo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbPrezzo_0.Location = New System.Drawing.Point(442, 367)
        Me._cmbPrezzo_0.Name = "_cmbPrezzo_0"
        Me._cmbPrezzo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPrezzo_0.Size = New System.Drawing.Size(97, 21)
        Me._cmbPrezzo_0.TabIndex = 47
        '
        '_chkRegole_3
        '
        Me._chkRegole_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkRegole_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkRegole_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkRegole_3.Location = New System.Drawing.Point(305, 287)
        Me._chkRegole_3.Name = "_chkRegole_3"
        Me._chkRegole_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkRegole_3.Size = New System.Drawing.Size(137, 23)
        Me._chkRegole_3.TabIndex = 42
        Me._chkRegole_3.Text = "SETTORE / ZONA"
        Me._chkRegole_3.UseVisualStyleBackColor = False
        '
        '_cmbPrezzo_1
        '
        Me._cmbPrezzo_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbPrezzo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPrezzo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbPrezzo_1.Location = New System.Drawing.Point(442, 395)
        Me._cmbPrezzo_1.Name = "_cmbPrezzo_1"
        Me._cmbPrezzo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPrezzo_1.Size = New System.Drawing.Size(97, 21)
        Me._cmbPrezzo_1.TabIndex = 48
        '
        '_cmbPrezzo_2
        '
        Me._cmbPrezzo_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmbPrezzo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPrezzo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbPrezzo_2.Location = New System.Drawing.Point(442, 423)
        Me._cmbPrezzo_2.Name = "_cmbPrezzo_2"
        Me._cmbPrezzo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPrezzo_2.Size = New System.Drawing.Size(97, 21)
        Me._cmbPrezzo_2.TabIndex = 49
        '
        '_lblPrezzo_2
        '
        Me._lblPrezzo_2.AutoSize = True
        Me._lblPrezzo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrezzo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPrezzo_2.Location = New System.Drawing.Point(321, 426)
        Me._lblPrezzo_2.Name = "_lblPrezzo_2"
        Me._lblPrezzo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrezzo_2.Size = New System.Drawing.Size(96, 13)
        Me._lblPrezzo_2.TabIndex = 52
        Me._lblPrezzo_2.Text = "Alta stagione €:"
        Me._lblPrezzo_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblPrezzo_1
        '
        Me._lblPrezzo_1.AutoSize = True
        Me._lblPrezzo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrezzo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPrezzo_1.Location = New System.Drawing.Point(305, 398)
        Me._lblPrezzo_1.Name = "_lblPrezzo_1"
        Me._lblPrezzo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrezzo_1.Size = New System.Drawing.Size(108, 13)
        Me._lblPrezzo_1.TabIndex = 49
        Me._lblPrezzo_1.Text = "Media stagione €:"
        Me._lblPrezzo_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_imgRegole_3
        '
        Me._imgRegole_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_3.Location = New System.Drawing.Point(271, 290)
        Me._imgRegole_3.Name = "_imgRegole_3"
        Me._imgRegole_3.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_3.TabIndex = 54
        Me._imgRegole_3.TabStop = False
        Me._imgRegole_3.Visible = False
        '
        '_imgRegole_0
        '
        Me._imgRegole_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_0.Location = New System.Drawing.Point(271, 41)
        Me._imgRegole_0.Name = "_imgRegole_0"
        Me._imgRegole_0.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_0.TabIndex = 55
        Me._imgRegole_0.TabStop = False
        Me._imgRegole_0.Visible = False
        '
        '_imgRegole_1
        '
        Me._imgRegole_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_1.Location = New System.Drawing.Point(271, 94)
        Me._imgRegole_1.Name = "_imgRegole_1"
        Me._imgRegole_1.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_1.TabIndex = 56
        Me._imgRegole_1.TabStop = False
        Me._imgRegole_1.Visible = False
        '
        '_imgRegole_2
        '
        Me._imgRegole_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgRegole_2.Location = New System.Drawing.Point(271, 148)
        Me._imgRegole_2.Name = "_imgRegole_2"
        Me._imgRegole_2.Size = New System.Drawing.Size(25, 25)
        Me._imgRegole_2.TabIndex = 57
        Me._imgRegole_2.TabStop = False
        Me._imgRegole_2.Visible = False
        '
        '_lblPrezzo_0
        '
        Me._lblPrezzo_0.AutoSize = True
        Me._lblPrezzo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrezzo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPrezzo_0.Location = New System.Drawing.Point(304, 370)
        Me._lblPrezzo_0.Name = "_lblPrezzo_0"
        Me._lblPrezzo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrezzo_0.Size = New System.Drawing.Size(108, 13)
        Me._lblPrezzo_0.TabIndex = 7
        Me._lblPrezzo_0.Text = "Bassa stagione €:"
        Me._lblPrezzo_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_tabListino_TabPage4
        '
        Me._tabListino_TabPage4.Controls.Add(Me.Frame10)
        Me._tabListino_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._tabListino_TabPage4.Name = "_tabListino_TabPage4"
        Me._tabListino_TabPage4.Size = New System.Drawing.Size(988, 579)
        Me._tabListino_TabPage4.TabIndex = 3
        Me._tabListino_TabPage4.Text = "4. Conferma articolo"
        Me._tabListino_TabPage4.UseVisualStyleBackColor = True
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Window
        Me.Frame10.Controls.Add(Me.GroupBox1)
        Me.Frame10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame10.Location = New System.Drawing.Point(0, 0)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(988, 579)
        Me.Frame10.TabIndex = 62
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblListinoRiepilogo)
        Me.GroupBox1.Controls.Add(Me.panDescrizionePersonalizzata)
        Me.GroupBox1.Controls.Add(Me.gridQuantitaArticolo)
        Me.GroupBox1.Controls.Add(Me.btnRicercaPersonalizzaDescrizione)
        Me.GroupBox1.Controls.Add(Me.gridRiepilogo)
        Me.GroupBox1.Controls.Add(Me.txtArticolo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(142, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(705, 565)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Riepilogo:"
        '
        'lblListinoRiepilogo
        '
        Me.lblListinoRiepilogo.AutoSize = True
        Me.lblListinoRiepilogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListinoRiepilogo.ForeColor = System.Drawing.Color.Red
        Me.lblListinoRiepilogo.Location = New System.Drawing.Point(75, 26)
        Me.lblListinoRiepilogo.Name = "lblListinoRiepilogo"
        Me.lblListinoRiepilogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListinoRiepilogo.Size = New System.Drawing.Size(11, 13)
        Me.lblListinoRiepilogo.TabIndex = 150
        Me.lblListinoRiepilogo.Text = "-"
        Me.lblListinoRiepilogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panDescrizionePersonalizzata
        '
        Me.panDescrizionePersonalizzata.Controls.Add(Me.btnRicercaAnnullaDescrizione)
        Me.panDescrizionePersonalizzata.Controls.Add(Me.btnRicercaConfermaDescrizione)
        Me.panDescrizionePersonalizzata.Location = New System.Drawing.Point(474, 45)
        Me.panDescrizionePersonalizzata.Name = "panDescrizionePersonalizzata"
        Me.panDescrizionePersonalizzata.Size = New System.Drawing.Size(225, 33)
        Me.panDescrizionePersonalizzata.TabIndex = 148
        Me.panDescrizionePersonalizzata.Visible = False
        '
        'btnRicercaAnnullaDescrizione
        '
        Me.btnRicercaAnnullaDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnullaDescrizione.Location = New System.Drawing.Point(129, 7)
        Me.btnRicercaAnnullaDescrizione.Name = "btnRicercaAnnullaDescrizione"
        Me.btnRicercaAnnullaDescrizione.Size = New System.Drawing.Size(96, 26)
        Me.btnRicercaAnnullaDescrizione.TabIndex = 70
        Me.btnRicercaAnnullaDescrizione.Text = "Annulla"
        Me.btnRicercaAnnullaDescrizione.UseVisualStyleBackColor = True
        '
        'btnRicercaConfermaDescrizione
        '
        Me.btnRicercaConfermaDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaConfermaDescrizione.Location = New System.Drawing.Point(0, 7)
        Me.btnRicercaConfermaDescrizione.Name = "btnRicercaConfermaDescrizione"
        Me.btnRicercaConfermaDescrizione.Size = New System.Drawing.Size(130, 26)
        Me.btnRicercaConfermaDescrizione.TabIndex = 69
        Me.btnRicercaConfermaDescrizione.Text = "Conferma"
        Me.btnRicercaConfermaDescrizione.UseVisualStyleBackColor = True
        '
        'gridQuantitaArticolo
        '
        Me.gridQuantitaArticolo.AllowUserToAddRows = False
        Me.gridQuantitaArticolo.AllowUserToDeleteRows = False
        Me.gridQuantitaArticolo.AllowUserToResizeRows = False
        Me.gridQuantitaArticolo.BackgroundColor = System.Drawing.Color.White
        Me.gridQuantitaArticolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridQuantitaArticolo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridQuantitaArticolo.Location = New System.Drawing.Point(10, 84)
        Me.gridQuantitaArticolo.Name = "gridQuantitaArticolo"
        Me.gridQuantitaArticolo.ReadOnly = True
        dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightCoral
        dataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.gridQuantitaArticolo.RowsDefaultCellStyle = dataGridViewCellStyle9
        Me.gridQuantitaArticolo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridQuantitaArticolo.Size = New System.Drawing.Size(689, 163)
        Me.gridQuantitaArticolo.TabIndex = 149
        '
        'btnRicercaPersonalizzaDescrizione
        '
        Me.btnRicercaPersonalizzaDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaPersonalizzaDescrizione.Location = New System.Drawing.Point(474, 52)
        Me.btnRicercaPersonalizzaDescrizione.Name = "btnRicercaPersonalizzaDescrizione"
        Me.btnRicercaPersonalizzaDescrizione.Size = New System.Drawing.Size(218, 26)
        Me.btnRicercaPersonalizzaDescrizione.TabIndex = 147
        Me.btnRicercaPersonalizzaDescrizione.Text = "Personalizza descrizione"
        Me.btnRicercaPersonalizzaDescrizione.UseVisualStyleBackColor = True
        '
        'gridRiepilogo
        '
        Me.gridRiepilogo.AllowUserToAddRows = False
        Me.gridRiepilogo.AllowUserToDeleteRows = False
        Me.gridRiepilogo.AllowUserToResizeRows = False
        Me.gridRiepilogo.BackgroundColor = System.Drawing.Color.White
        Me.gridRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridRiepilogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridRiepilogo.Location = New System.Drawing.Point(10, 253)
        Me.gridRiepilogo.Name = "gridRiepilogo"
        Me.gridRiepilogo.ReadOnly = True
        dataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.LightCoral
        dataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.gridRiepilogo.RowsDefaultCellStyle = dataGridViewCellStyle10
        Me.gridRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridRiepilogo.Size = New System.Drawing.Size(689, 306)
        Me.gridRiepilogo.TabIndex = 146
        '
        'txtArticolo
        '
        Me.txtArticolo.AcceptsReturn = True
        Me.txtArticolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArticolo.Location = New System.Drawing.Point(75, 52)
        Me.txtArticolo.MaxLength = 0
        Me.txtArticolo.Name = "txtArticolo"
        Me.txtArticolo.ReadOnly = True
        Me.txtArticolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArticolo.Size = New System.Drawing.Size(GRID_LISTINI_MIN, 26)
        Me.txtArticolo.TabIndex = 69
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(10, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Articolo:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(15, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Listino:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_cmdSceltaSpostamento_1
        '
        Me._cmdSceltaSpostamento_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaSpostamento_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaSpostamento_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaSpostamento_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaSpostamento_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaSpostamento_1.Image = CType(resources.GetObject("_cmdSceltaSpostamento_1.Image"), System.Drawing.Image)
        Me._cmdSceltaSpostamento_1.Location = New System.Drawing.Point(847, 656)
        Me._cmdSceltaSpostamento_1.Name = "_cmdSceltaSpostamento_1"
        Me._cmdSceltaSpostamento_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaSpostamento_1.Size = New System.Drawing.Size(135, 47)
        Me._cmdSceltaSpostamento_1.TabIndex = 53
        Me._cmdSceltaSpostamento_1.Text = "Avanti"
        Me._cmdSceltaSpostamento_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaSpostamento_1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._cmdSceltaSpostamento_1.UseVisualStyleBackColor = True
        '
        '_cmdSceltaSpostamento_0
        '
        Me._cmdSceltaSpostamento_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaSpostamento_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaSpostamento_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaSpostamento_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaSpostamento_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaSpostamento_0.Image = CType(resources.GetObject("_cmdSceltaSpostamento_0.Image"), System.Drawing.Image)
        Me._cmdSceltaSpostamento_0.Location = New System.Drawing.Point(713, 656)
        Me._cmdSceltaSpostamento_0.Name = "_cmdSceltaSpostamento_0"
        Me._cmdSceltaSpostamento_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaSpostamento_0.Size = New System.Drawing.Size(135, 47)
        Me._cmdSceltaSpostamento_0.TabIndex = 54
        Me._cmdSceltaSpostamento_0.Text = "Indietro"
        Me._cmdSceltaSpostamento_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaSpostamento_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdSceltaSpostamento_0.UseVisualStyleBackColor = True
        Me._cmdSceltaSpostamento_0.Visible = False
        '
        'cmdRicercaEsci
        '
        Me.cmdRicercaEsci.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaEsci.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaEsci.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaEsci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaEsci.Image = CType(resources.GetObject("cmdRicercaEsci.Image"), System.Drawing.Image)
        Me.cmdRicercaEsci.Location = New System.Drawing.Point(12, 656)
        Me.cmdRicercaEsci.Name = "cmdRicercaEsci"
        Me.cmdRicercaEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaEsci.Size = New System.Drawing.Size(119, 47)
        Me.cmdRicercaEsci.TabIndex = 55
        Me.cmdRicercaEsci.Text = "Esci"
        Me.cmdRicercaEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaEsci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaEsci.UseVisualStyleBackColor = True
        '
        'lblSelezioni
        '
        Me.lblSelezioni.BackColor = System.Drawing.Color.Transparent
        Me.lblSelezioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelezioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelezioni.ForeColor = System.Drawing.Color.Red
        Me.lblSelezioni.Location = New System.Drawing.Point(77, 27)
        Me.lblSelezioni.Name = "lblSelezioni"
        Me.lblSelezioni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelezioni.Size = New System.Drawing.Size(900, 40)
        Me.lblSelezioni.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(3, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(71, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Selezioni:"
        '
        'lblOperazioni
        '
        Me.lblOperazioni.BackColor = System.Drawing.Color.Transparent
        Me.lblOperazioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOperazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperazioni.ForeColor = System.Drawing.Color.Red
        Me.lblOperazioni.Location = New System.Drawing.Point(77, 4)
        Me.lblOperazioni.Name = "lblOperazioni"
        Me.lblOperazioni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOperazioni.Size = New System.Drawing.Size(934, 21)
        Me.lblOperazioni.TabIndex = 19
        Me.lblOperazioni.Text = "1. Dati cliente e periodo prenotazione"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(31, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(42, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Fase:"
        '
        'panFasi
        '
        Me.panFasi.BackColor = System.Drawing.Color.Transparent
        Me.panFasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFasi.Controls.Add(Me.Label4)
        Me.panFasi.Controls.Add(Me.lblOperazioni)
        Me.panFasi.Controls.Add(Me.Label13)
        Me.panFasi.Controls.Add(Me.lblSelezioni)
        Me.panFasi.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFasi.Location = New System.Drawing.Point(0, 0)
        Me.panFasi.Name = "panFasi"
        Me.panFasi.Size = New System.Drawing.Size(994, 75)
        Me.panFasi.TabIndex = 182
        '
        '_cmdRicercaModifica_0
        '
        Me._cmdRicercaModifica_0.AutoSize = False
        Me._cmdRicercaModifica_0.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._cmdRicercaModifica_0.Name = "_cmdRicercaModifica_0"
        Me._cmdRicercaModifica_0.Size = New System.Drawing.Size(113, 53)
        Me._cmdRicercaModifica_0.Tag = "modifica"
        Me._cmdRicercaModifica_0.Text = "Modifica"
        Me._cmdRicercaModifica_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_cmdRicercaNuovo_0
        '
        Me._cmdRicercaNuovo_0.AutoSize = False
        Me._cmdRicercaNuovo_0.Image = CType(resources.GetObject("_cmdRicercaNuovo_0.Image"), System.Drawing.Image)
        Me._cmdRicercaNuovo_0.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._cmdRicercaNuovo_0.Name = "_cmdRicercaNuovo_0"
        Me._cmdRicercaNuovo_0.Size = New System.Drawing.Size(113, 53)
        Me._cmdRicercaNuovo_0.Tag = "nuovo"
        Me._cmdRicercaNuovo_0.Text = "Nuovo"
        Me._cmdRicercaNuovo_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmdRicercaCopiaListino
        '
        Me.cmdRicercaCopiaListino.AutoSize = False
        Me.cmdRicercaCopiaListino.Image = CType(resources.GetObject("cmdRicercaCopiaListino.Image"), System.Drawing.Image)
        Me.cmdRicercaCopiaListino.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdRicercaCopiaListino.Name = "cmdRicercaCopiaListino"
        Me.cmdRicercaCopiaListino.Size = New System.Drawing.Size(113, 53)
        Me.cmdRicercaCopiaListino.Tag = "copia"
        Me.cmdRicercaCopiaListino.Text = "Copia listino"
        Me.cmdRicercaCopiaListino.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmListino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 707)
        Me.Controls.Add(Me._cmdSceltaSpostamento_0)
        Me.Controls.Add(Me.tabListino)
        Me.Controls.Add(Me._cmdSceltaSpostamento_1)
        Me.Controls.Add(Me.cmdRicercaEsci)
        Me.Controls.Add(Me.panFasi)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListino"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LISTINO PREZZI"
        Me.tabListino.ResumeLayout(False)
        Me._tabListino_TabPage0.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.gridListaListini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.imgLstAttivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me._tabListino_TabPage1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.imgSelMultipla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panRicerca.ResumeLayout(False)
        Me.tlpRicerca.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.imgFiltro3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFiltro1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFiltro0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.imgFiltro2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgG0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMostraDettArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListino, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabListino_TabPage3.ResumeLayout(False)
        Me.fraRegole.ResumeLayout(False)
        Me.fraRegole.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me._imgRegole_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGiorni.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me._imgG_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgG_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgRegole_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabListino_TabPage4.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panDescrizionePersonalizzata.ResumeLayout(False)
        CType(Me.gridQuantitaArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFasi.ResumeLayout(False)
        Me.panFasi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
