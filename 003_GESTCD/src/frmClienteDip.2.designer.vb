Partial Class frmClienteDip
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClienteDip))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtRicerca = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbFiltroCampi = New fgen.clsMyCombo()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.btnAggiornaLista = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotClienti = New System.Windows.Forms.Label()
        Me.cmbFiltroRicerca = New System.Windows.Forms.ComboBox()
        Me.gridElenco = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.toolWebcam = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.chkEliminaFoto = New System.Windows.Forms.CheckBox()
        Me.lblUltimaAcquisita = New System.Windows.Forms.Label()
        Me.imgUltimaFoto = New System.Windows.Forms.PictureBox()
        Me.chkAdatta = New System.Windows.Forms.CheckBox()
        Me.imgFoto = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.panQualifica = New System.Windows.Forms.Panel()
        Me._cmdRicercaNuovo_1 = New System.Windows.Forms.Button()
        Me._cmdRicercaModifica_1 = New System.Windows.Forms.Button()
        Me._cmdSceltaAggiorna_1 = New System.Windows.Forms.Button()
        Me.cmbQualifica = New fgen.clsMyCombo()
        Me.lblQualifica = New System.Windows.Forms.Label()
        Me.btnRicercaSelezionaCliente = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtnote = New System.Windows.Forms.TextBox()
        Me.dtPrimaIscrizione = New System.Windows.Forms.DateTimePicker()
        Me.lblIscrizione = New System.Windows.Forms.Label()
        Me.dtDataCert = New System.Windows.Forms.DateTimePicker()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPIva = New System.Windows.Forms.TextBox()
        Me.lblPiva = New System.Windows.Forms.Label()
        Me.lblEliminato = New System.Windows.Forms.Label()
        Me.txttel = New System.Windows.Forms.TextBox()
        Me.dtIscrizione = New System.Windows.Forms.DateTimePicker()
        Me.cmbNome = New System.Windows.Forms.TextBox()
        Me.cmbCognome = New System.Windows.Forms.TextBox()
        Me.txtCodFisc = New System.Windows.Forms.TextBox()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.txtcell = New System.Windows.Forms.TextBox()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.txtcitta = New System.Windows.Forms.TextBox()
        Me.txtprov = New System.Windows.Forms.TextBox()
        Me.txtcap = New System.Windows.Forms.TextBox()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.lblCodice = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblDataCert = New System.Windows.Forms.Label()
        Me.txtfax = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.panNuovaImpronta = New System.Windows.Forms.Panel()
        Me.cmbIDRicevuti = New fgen.clsMyCombo()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdAssegnaNuovoIDImpronta = New System.Windows.Forms.Button()
        Me.txtIDImpronta = New System.Windows.Forms.TextBox()
        Me.lblIDImpronta = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StampaEsportaClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaSchedaClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._Toolbar1_Button9 = New System.Windows.Forms.ToolStripButton()
        Me.timerNotifiche = New System.Windows.Forms.Timer(Me.components)
        Me.cmdPulisciCodImpronta = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.panIngresso = New System.Windows.Forms.Panel()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panCampiPersonali = New System.Windows.Forms.Panel()
        Me.btnApriGestioneCampi = New System.Windows.Forms.Button()
        Me.btnConfermaCampoPersonale = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lstCampiPersonali = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtValoreCampoPersonale = New System.Windows.Forms.TextBox()
        Me.txtCampoPersonale = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grpGestioneCampiPersonali = New System.Windows.Forms.GroupBox()
        Me.txtNuovoCampoPersonale = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.fraRicerca = New System.Windows.Forms.GroupBox()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.gridElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.imgUltimaFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.panQualifica.SuspendLayout()
        Me.panNuovaImpronta.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.panIngresso.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panCampiPersonali.SuspendLayout()
        Me.grpGestioneCampiPersonali.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.fraRicerca.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRicerca
        '
        Me.txtRicerca.Location = New System.Drawing.Point(55, 67)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.Size = New System.Drawing.Size(276, 21)
        Me.txtRicerca.TabIndex = 70
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(12, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(37, 15)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "Filtra:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFiltroCampi
        '
        Me.cmbFiltroCampi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroCampi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroCampi.FormattingEnabled = True
        Me.cmbFiltroCampi.Location = New System.Drawing.Point(55, 91)
        Me.cmbFiltroCampi.Name = "cmbFiltroCampi"
        Me.cmbFiltroCampi.Size = New System.Drawing.Size(276, 23)
        Me.cmbFiltroCampi.TabIndex = 68
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageList = Me.imgTool
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripButton7})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 17)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(331, 45)
        Me.ToolStrip2.TabIndex = 67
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
        Me.imgTool.Images.SetKeyName(10, "Iscrizioni.gif")
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(126, 42)
        Me.ToolStripButton6.Tag = "ricerca"
        Me.ToolStripButton6.Text = "Ricerca avanzata"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(96, 42)
        Me.ToolStripButton7.Tag = "tutti"
        Me.ToolStripButton7.Text = "Carica tutti"
        '
        'btnAggiornaLista
        '
        Me.btnAggiornaLista.BackColor = System.Drawing.SystemColors.Control
        Me.btnAggiornaLista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAggiornaLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiornaLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiornaLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiornaLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAggiornaLista.Image = CType(resources.GetObject("btnAggiornaLista.Image"), System.Drawing.Image)
        Me.btnAggiornaLista.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiornaLista.Location = New System.Drawing.Point(169, 146)
        Me.btnAggiornaLista.Name = "btnAggiornaLista"
        Me.btnAggiornaLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAggiornaLista.Size = New System.Drawing.Size(162, 43)
        Me.btnAggiornaLista.TabIndex = 47
        Me.btnAggiornaLista.Text = "Aggiorna risultati"
        Me.btnAggiornaLista.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAggiornaLista.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(29, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(20, 15)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "In:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(7, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(42, 15)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Cerca:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(3, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Trovati:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotClienti
        '
        Me.lblTotClienti.AutoSize = True
        Me.lblTotClienti.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotClienti.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotClienti.ForeColor = System.Drawing.Color.Red
        Me.lblTotClienti.Location = New System.Drawing.Point(52, 158)
        Me.lblTotClienti.Name = "lblTotClienti"
        Me.lblTotClienti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotClienti.Size = New System.Drawing.Size(17, 18)
        Me.lblTotClienti.TabIndex = 41
        Me.lblTotClienti.Text = "0"
        Me.lblTotClienti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFiltroRicerca
        '
        Me.cmbFiltroRicerca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroRicerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroRicerca.FormattingEnabled = True
        Me.cmbFiltroRicerca.Location = New System.Drawing.Point(55, 117)
        Me.cmbFiltroRicerca.Name = "cmbFiltroRicerca"
        Me.cmbFiltroRicerca.Size = New System.Drawing.Size(276, 23)
        Me.cmbFiltroRicerca.TabIndex = 45
        '
        'gridElenco
        '
        Me.gridElenco.AllowUserToAddRows = False
        Me.gridElenco.AllowUserToDeleteRows = False
        Me.gridElenco.AllowUserToOrderColumns = True
        Me.gridElenco.AllowUserToResizeColumns = False
        Me.gridElenco.AllowUserToResizeRows = False
        Me.gridElenco.BackgroundColor = System.Drawing.Color.White
        Me.gridElenco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridElenco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.gridElenco.Location = New System.Drawing.Point(6, 195)
        Me.gridElenco.Name = "gridElenco"
        Me.gridElenco.ReadOnly = True
        Me.gridElenco.RowHeadersVisible = False
        Me.gridElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridElenco.Size = New System.Drawing.Size(325, 310)
        Me.gridElenco.TabIndex = 48
        '
        'Column1
        '
        Me.Column1.HeaderText = "Nominativo"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "ID"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Window
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.ToolStrip3)
        Me.Frame2.Controls.Add(Me.chkEliminaFoto)
        Me.Frame2.Controls.Add(Me.lblUltimaAcquisita)
        Me.Frame2.Controls.Add(Me.imgUltimaFoto)
        Me.Frame2.Controls.Add(Me.chkAdatta)
        Me.Frame2.Controls.Add(Me.imgFoto)
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(637, 469)
        Me.Frame2.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 15)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Foto associata al cliente:"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageList = Me.imgTool
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolWebcam, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton8, Me.ToolStripButton9})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(637, 52)
        Me.ToolStrip3.TabIndex = 67
        '
        'toolWebcam
        '
        Me.toolWebcam.AutoSize = False
        Me.toolWebcam.Image = CType(resources.GetObject("toolWebcam.Image"), System.Drawing.Image)
        Me.toolWebcam.Name = "toolWebcam"
        Me.toolWebcam.Size = New System.Drawing.Size(120, 49)
        Me.toolWebcam.Tag = "foto"
        Me.toolWebcam.Text = "Scatta nuova foto"
        Me.toolWebcam.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoSize = False
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(110, 49)
        Me.ToolStripButton11.Tag = "immagine"
        Me.ToolStripButton11.Text = "Apri ultimo scatto"
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoSize = False
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(110, 49)
        Me.ToolStripButton12.Tag = "sfoglia ultime"
        Me.ToolStripButton12.Text = "Sfoglia ultime"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(110, 49)
        Me.ToolStripButton8.Tag = "sfoglia tutte"
        Me.ToolStripButton8.Text = "Sfoglia tutte"
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(150, 49)
        Me.ToolStripButton9.Tag = "elimina"
        Me.ToolStripButton9.Text = "Rimuovi foto dalla scheda"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chkEliminaFoto
        '
        Me.chkEliminaFoto.Checked = True
        Me.chkEliminaFoto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEliminaFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEliminaFoto.Location = New System.Drawing.Point(323, 413)
        Me.chkEliminaFoto.Name = "chkEliminaFoto"
        Me.chkEliminaFoto.Size = New System.Drawing.Size(300, 34)
        Me.chkEliminaFoto.TabIndex = 53
        Me.chkEliminaFoto.Text = "Elimina le ultime foto scattate e non utilizzate alla chiusura della finestra"
        Me.chkEliminaFoto.UseVisualStyleBackColor = True
        '
        'lblUltimaAcquisita
        '
        Me.lblUltimaAcquisita.AutoSize = True
        Me.lblUltimaAcquisita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltimaAcquisita.Location = New System.Drawing.Point(320, 87)
        Me.lblUltimaAcquisita.Name = "lblUltimaAcquisita"
        Me.lblUltimaAcquisita.Size = New System.Drawing.Size(121, 15)
        Me.lblUltimaAcquisita.TabIndex = 49
        Me.lblUltimaAcquisita.Text = "Ultima foto acquisita:"
        '
        'imgUltimaFoto
        '
        Me.imgUltimaFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgUltimaFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgUltimaFoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUltimaFoto.Location = New System.Drawing.Point(323, 107)
        Me.imgUltimaFoto.Name = "imgUltimaFoto"
        Me.imgUltimaFoto.Size = New System.Drawing.Size(300, 300)
        Me.imgUltimaFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgUltimaFoto.TabIndex = 48
        Me.imgUltimaFoto.TabStop = False
        '
        'chkAdatta
        '
        Me.chkAdatta.BackColor = System.Drawing.SystemColors.Window
        Me.chkAdatta.Checked = True
        Me.chkAdatta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdatta.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAdatta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdatta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdatta.Location = New System.Drawing.Point(17, 421)
        Me.chkAdatta.Name = "chkAdatta"
        Me.chkAdatta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAdatta.Size = New System.Drawing.Size(268, 19)
        Me.chkAdatta.TabIndex = 23
        Me.chkAdatta.Text = "Adatta immagine alla larghezza della finestra"
        Me.chkAdatta.UseVisualStyleBackColor = False
        '
        'imgFoto
        '
        Me.imgFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgFoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFoto.Location = New System.Drawing.Point(17, 107)
        Me.imgFoto.Name = "imgFoto"
        Me.imgFoto.Size = New System.Drawing.Size(300, 300)
        Me.imgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgFoto.TabIndex = 35
        Me.imgFoto.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.AutoScroll = True
        Me.Frame1.BackColor = System.Drawing.Color.White
        Me.Frame1.Controls.Add(Me.panQualifica)
        Me.Frame1.Controls.Add(Me.btnRicercaSelezionaCliente)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.txtnote)
        Me.Frame1.Controls.Add(Me.dtPrimaIscrizione)
        Me.Frame1.Controls.Add(Me.lblIscrizione)
        Me.Frame1.Controls.Add(Me.dtDataCert)
        Me.Frame1.Controls.Add(Me.cmdPrev)
        Me.Frame1.Controls.Add(Me.cmdNext)
        Me.Frame1.Controls.Add(Me.txtDocumento)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.txtPIva)
        Me.Frame1.Controls.Add(Me.lblPiva)
        Me.Frame1.Controls.Add(Me.lblEliminato)
        Me.Frame1.Controls.Add(Me.txttel)
        Me.Frame1.Controls.Add(Me.dtIscrizione)
        Me.Frame1.Controls.Add(Me.cmbNome)
        Me.Frame1.Controls.Add(Me.cmbCognome)
        Me.Frame1.Controls.Add(Me.txtCodFisc)
        Me.Frame1.Controls.Add(Me.txtIndirizzo)
        Me.Frame1.Controls.Add(Me.txtcell)
        Me.Frame1.Controls.Add(Me.txtemail)
        Me.Frame1.Controls.Add(Me.txtcitta)
        Me.Frame1.Controls.Add(Me.txtprov)
        Me.Frame1.Controls.Add(Me.txtcap)
        Me.Frame1.Controls.Add(Me.txtCodice)
        Me.Frame1.Controls.Add(Me.lblCodice)
        Me.Frame1.Controls.Add(Me.lblData)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.lblDataCert)
        Me.Frame1.Controls.Add(Me.txtfax)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(631, 463)
        Me.Frame1.TabIndex = 21
        '
        'panQualifica
        '
        Me.panQualifica.Controls.Add(Me._cmdRicercaNuovo_1)
        Me.panQualifica.Controls.Add(Me._cmdRicercaModifica_1)
        Me.panQualifica.Controls.Add(Me._cmdSceltaAggiorna_1)
        Me.panQualifica.Controls.Add(Me.cmbQualifica)
        Me.panQualifica.Controls.Add(Me.lblQualifica)
        Me.panQualifica.Location = New System.Drawing.Point(48, 315)
        Me.panQualifica.Name = "panQualifica"
        Me.panQualifica.Size = New System.Drawing.Size(338, 31)
        Me.panQualifica.TabIndex = 76
        '
        '_cmdRicercaNuovo_1
        '
        Me._cmdRicercaNuovo_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaNuovo_1.BackgroundImage = CType(resources.GetObject("_cmdRicercaNuovo_1.BackgroundImage"), System.Drawing.Image)
        Me._cmdRicercaNuovo_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdRicercaNuovo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaNuovo_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaNuovo_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaNuovo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaNuovo_1.Location = New System.Drawing.Point(260, 0)
        Me._cmdRicercaNuovo_1.Name = "_cmdRicercaNuovo_1"
        Me._cmdRicercaNuovo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaNuovo_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdRicercaNuovo_1.TabIndex = 74
        Me._cmdRicercaNuovo_1.UseVisualStyleBackColor = True
        '
        '_cmdRicercaModifica_1
        '
        Me._cmdRicercaModifica_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaModifica_1.BackgroundImage = CType(resources.GetObject("_cmdRicercaModifica_1.BackgroundImage"), System.Drawing.Image)
        Me._cmdRicercaModifica_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdRicercaModifica_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaModifica_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaModifica_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaModifica_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaModifica_1.Location = New System.Drawing.Point(293, 0)
        Me._cmdRicercaModifica_1.Name = "_cmdRicercaModifica_1"
        Me._cmdRicercaModifica_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaModifica_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdRicercaModifica_1.TabIndex = 75
        Me._cmdRicercaModifica_1.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAggiorna_1
        '
        Me._cmdSceltaAggiorna_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAggiorna_1.BackgroundImage = CType(resources.GetObject("_cmdSceltaAggiorna_1.BackgroundImage"), System.Drawing.Image)
        Me._cmdSceltaAggiorna_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._cmdSceltaAggiorna_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAggiorna_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAggiorna_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAggiorna_1.Location = New System.Drawing.Point(227, 0)
        Me._cmdSceltaAggiorna_1.Name = "_cmdSceltaAggiorna_1"
        Me._cmdSceltaAggiorna_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAggiorna_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdSceltaAggiorna_1.TabIndex = 73
        Me._cmdSceltaAggiorna_1.UseVisualStyleBackColor = True
        '
        'cmbQualifica
        '
        Me.cmbQualifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbQualifica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQualifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQualifica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbQualifica.Location = New System.Drawing.Point(84, 1)
        Me.cmbQualifica.Name = "cmbQualifica"
        Me.cmbQualifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbQualifica.Size = New System.Drawing.Size(137, 24)
        Me.cmbQualifica.TabIndex = 21
        '
        'lblQualifica
        '
        Me.lblQualifica.AutoSize = True
        Me.lblQualifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQualifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualifica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblQualifica.Location = New System.Drawing.Point(20, 4)
        Me.lblQualifica.Name = "lblQualifica"
        Me.lblQualifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQualifica.Size = New System.Drawing.Size(58, 15)
        Me.lblQualifica.TabIndex = 38
        Me.lblQualifica.Text = "Qualifica:"
        Me.lblQualifica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRicercaSelezionaCliente
        '
        Me.btnRicercaSelezionaCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaSelezionaCliente.Image = CType(resources.GetObject("btnRicercaSelezionaCliente.Image"), System.Drawing.Image)
        Me.btnRicercaSelezionaCliente.Location = New System.Drawing.Point(392, 74)
        Me.btnRicercaSelezionaCliente.Name = "btnRicercaSelezionaCliente"
        Me.btnRicercaSelezionaCliente.Size = New System.Drawing.Size(223, 107)
        Me.btnRicercaSelezionaCliente.TabIndex = 77
        Me.btnRicercaSelezionaCliente.Text = "Conferma selezione"
        Me.btnRicercaSelezionaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaSelezionaCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaSelezionaCliente.UseVisualStyleBackColor = True
        Me.btnRicercaSelezionaCliente.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(90, 349)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(36, 15)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Note:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(512, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 59
        Me.Label17.Text = "* campo obbligatorio"
        '
        'txtnote
        '
        Me.txtnote.AcceptsReturn = True
        Me.txtnote.BackColor = System.Drawing.SystemColors.Window
        Me.txtnote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtnote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtnote.Location = New System.Drawing.Point(132, 346)
        Me.txtnote.MaxLength = 0
        Me.txtnote.Multiline = True
        Me.txtnote.Name = "txtnote"
        Me.txtnote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtnote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtnote.Size = New System.Drawing.Size(483, 102)
        Me.txtnote.TabIndex = 55
        '
        'dtPrimaIscrizione
        '
        Me.dtPrimaIscrizione.Enabled = False
        Me.dtPrimaIscrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPrimaIscrizione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPrimaIscrizione.Location = New System.Drawing.Point(497, 230)
        Me.dtPrimaIscrizione.Name = "dtPrimaIscrizione"
        Me.dtPrimaIscrizione.Size = New System.Drawing.Size(118, 22)
        Me.dtPrimaIscrizione.TabIndex = 57
        '
        'lblIscrizione
        '
        Me.lblIscrizione.AutoSize = True
        Me.lblIscrizione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIscrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIscrizione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIscrizione.Location = New System.Drawing.Point(395, 233)
        Me.lblIscrizione.Name = "lblIscrizione"
        Me.lblIscrizione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIscrizione.Size = New System.Drawing.Size(98, 15)
        Me.lblIscrizione.TabIndex = 58
        Me.lblIscrizione.Text = "Prima iscrizione:"
        Me.lblIscrizione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtDataCert
        '
        Me.dtDataCert.Checked = False
        Me.dtDataCert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDataCert.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDataCert.Location = New System.Drawing.Point(497, 286)
        Me.dtDataCert.Name = "dtDataCert"
        Me.dtDataCert.ShowCheckBox = True
        Me.dtDataCert.Size = New System.Drawing.Size(118, 22)
        Me.dtDataCert.TabIndex = 22
        Me.dtDataCert.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.BackgroundImage = CType(resources.GetObject("cmdPrev.BackgroundImage"), System.Drawing.Image)
        Me.cmdPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPrev.FlatAppearance.BorderSize = 0
        Me.cmdPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrev.Location = New System.Drawing.Point(132, 46)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(28, 22)
        Me.cmdPrev.TabIndex = 56
        Me.cmdPrev.Tag = "precedente"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.BackgroundImage = CType(resources.GetObject("cmdNext.BackgroundImage"), System.Drawing.Image)
        Me.cmdNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNext.FlatAppearance.BorderSize = 0
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNext.Location = New System.Drawing.Point(232, 46)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(28, 22)
        Me.cmdNext.TabIndex = 55
        Me.cmdNext.Tag = "successivo"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'txtDocumento
        '
        Me.txtDocumento.AcceptsReturn = True
        Me.txtDocumento.BackColor = System.Drawing.Color.White
        Me.txtDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDocumento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDocumento.Location = New System.Drawing.Point(132, 171)
        Me.txtDocumento.MaxLength = 16
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDocumento.Size = New System.Drawing.Size(243, 21)
        Me.txtDocumento.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(35, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(91, 15)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "N° Documento:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPIva
        '
        Me.txtPIva.AcceptsReturn = True
        Me.txtPIva.BackColor = System.Drawing.Color.White
        Me.txtPIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPIva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPIva.Location = New System.Drawing.Point(132, 149)
        Me.txtPIva.MaxLength = 16
        Me.txtPIva.Name = "txtPIva"
        Me.txtPIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPIva.Size = New System.Drawing.Size(243, 21)
        Me.txtPIva.TabIndex = 10
        '
        'lblPiva
        '
        Me.lblPiva.AutoSize = True
        Me.lblPiva.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPiva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPiva.Location = New System.Drawing.Point(61, 152)
        Me.lblPiva.Name = "lblPiva"
        Me.lblPiva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPiva.Size = New System.Drawing.Size(65, 15)
        Me.lblPiva.TabIndex = 51
        Me.lblPiva.Text = "Partita IVA:"
        Me.lblPiva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEliminato
        '
        Me.lblEliminato.AutoSize = True
        Me.lblEliminato.ForeColor = System.Drawing.Color.Red
        Me.lblEliminato.Location = New System.Drawing.Point(152, 16)
        Me.lblEliminato.Name = "lblEliminato"
        Me.lblEliminato.Size = New System.Drawing.Size(80, 15)
        Me.lblEliminato.TabIndex = 49
        Me.lblEliminato.Text = "ELIMINATO"
        Me.lblEliminato.Visible = False
        '
        'txttel
        '
        Me.txttel.AcceptsReturn = True
        Me.txttel.BackColor = System.Drawing.Color.White
        Me.txttel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txttel.Location = New System.Drawing.Point(132, 243)
        Me.txttel.MaxLength = 30
        Me.txttel.Name = "txttel"
        Me.txttel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttel.Size = New System.Drawing.Size(119, 21)
        Me.txttel.TabIndex = 16
        '
        'dtIscrizione
        '
        Me.dtIscrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIscrizione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIscrizione.Location = New System.Drawing.Point(497, 258)
        Me.dtIscrizione.Name = "dtIscrizione"
        Me.dtIscrizione.Size = New System.Drawing.Size(118, 22)
        Me.dtIscrizione.TabIndex = 20
        '
        'cmbNome
        '
        Me.cmbNome.AcceptsReturn = True
        Me.cmbNome.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmbNome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNome.Location = New System.Drawing.Point(132, 74)
        Me.cmbNome.MaxLength = 50
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNome.Size = New System.Drawing.Size(243, 21)
        Me.cmbNome.TabIndex = 7
        '
        'cmbCognome
        '
        Me.cmbCognome.AcceptsReturn = True
        Me.cmbCognome.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCognome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmbCognome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCognome.Location = New System.Drawing.Point(132, 99)
        Me.cmbCognome.MaxLength = 50
        Me.cmbCognome.Name = "cmbCognome"
        Me.cmbCognome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCognome.Size = New System.Drawing.Size(243, 21)
        Me.cmbCognome.TabIndex = 8
        '
        'txtCodFisc
        '
        Me.txtCodFisc.AcceptsReturn = True
        Me.txtCodFisc.BackColor = System.Drawing.Color.White
        Me.txtCodFisc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodFisc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodFisc.Location = New System.Drawing.Point(132, 127)
        Me.txtCodFisc.MaxLength = 16
        Me.txtCodFisc.Name = "txtCodFisc"
        Me.txtCodFisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodFisc.Size = New System.Drawing.Size(243, 21)
        Me.txtCodFisc.TabIndex = 9
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.AcceptsReturn = True
        Me.txtIndirizzo.BackColor = System.Drawing.Color.White
        Me.txtIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIndirizzo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndirizzo.Location = New System.Drawing.Point(132, 199)
        Me.txtIndirizzo.MaxLength = 255
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndirizzo.Size = New System.Drawing.Size(243, 21)
        Me.txtIndirizzo.TabIndex = 12
        '
        'txtcell
        '
        Me.txtcell.AcceptsReturn = True
        Me.txtcell.BackColor = System.Drawing.Color.White
        Me.txtcell.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcell.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcell.Location = New System.Drawing.Point(132, 265)
        Me.txtcell.MaxLength = 20
        Me.txtcell.Name = "txtcell"
        Me.txtcell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcell.Size = New System.Drawing.Size(243, 21)
        Me.txtcell.TabIndex = 18
        '
        'txtemail
        '
        Me.txtemail.AcceptsReturn = True
        Me.txtemail.BackColor = System.Drawing.Color.White
        Me.txtemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtemail.Location = New System.Drawing.Point(132, 287)
        Me.txtemail.MaxLength = 30
        Me.txtemail.Name = "txtemail"
        Me.txtemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtemail.Size = New System.Drawing.Size(243, 21)
        Me.txtemail.TabIndex = 19
        '
        'txtcitta
        '
        Me.txtcitta.AcceptsReturn = True
        Me.txtcitta.BackColor = System.Drawing.Color.White
        Me.txtcitta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcitta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcitta.Location = New System.Drawing.Point(132, 221)
        Me.txtcitta.MaxLength = 40
        Me.txtcitta.Name = "txtcitta"
        Me.txtcitta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcitta.Size = New System.Drawing.Size(153, 21)
        Me.txtcitta.TabIndex = 13
        '
        'txtprov
        '
        Me.txtprov.AcceptsReturn = True
        Me.txtprov.BackColor = System.Drawing.Color.White
        Me.txtprov.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtprov.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtprov.Location = New System.Drawing.Point(285, 221)
        Me.txtprov.MaxLength = 2
        Me.txtprov.Name = "txtprov"
        Me.txtprov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtprov.Size = New System.Drawing.Size(37, 21)
        Me.txtprov.TabIndex = 14
        '
        'txtcap
        '
        Me.txtcap.AcceptsReturn = True
        Me.txtcap.BackColor = System.Drawing.Color.White
        Me.txtcap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcap.Location = New System.Drawing.Point(322, 221)
        Me.txtcap.MaxLength = 5
        Me.txtcap.Name = "txtcap"
        Me.txtcap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcap.Size = New System.Drawing.Size(53, 21)
        Me.txtcap.TabIndex = 15
        '
        'txtCodice
        '
        Me.txtCodice.AcceptsReturn = True
        Me.txtCodice.BackColor = System.Drawing.Color.Yellow
        Me.txtCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodice.Location = New System.Drawing.Point(166, 46)
        Me.txtCodice.MaxLength = 0
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.ReadOnly = True
        Me.txtCodice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodice.Size = New System.Drawing.Size(60, 21)
        Me.txtCodice.TabIndex = 6
        '
        'lblCodice
        '
        Me.lblCodice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCodice.Location = New System.Drawing.Point(19, 49)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodice.Size = New System.Drawing.Size(107, 16)
        Me.lblCodice.TabIndex = 46
        Me.lblCodice.Text = "Cod. cliente:"
        Me.lblCodice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblData.Location = New System.Drawing.Point(381, 261)
        Me.lblData.Name = "lblData"
        Me.lblData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblData.Size = New System.Drawing.Size(110, 15)
        Me.lblData.TabIndex = 35
        Me.lblData.Text = "Rinnovo iscrizione:"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(24, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(102, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Città / Prov. / CAP:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(70, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Indirizzo:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(80, 290)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(46, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "E-mail:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(40, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(86, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Codice fiscale:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(67, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(59, 15)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Cellulare:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(62, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(64, 15)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Cognome:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(67, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Tel. / Fax:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(16, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(110, 15)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Nome o Rag. Soc.:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataCert
        '
        Me.lblDataCert.AutoSize = True
        Me.lblDataCert.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDataCert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataCert.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDataCert.Location = New System.Drawing.Point(395, 289)
        Me.lblDataCert.Name = "lblDataCert"
        Me.lblDataCert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataCert.Size = New System.Drawing.Size(96, 15)
        Me.lblDataCert.TabIndex = 39
        Me.lblDataCert.Text = "Scad. certificato:"
        Me.lblDataCert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataCert.Visible = False
        '
        'txtfax
        '
        Me.txtfax.AcceptsReturn = True
        Me.txtfax.BackColor = System.Drawing.Color.White
        Me.txtfax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfax.Location = New System.Drawing.Point(251, 243)
        Me.txtfax.MaxLength = 20
        Me.txtfax.Name = "txtfax"
        Me.txtfax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfax.Size = New System.Drawing.Size(124, 21)
        Me.txtfax.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(6, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 15)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "*"
        '
        'panNuovaImpronta
        '
        Me.panNuovaImpronta.Controls.Add(Me.cmbIDRicevuti)
        Me.panNuovaImpronta.Controls.Add(Me.Label6)
        Me.panNuovaImpronta.Controls.Add(Me.cmdAssegnaNuovoIDImpronta)
        Me.panNuovaImpronta.Location = New System.Drawing.Point(3, 136)
        Me.panNuovaImpronta.Name = "panNuovaImpronta"
        Me.panNuovaImpronta.Size = New System.Drawing.Size(584, 51)
        Me.panNuovaImpronta.TabIndex = 59
        '
        'cmbIDRicevuti
        '
        Me.cmbIDRicevuti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIDRicevuti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIDRicevuti.FormattingEnabled = True
        Me.cmbIDRicevuti.Location = New System.Drawing.Point(160, 12)
        Me.cmbIDRicevuti.Name = "cmbIDRicevuti"
        Me.cmbIDRicevuti.Size = New System.Drawing.Size(302, 24)
        Me.cmbIDRicevuti.TabIndex = 59
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(15, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 15)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Ultimo codice registrato:"
        '
        'cmdAssegnaNuovoIDImpronta
        '
        Me.cmdAssegnaNuovoIDImpronta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAssegnaNuovoIDImpronta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAssegnaNuovoIDImpronta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssegnaNuovoIDImpronta.Image = CType(resources.GetObject("cmdAssegnaNuovoIDImpronta.Image"), System.Drawing.Image)
        Me.cmdAssegnaNuovoIDImpronta.Location = New System.Drawing.Point(468, 3)
        Me.cmdAssegnaNuovoIDImpronta.Name = "cmdAssegnaNuovoIDImpronta"
        Me.cmdAssegnaNuovoIDImpronta.Size = New System.Drawing.Size(113, 40)
        Me.cmdAssegnaNuovoIDImpronta.TabIndex = 58
        Me.cmdAssegnaNuovoIDImpronta.Tag = "utilizza"
        Me.cmdAssegnaNuovoIDImpronta.Text = "Utilizza"
        Me.cmdAssegnaNuovoIDImpronta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAssegnaNuovoIDImpronta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAssegnaNuovoIDImpronta.UseVisualStyleBackColor = False
        '
        'txtIDImpronta
        '
        Me.txtIDImpronta.AcceptsReturn = True
        Me.txtIDImpronta.BackColor = System.Drawing.Color.White
        Me.txtIDImpronta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIDImpronta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDImpronta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDImpronta.Location = New System.Drawing.Point(185, 83)
        Me.txtIDImpronta.MaxLength = 4
        Me.txtIDImpronta.Name = "txtIDImpronta"
        Me.txtIDImpronta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIDImpronta.Size = New System.Drawing.Size(102, 26)
        Me.txtIDImpronta.TabIndex = 54
        '
        'lblIDImpronta
        '
        Me.lblIDImpronta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIDImpronta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDImpronta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIDImpronta.Location = New System.Drawing.Point(37, 88)
        Me.lblIDImpronta.Name = "lblIDImpronta"
        Me.lblIDImpronta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIDImpronta.Size = New System.Drawing.Size(142, 16)
        Me.lblIDImpronta.TabIndex = 55
        Me.lblIDImpronta.Text = "Impronta cliente:"
        Me.lblIDImpronta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me._Toolbar1_Button8, Me.ToolStripButton5, Me._Toolbar1_Button9})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(994, 56)
        Me.Toolbar1.TabIndex = 31
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 0
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageIndex = 2
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(90, 53)
        Me._Toolbar1_Button3.Tag = "salva"
        Me._Toolbar1_Button3.Text = "Salva modifiche"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.ImageIndex = 3
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(100, 53)
        Me._Toolbar1_Button4.Tag = "annulla"
        Me._Toolbar1_Button4.Text = "Annulla modifiche"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.ImageIndex = 4
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(103, 53)
        Me._Toolbar1_Button5.Tag = "elimina"
        Me._Toolbar1_Button5.Text = "Elimina / Ripristina"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.ImageIndex = 6
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(103, 53)
        Me._Toolbar1_Button6.Tag = "movimenti"
        Me._Toolbar1_Button6.Text = "Storico prenotazioni"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.Image = CType(resources.GetObject("_Toolbar1_Button7.Image"), System.Drawing.Image)
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(115, 53)
        Me._Toolbar1_Button7.Tag = "prenota"
        Me._Toolbar1_Button7.Text = "Nuova prenotazione"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.AutoSize = False
        Me._Toolbar1_Button8.Image = CType(resources.GetObject("_Toolbar1_Button8.Image"), System.Drawing.Image)
        Me._Toolbar1_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button8.Name = "_Toolbar1_Button8"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(80, 53)
        Me._Toolbar1_Button8.Tag = "scheda"
        Me._Toolbar1_Button8.Text = "Scheda cliente"
        Me._Toolbar1_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaEsportaClientiToolStripMenuItem, Me.StampaSchedaClienteToolStripMenuItem})
        Me.ToolStripButton5.ImageIndex = 9
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(110, 53)
        Me.ToolStripButton5.Tag = "stampa"
        Me.ToolStripButton5.Text = "Stampa / Esporta"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaEsportaClientiToolStripMenuItem
        '
        Me.StampaEsportaClientiToolStripMenuItem.Name = "StampaEsportaClientiToolStripMenuItem"
        Me.StampaEsportaClientiToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.StampaEsportaClientiToolStripMenuItem.Text = "Lista nominativi"
        '
        'StampaSchedaClienteToolStripMenuItem
        '
        Me.StampaSchedaClienteToolStripMenuItem.Name = "StampaSchedaClienteToolStripMenuItem"
        Me.StampaSchedaClienteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.StampaSchedaClienteToolStripMenuItem.Text = "Scheda corrente"
        '
        '_Toolbar1_Button9
        '
        Me._Toolbar1_Button9.AutoSize = False
        Me._Toolbar1_Button9.ImageIndex = 5
        Me._Toolbar1_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button9.Name = "_Toolbar1_Button9"
        Me._Toolbar1_Button9.Size = New System.Drawing.Size(90, 53)
        Me._Toolbar1_Button9.Tag = "chiudi"
        Me._Toolbar1_Button9.Text = "Chiudi finestra"
        Me._Toolbar1_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'timerNotifiche
        '
        Me.timerNotifiche.Enabled = True
        Me.timerNotifiche.Interval = 1000
        '
        'cmdPulisciCodImpronta
        '
        Me.cmdPulisciCodImpronta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPulisciCodImpronta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPulisciCodImpronta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPulisciCodImpronta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPulisciCodImpronta.Image = CType(resources.GetObject("cmdPulisciCodImpronta.Image"), System.Drawing.Image)
        Me.cmdPulisciCodImpronta.Location = New System.Drawing.Point(293, 75)
        Me.cmdPulisciCodImpronta.Name = "cmdPulisciCodImpronta"
        Me.cmdPulisciCodImpronta.Size = New System.Drawing.Size(228, 45)
        Me.cmdPulisciCodImpronta.TabIndex = 67
        Me.cmdPulisciCodImpronta.Tag = "elimina"
        Me.cmdPulisciCodImpronta.Text = "Rimuovi impronta dal cliente"
        Me.cmdPulisciCodImpronta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPulisciCodImpronta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPulisciCodImpronta.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageList = Me.imgTool
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(631, 52)
        Me.ToolStrip1.TabIndex = 66
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.ImageIndex = 0
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(100, 49)
        Me.ToolStripButton1.Tag = "nuovo"
        Me.ToolStripButton1.Text = "Nuova lettura"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.ImageIndex = 3
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(100, 49)
        Me.ToolStripButton3.Tag = "annulla"
        Me.ToolStripButton3.Text = "Annulla lettura"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoSize = False
        Me.ToolStripButton4.ImageIndex = 4
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(100, 49)
        Me.ToolStripButton4.Tag = "elimina"
        Me.ToolStripButton4.Text = "Elimina impronta"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(170, 32)
        Me.TabControl1.Location = New System.Drawing.Point(343, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(645, 509)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(637, 469)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati anagrafici"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Frame2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 36)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(637, 469)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Foto associata"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.panIngresso)
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(637, 469)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Impronta digitale"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'panIngresso
        '
        Me.panIngresso.BackColor = System.Drawing.Color.White
        Me.panIngresso.Controls.Add(Me.cmdPulisciCodImpronta)
        Me.panIngresso.Controls.Add(Me.lblIDImpronta)
        Me.panIngresso.Controls.Add(Me.panNuovaImpronta)
        Me.panIngresso.Controls.Add(Me.ToolStrip1)
        Me.panIngresso.Controls.Add(Me.txtIDImpronta)
        Me.panIngresso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panIngresso.Location = New System.Drawing.Point(3, 3)
        Me.panIngresso.Name = "panIngresso"
        Me.panIngresso.Size = New System.Drawing.Size(631, 463)
        Me.panIngresso.TabIndex = 56
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 36)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(637, 469)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Campi personalizzati"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.panCampiPersonali)
        Me.Panel2.Controls.Add(Me.grpGestioneCampiPersonali)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(631, 463)
        Me.Panel2.TabIndex = 1
        '
        'panCampiPersonali
        '
        Me.panCampiPersonali.Controls.Add(Me.btnApriGestioneCampi)
        Me.panCampiPersonali.Controls.Add(Me.btnConfermaCampoPersonale)
        Me.panCampiPersonali.Controls.Add(Me.Label20)
        Me.panCampiPersonali.Controls.Add(Me.lstCampiPersonali)
        Me.panCampiPersonali.Controls.Add(Me.txtValoreCampoPersonale)
        Me.panCampiPersonali.Controls.Add(Me.txtCampoPersonale)
        Me.panCampiPersonali.Controls.Add(Me.Label16)
        Me.panCampiPersonali.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panCampiPersonali.Location = New System.Drawing.Point(0, 153)
        Me.panCampiPersonali.Name = "panCampiPersonali"
        Me.panCampiPersonali.Size = New System.Drawing.Size(631, 310)
        Me.panCampiPersonali.TabIndex = 70
        '
        'btnApriGestioneCampi
        '
        Me.btnApriGestioneCampi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriGestioneCampi.Image = CType(resources.GetObject("btnApriGestioneCampi.Image"), System.Drawing.Image)
        Me.btnApriGestioneCampi.Location = New System.Drawing.Point(3, 3)
        Me.btnApriGestioneCampi.Name = "btnApriGestioneCampi"
        Me.btnApriGestioneCampi.Size = New System.Drawing.Size(401, 45)
        Me.btnApriGestioneCampi.TabIndex = 79
        Me.btnApriGestioneCampi.Text = "Visualizza / nascondi gestione campi personalizzati"
        Me.btnApriGestioneCampi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApriGestioneCampi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnApriGestioneCampi.UseVisualStyleBackColor = True
        '
        'btnConfermaCampoPersonale
        '
        Me.btnConfermaCampoPersonale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfermaCampoPersonale.Image = CType(resources.GetObject("btnConfermaCampoPersonale.Image"), System.Drawing.Image)
        Me.btnConfermaCampoPersonale.Location = New System.Drawing.Point(498, 80)
        Me.btnConfermaCampoPersonale.Name = "btnConfermaCampoPersonale"
        Me.btnConfermaCampoPersonale.Size = New System.Drawing.Size(121, 45)
        Me.btnConfermaCampoPersonale.TabIndex = 78
        Me.btnConfermaCampoPersonale.Text = "Conferma"
        Me.btnConfermaCampoPersonale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfermaCampoPersonale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfermaCampoPersonale.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(240, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(19, 20)
        Me.Label20.TabIndex = 68
        Me.Label20.Text = "="
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstCampiPersonali
        '
        Me.lstCampiPersonali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstCampiPersonali.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstCampiPersonali.FullRowSelect = True
        Me.lstCampiPersonali.Location = New System.Drawing.Point(15, 132)
        Me.lstCampiPersonali.Name = "lstCampiPersonali"
        Me.lstCampiPersonali.Size = New System.Drawing.Size(604, 173)
        Me.lstCampiPersonali.TabIndex = 32
        Me.lstCampiPersonali.UseCompatibleStateImageBehavior = False
        Me.lstCampiPersonali.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Campo"
        Me.ColumnHeader1.Width = 264
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Valore"
        Me.ColumnHeader2.Width = 306
        '
        'txtValoreCampoPersonale
        '
        Me.txtValoreCampoPersonale.Location = New System.Drawing.Point(265, 92)
        Me.txtValoreCampoPersonale.Name = "txtValoreCampoPersonale"
        Me.txtValoreCampoPersonale.Size = New System.Drawing.Size(227, 21)
        Me.txtValoreCampoPersonale.TabIndex = 31
        '
        'txtCampoPersonale
        '
        Me.txtCampoPersonale.Location = New System.Drawing.Point(15, 92)
        Me.txtCampoPersonale.Name = "txtCampoPersonale"
        Me.txtCampoPersonale.Size = New System.Drawing.Size(219, 21)
        Me.txtCampoPersonale.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(12, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(116, 15)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Campo selezionato:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpGestioneCampiPersonali
        '
        Me.grpGestioneCampiPersonali.Controls.Add(Me.txtNuovoCampoPersonale)
        Me.grpGestioneCampiPersonali.Controls.Add(Me.Label21)
        Me.grpGestioneCampiPersonali.Controls.Add(Me.ToolStrip4)
        Me.grpGestioneCampiPersonali.Location = New System.Drawing.Point(3, 3)
        Me.grpGestioneCampiPersonali.Name = "grpGestioneCampiPersonali"
        Me.grpGestioneCampiPersonali.Size = New System.Drawing.Size(625, 144)
        Me.grpGestioneCampiPersonali.TabIndex = 69
        Me.grpGestioneCampiPersonali.TabStop = False
        Me.grpGestioneCampiPersonali.Text = "Gestione campi personalizzati"
        '
        'txtNuovoCampoPersonale
        '
        Me.txtNuovoCampoPersonale.Location = New System.Drawing.Point(209, 92)
        Me.txtNuovoCampoPersonale.Name = "txtNuovoCampoPersonale"
        Me.txtNuovoCampoPersonale.Size = New System.Drawing.Size(271, 21)
        Me.txtNuovoCampoPersonale.TabIndex = 69
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(87, 95)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(116, 15)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "Descrizione campo:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip4
        '
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageList = Me.imgTool
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton14, Me.ToolStripButton10, Me.ToolStripButton13, Me.ToolStripButton15})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 17)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(619, 52)
        Me.ToolStrip4.TabIndex = 67
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.ImageIndex = 0
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(76, 49)
        Me.ToolStripButton2.Tag = "nuovo"
        Me.ToolStripButton2.Text = "Nuovo campo"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.ImageIndex = 2
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(71, 49)
        Me.ToolStripButton14.Tag = "salva"
        Me.ToolStripButton14.Text = "Salva campo"
        Me.ToolStripButton14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.ImageIndex = 3
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(46, 49)
        Me.ToolStripButton10.Tag = "annulla"
        Me.ToolStripButton10.Text = "Annulla"
        Me.ToolStripButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.ImageIndex = 4
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(77, 49)
        Me.ToolStripButton13.Tag = "elimina"
        Me.ToolStripButton13.Text = "Elimina campo"
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.ImageIndex = 5
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(114, 49)
        Me.ToolStripButton15.Tag = "chiudi"
        Me.ToolStripButton15.Text = "Chiudi gestione campi"
        Me.ToolStripButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'fraRicerca
        '
        Me.fraRicerca.Controls.Add(Me.txtRicerca)
        Me.fraRicerca.Controls.Add(Me.ToolStrip2)
        Me.fraRicerca.Controls.Add(Me.Label13)
        Me.fraRicerca.Controls.Add(Me.gridElenco)
        Me.fraRicerca.Controls.Add(Me.cmbFiltroCampi)
        Me.fraRicerca.Controls.Add(Me.cmbFiltroRicerca)
        Me.fraRicerca.Controls.Add(Me.lblTotClienti)
        Me.fraRicerca.Controls.Add(Me.btnAggiornaLista)
        Me.fraRicerca.Controls.Add(Me.Label5)
        Me.fraRicerca.Controls.Add(Me.Label19)
        Me.fraRicerca.Controls.Add(Me.Label4)
        Me.fraRicerca.Dock = System.Windows.Forms.DockStyle.Left
        Me.fraRicerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRicerca.Location = New System.Drawing.Point(0, 56)
        Me.fraRicerca.Name = "fraRicerca"
        Me.fraRicerca.Size = New System.Drawing.Size(337, 512)
        Me.fraRicerca.TabIndex = 58
        Me.fraRicerca.TabStop = False
        Me.fraRicerca.Text = "Ricerca clienti:"
        '
        'frmClienteDip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 568)
        Me.Controls.Add(Me.fraRicerca)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClienteDip"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "-"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.gridElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.imgUltimaFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.panQualifica.ResumeLayout(False)
        Me.panQualifica.PerformLayout()
        Me.panNuovaImpronta.ResumeLayout(False)
        Me.panNuovaImpronta.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.panIngresso.ResumeLayout(False)
        Me.panIngresso.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.panCampiPersonali.ResumeLayout(False)
        Me.panCampiPersonali.PerformLayout()
        Me.grpGestioneCampiPersonali.ResumeLayout(False)
        Me.grpGestioneCampiPersonali.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.fraRicerca.ResumeLayout(False)
        Me.fraRicerca.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
