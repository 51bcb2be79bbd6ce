Partial Friend Class frmListinoNuovo
    Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListinoNuovo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.tabNuovo = New System.Windows.Forms.TabControl()
        Me._tabNuovo_TabPage0 = New System.Windows.Forms.TabPage()
        Me._tabNuovo_TabPage1 = New System.Windows.Forms.TabPage()
        Me.fraPag2 = New System.Windows.Forms.GroupBox()
        Me.fraOptFascia = New System.Windows.Forms.Panel()
        Me._optPFascia_0 = New System.Windows.Forms.RadioButton()
        Me._optPFascia_1 = New System.Windows.Forms.RadioButton()
        Me._imgPFascia_1 = New System.Windows.Forms.PictureBox()
        Me._imgPFascia_0 = New System.Windows.Forms.PictureBox()
        Me.fraOptSfascia = New System.Windows.Forms.Panel()
        Me._optSFascia_0 = New System.Windows.Forms.RadioButton()
        Me._optSFascia_1 = New System.Windows.Forms.RadioButton()
        Me._imgSFascia_1 = New System.Windows.Forms.PictureBox()
        Me._imgSFascia_0 = New System.Windows.Forms.PictureBox()
        Me.txtFascia = New System.Windows.Forms.TextBox()
        Me._cmbFasciaA_0 = New System.Windows.Forms.ComboBox()
        Me._cmbFasciaDa_0 = New System.Windows.Forms.ComboBox()
        Me._cmbFasciaDa_1 = New System.Windows.Forms.ComboBox()
        Me._cmbFasciaA_1 = New System.Windows.Forms.ComboBox()
        Me.txtTariffaFascia = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._tabNuovo_TabPage2 = New System.Windows.Forms.TabPage()
        Me.fraPag3 = New System.Windows.Forms.GroupBox()
        Me.Frame3 = New System.Windows.Forms.Panel()
        Me._optPComb_0 = New System.Windows.Forms.RadioButton()
        Me._optPComb_1 = New System.Windows.Forms.RadioButton()
        Me._imgPComb_0 = New System.Windows.Forms.PictureBox()
        Me._imgPComb_1 = New System.Windows.Forms.PictureBox()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me._optSComb_0 = New System.Windows.Forms.RadioButton()
        Me._optSComb_1 = New System.Windows.Forms.RadioButton()
        Me._imgSComb_0 = New System.Windows.Forms.PictureBox()
        Me._imgSComb_1 = New System.Windows.Forms.PictureBox()
        Me._cmdCheckOperazione_3 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_0 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_1 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_2 = New System.Windows.Forms.Button()
        Me._chkGiorno_1 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_2 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_3 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_4 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_5 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_6 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_7 = New System.Windows.Forms.CheckBox()
        Me.txtCombinazione = New System.Windows.Forms.TextBox()
        Me.txtTariffaComb = New System.Windows.Forms.TextBox()
        Me._imgMano_7 = New System.Windows.Forms.PictureBox()
        Me._imgMano_1 = New System.Windows.Forms.PictureBox()
        Me._imgMano_2 = New System.Windows.Forms.PictureBox()
        Me._imgMano_3 = New System.Windows.Forms.PictureBox()
        Me._imgMano_4 = New System.Windows.Forms.PictureBox()
        Me._imgMano_5 = New System.Windows.Forms.PictureBox()
        Me._imgMano_6 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._tabNuovo_TabPage3 = New System.Windows.Forms.TabPage()
        Me.fraPag4 = New System.Windows.Forms.GroupBox()
        Me.fraCopiaIn = New System.Windows.Forms.Panel()
        Me._optCopiaIn_0 = New System.Windows.Forms.RadioButton()
        Me._optCopiaIn_1 = New System.Windows.Forms.RadioButton()
        Me._imgCopiaIn_0 = New System.Windows.Forms.PictureBox()
        Me._imgCopiaIn_1 = New System.Windows.Forms.PictureBox()
        Me.chkVariazione = New System.Windows.Forms.CheckBox()
        Me.cmbListinoOrigine = New System.Windows.Forms.ComboBox()
        Me.txtNuovoListino = New System.Windows.Forms.TextBox()
        Me.cmbListinoEsistente = New System.Windows.Forms.ComboBox()
        Me.fraVariazioniListino = New System.Windows.Forms.GroupBox()
        Me.fraTipoVariazione = New System.Windows.Forms.Panel()
        Me._optTipoVariazione_0 = New System.Windows.Forms.RadioButton()
        Me._optTipoVariazione_1 = New System.Windows.Forms.RadioButton()
        Me._imgTipoVariazione_1 = New System.Windows.Forms.PictureBox()
        Me._imgTipoVariazione_0 = New System.Windows.Forms.PictureBox()
        Me.txtVariazione = New System.Windows.Forms.TextBox()
        Me.fraPercEuro = New System.Windows.Forms.Panel()
        Me._optPercEuro_0 = New System.Windows.Forms.RadioButton()
        Me._optPercEuro_1 = New System.Windows.Forms.RadioButton()
        Me._imgPercEuro_1 = New System.Windows.Forms.PictureBox()
        Me._imgPercEuro_0 = New System.Windows.Forms.PictureBox()
        Me._lblVar_2 = New System.Windows.Forms.Label()
        Me._lblVar_1 = New System.Windows.Forms.Label()
        Me._lblVar_0 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.fraPag5 = New System.Windows.Forms.GroupBox()
        Me.txtCategoria = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdRicercaElimina = New System.Windows.Forms.Button()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.tabNuovo.SuspendLayout()
        Me._tabNuovo_TabPage1.SuspendLayout()
        Me.fraPag2.SuspendLayout()
        Me.fraOptFascia.SuspendLayout()
        CType(Me._imgPFascia_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgPFascia_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOptSfascia.SuspendLayout()
        CType(Me._imgSFascia_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSFascia_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabNuovo_TabPage2.SuspendLayout()
        Me.fraPag3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me._imgPComb_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgPComb_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me._imgSComb_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSComb_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabNuovo_TabPage3.SuspendLayout()
        Me.fraPag4.SuspendLayout()
        Me.fraCopiaIn.SuspendLayout()
        CType(Me._imgCopiaIn_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgCopiaIn_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVariazioniListino.SuspendLayout()
        Me.fraTipoVariazione.SuspendLayout()
        CType(Me._imgTipoVariazione_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgTipoVariazione_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPercEuro.SuspendLayout()
        CType(Me._imgPercEuro_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgPercEuro_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.fraPag5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(532, 234)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(105, 31)
        Me.cmdRicercaConferma.TabIndex = 41
        Me.cmdRicercaConferma.Text = "Conferma"
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'tabNuovo
        '
        Me.tabNuovo.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.tabNuovo.Controls.Add(Me._tabNuovo_TabPage0)
        Me.tabNuovo.Controls.Add(Me._tabNuovo_TabPage1)
        Me.tabNuovo.Controls.Add(Me._tabNuovo_TabPage2)
        Me.tabNuovo.Controls.Add(Me._tabNuovo_TabPage3)
        Me.tabNuovo.Controls.Add(Me.TabPage1)
        Me.tabNuovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabNuovo.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabNuovo.Location = New System.Drawing.Point(0, 0)
        Me.tabNuovo.Multiline = True
        Me.tabNuovo.Name = "tabNuovo"
        Me.tabNuovo.SelectedIndex = 3
        Me.tabNuovo.Size = New System.Drawing.Size(665, 230)
        Me.tabNuovo.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabNuovo.TabIndex = 0
        '
        '_tabNuovo_TabPage0
        '
        Me._tabNuovo_TabPage0.Location = New System.Drawing.Point(4, 4)
        Me._tabNuovo_TabPage0.Name = "_tabNuovo_TabPage0"
        Me._tabNuovo_TabPage0.Size = New System.Drawing.Size(639, 222)
        Me._tabNuovo_TabPage0.TabIndex = 0
        Me._tabNuovo_TabPage0.Text = "Tab 0"
        Me._tabNuovo_TabPage0.UseVisualStyleBackColor = True
        '
        '_tabNuovo_TabPage1
        '
        Me._tabNuovo_TabPage1.Controls.Add(Me.fraPag2)
        Me._tabNuovo_TabPage1.Location = New System.Drawing.Point(4, 4)
        Me._tabNuovo_TabPage1.Name = "_tabNuovo_TabPage1"
        Me._tabNuovo_TabPage1.Size = New System.Drawing.Size(639, 222)
        Me._tabNuovo_TabPage1.TabIndex = 1
        Me._tabNuovo_TabPage1.Text = "Tab 1"
        Me._tabNuovo_TabPage1.UseVisualStyleBackColor = True
        '
        'fraPag2
        '
        Me.fraPag2.BackColor = System.Drawing.SystemColors.Window
        Me.fraPag2.Controls.Add(Me.fraOptFascia)
        Me.fraPag2.Controls.Add(Me.fraOptSfascia)
        Me.fraPag2.Controls.Add(Me.txtFascia)
        Me.fraPag2.Controls.Add(Me._cmbFasciaA_0)
        Me.fraPag2.Controls.Add(Me._cmbFasciaDa_0)
        Me.fraPag2.Controls.Add(Me._cmbFasciaDa_1)
        Me.fraPag2.Controls.Add(Me._cmbFasciaA_1)
        Me.fraPag2.Controls.Add(Me.txtTariffaFascia)
        Me.fraPag2.Controls.Add(Me.Label8)
        Me.fraPag2.Controls.Add(Me.Label9)
        Me.fraPag2.Controls.Add(Me.Label2)
        Me.fraPag2.Controls.Add(Me.Label3)
        Me.fraPag2.Controls.Add(Me.Label4)
        Me.fraPag2.Controls.Add(Me.Label6)
        Me.fraPag2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraPag2.Location = New System.Drawing.Point(0, 0)
        Me.fraPag2.Name = "fraPag2"
        Me.fraPag2.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPag2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPag2.Size = New System.Drawing.Size(635, 221)
        Me.fraPag2.TabIndex = 3
        Me.fraPag2.TabStop = False
        Me.fraPag2.Text = "Crea una nuova fascia oraria:"
        '
        'fraOptFascia
        '
        Me.fraOptFascia.BackColor = System.Drawing.Color.Transparent
        Me.fraOptFascia.Controls.Add(Me._optPFascia_0)
        Me.fraOptFascia.Controls.Add(Me._optPFascia_1)
        Me.fraOptFascia.Controls.Add(Me._imgPFascia_1)
        Me.fraOptFascia.Controls.Add(Me._imgPFascia_0)
        Me.fraOptFascia.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraOptFascia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptFascia.Location = New System.Drawing.Point(280, 130)
        Me.fraOptFascia.Name = "fraOptFascia"
        Me.fraOptFascia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOptFascia.Size = New System.Drawing.Size(79, 63)
        Me.fraOptFascia.TabIndex = 7
        Me.fraOptFascia.Visible = False
        '
        '_optPFascia_0
        '
        Me._optPFascia_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPFascia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPFascia_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPFascia_0.Location = New System.Drawing.Point(34, 0)
        Me._optPFascia_0.Name = "_optPFascia_0"
        Me._optPFascia_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPFascia_0.Size = New System.Drawing.Size(39, 27)
        Me._optPFascia_0.TabIndex = 9
        Me._optPFascia_0.TabStop = True
        Me._optPFascia_0.Text = "%"
        Me._optPFascia_0.UseVisualStyleBackColor = False
        '
        '_optPFascia_1
        '
        Me._optPFascia_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPFascia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPFascia_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPFascia_1.Location = New System.Drawing.Point(34, 30)
        Me._optPFascia_1.Name = "_optPFascia_1"
        Me._optPFascia_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPFascia_1.Size = New System.Drawing.Size(39, 27)
        Me._optPFascia_1.TabIndex = 10
        Me._optPFascia_1.TabStop = True
        Me._optPFascia_1.Text = "€"
        Me._optPFascia_1.UseVisualStyleBackColor = False
        '
        '_imgPFascia_1
        '
        Me._imgPFascia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPFascia_1.Location = New System.Drawing.Point(0, 32)
        Me._imgPFascia_1.Name = "_imgPFascia_1"
        Me._imgPFascia_1.Size = New System.Drawing.Size(25, 25)
        Me._imgPFascia_1.TabIndex = 10
        Me._imgPFascia_1.TabStop = False
        Me._imgPFascia_1.Visible = False
        '
        '_imgPFascia_0
        '
        Me._imgPFascia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPFascia_0.Location = New System.Drawing.Point(0, 2)
        Me._imgPFascia_0.Name = "_imgPFascia_0"
        Me._imgPFascia_0.Size = New System.Drawing.Size(25, 25)
        Me._imgPFascia_0.TabIndex = 11
        Me._imgPFascia_0.TabStop = False
        Me._imgPFascia_0.Visible = False
        '
        'fraOptSfascia
        '
        Me.fraOptSfascia.BackColor = System.Drawing.Color.Transparent
        Me.fraOptSfascia.Controls.Add(Me._optSFascia_0)
        Me.fraOptSfascia.Controls.Add(Me._optSFascia_1)
        Me.fraOptSfascia.Controls.Add(Me._imgSFascia_1)
        Me.fraOptSfascia.Controls.Add(Me._imgSFascia_0)
        Me.fraOptSfascia.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraOptSfascia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptSfascia.Location = New System.Drawing.Point(388, 130)
        Me.fraOptSfascia.Name = "fraOptSfascia"
        Me.fraOptSfascia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOptSfascia.Size = New System.Drawing.Size(133, 63)
        Me.fraOptSfascia.TabIndex = 4
        Me.fraOptSfascia.Visible = False
        '
        '_optSFascia_0
        '
        Me._optSFascia_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSFascia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSFascia_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSFascia_0.Location = New System.Drawing.Point(36, 0)
        Me._optSFascia_0.Name = "_optSFascia_0"
        Me._optSFascia_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSFascia_0.Size = New System.Drawing.Size(89, 27)
        Me._optSFascia_0.TabIndex = 11
        Me._optSFascia_0.TabStop = True
        Me._optSFascia_0.Text = "Sconto"
        Me._optSFascia_0.UseVisualStyleBackColor = False
        '
        '_optSFascia_1
        '
        Me._optSFascia_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSFascia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSFascia_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSFascia_1.Location = New System.Drawing.Point(36, 30)
        Me._optSFascia_1.Name = "_optSFascia_1"
        Me._optSFascia_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSFascia_1.Size = New System.Drawing.Size(89, 27)
        Me._optSFascia_1.TabIndex = 12
        Me._optSFascia_1.TabStop = True
        Me._optSFascia_1.Text = "Ricarico"
        Me._optSFascia_1.UseVisualStyleBackColor = False
        '
        '_imgSFascia_1
        '
        Me._imgSFascia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSFascia_1.Location = New System.Drawing.Point(0, 32)
        Me._imgSFascia_1.Name = "_imgSFascia_1"
        Me._imgSFascia_1.Size = New System.Drawing.Size(25, 25)
        Me._imgSFascia_1.TabIndex = 7
        Me._imgSFascia_1.TabStop = False
        Me._imgSFascia_1.Visible = False
        '
        '_imgSFascia_0
        '
        Me._imgSFascia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSFascia_0.Location = New System.Drawing.Point(0, 2)
        Me._imgSFascia_0.Name = "_imgSFascia_0"
        Me._imgSFascia_0.Size = New System.Drawing.Size(25, 25)
        Me._imgSFascia_0.TabIndex = 8
        Me._imgSFascia_0.TabStop = False
        Me._imgSFascia_0.Visible = False
        '
        'txtFascia
        '
        Me.txtFascia.AcceptsReturn = True
        Me.txtFascia.BackColor = System.Drawing.SystemColors.Window
        Me.txtFascia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFascia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFascia.Location = New System.Drawing.Point(200, 48)
        Me.txtFascia.MaxLength = 0
        Me.txtFascia.Name = "txtFascia"
        Me.txtFascia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFascia.Size = New System.Drawing.Size(309, 21)
        Me.txtFascia.TabIndex = 3
        '
        '_cmbFasciaA_0
        '
        Me._cmbFasciaA_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFasciaA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFasciaA_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFasciaA_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFasciaA_0.Location = New System.Drawing.Point(200, 100)
        Me._cmbFasciaA_0.Name = "_cmbFasciaA_0"
        Me._cmbFasciaA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFasciaA_0.Size = New System.Drawing.Size(69, 23)
        Me._cmbFasciaA_0.TabIndex = 6
        '
        '_cmbFasciaDa_0
        '
        Me._cmbFasciaDa_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFasciaDa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFasciaDa_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFasciaDa_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFasciaDa_0.Location = New System.Drawing.Point(200, 76)
        Me._cmbFasciaDa_0.Name = "_cmbFasciaDa_0"
        Me._cmbFasciaDa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFasciaDa_0.Size = New System.Drawing.Size(69, 23)
        Me._cmbFasciaDa_0.TabIndex = 4
        '
        '_cmbFasciaDa_1
        '
        Me._cmbFasciaDa_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFasciaDa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFasciaDa_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFasciaDa_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFasciaDa_1.Location = New System.Drawing.Point(286, 76)
        Me._cmbFasciaDa_1.Name = "_cmbFasciaDa_1"
        Me._cmbFasciaDa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFasciaDa_1.Size = New System.Drawing.Size(69, 23)
        Me._cmbFasciaDa_1.TabIndex = 5
        '
        '_cmbFasciaA_1
        '
        Me._cmbFasciaA_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFasciaA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFasciaA_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFasciaA_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFasciaA_1.Location = New System.Drawing.Point(286, 100)
        Me._cmbFasciaA_1.Name = "_cmbFasciaA_1"
        Me._cmbFasciaA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFasciaA_1.Size = New System.Drawing.Size(69, 23)
        Me._cmbFasciaA_1.TabIndex = 7
        '
        'txtTariffaFascia
        '
        Me.txtTariffaFascia.AcceptsReturn = True
        Me.txtTariffaFascia.BackColor = System.Drawing.SystemColors.Window
        Me.txtTariffaFascia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTariffaFascia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTariffaFascia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTariffaFascia.Location = New System.Drawing.Point(200, 130)
        Me.txtTariffaFascia.MaxLength = 0
        Me.txtTariffaFascia.Name = "txtTariffaFascia"
        Me.txtTariffaFascia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTariffaFascia.Size = New System.Drawing.Size(69, 26)
        Me.txtTariffaFascia.TabIndex = 8
        Me.txtTariffaFascia.Text = "0"
        Me.txtTariffaFascia.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(98, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(87, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Valida dalle:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(155, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(35, 15)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Alle:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(274, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(11, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(274, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(11, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(100, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(87, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Descrizione:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(137, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Tariffa:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.Visible = False
        '
        '_tabNuovo_TabPage2
        '
        Me._tabNuovo_TabPage2.Controls.Add(Me.fraPag3)
        Me._tabNuovo_TabPage2.Location = New System.Drawing.Point(4, 4)
        Me._tabNuovo_TabPage2.Name = "_tabNuovo_TabPage2"
        Me._tabNuovo_TabPage2.Size = New System.Drawing.Size(639, 222)
        Me._tabNuovo_TabPage2.TabIndex = 2
        Me._tabNuovo_TabPage2.Text = "Tab 2"
        Me._tabNuovo_TabPage2.UseVisualStyleBackColor = True
        '
        'fraPag3
        '
        Me.fraPag3.BackColor = System.Drawing.SystemColors.Window
        Me.fraPag3.Controls.Add(Me.Frame3)
        Me.fraPag3.Controls.Add(Me.Frame4)
        Me.fraPag3.Controls.Add(Me._cmdCheckOperazione_3)
        Me.fraPag3.Controls.Add(Me._cmdCheckOperazione_0)
        Me.fraPag3.Controls.Add(Me._cmdCheckOperazione_1)
        Me.fraPag3.Controls.Add(Me._cmdCheckOperazione_2)
        Me.fraPag3.Controls.Add(Me._chkGiorno_1)
        Me.fraPag3.Controls.Add(Me._chkGiorno_2)
        Me.fraPag3.Controls.Add(Me._chkGiorno_3)
        Me.fraPag3.Controls.Add(Me._chkGiorno_4)
        Me.fraPag3.Controls.Add(Me._chkGiorno_5)
        Me.fraPag3.Controls.Add(Me._chkGiorno_6)
        Me.fraPag3.Controls.Add(Me._chkGiorno_7)
        Me.fraPag3.Controls.Add(Me.txtCombinazione)
        Me.fraPag3.Controls.Add(Me.txtTariffaComb)
        Me.fraPag3.Controls.Add(Me._imgMano_7)
        Me.fraPag3.Controls.Add(Me._imgMano_1)
        Me.fraPag3.Controls.Add(Me._imgMano_2)
        Me.fraPag3.Controls.Add(Me._imgMano_3)
        Me.fraPag3.Controls.Add(Me._imgMano_4)
        Me.fraPag3.Controls.Add(Me._imgMano_5)
        Me.fraPag3.Controls.Add(Me._imgMano_6)
        Me.fraPag3.Controls.Add(Me.Label5)
        Me.fraPag3.Controls.Add(Me.Label7)
        Me.fraPag3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraPag3.Location = New System.Drawing.Point(0, 0)
        Me.fraPag3.Name = "fraPag3"
        Me.fraPag3.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPag3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPag3.Size = New System.Drawing.Size(635, 221)
        Me.fraPag3.TabIndex = 29
        Me.fraPag3.TabStop = False
        Me.fraPag3.Text = "Crea una nuova combinazione di giorni:"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me._optPComb_0)
        Me.Frame3.Controls.Add(Me._optPComb_1)
        Me.Frame3.Controls.Add(Me._imgPComb_0)
        Me.Frame3.Controls.Add(Me._imgPComb_1)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(314, 54)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(79, 63)
        Me.Frame3.TabIndex = 33
        Me.Frame3.Visible = False
        '
        '_optPComb_0
        '
        Me._optPComb_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPComb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPComb_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPComb_0.Location = New System.Drawing.Point(34, 0)
        Me._optPComb_0.Name = "_optPComb_0"
        Me._optPComb_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPComb_0.Size = New System.Drawing.Size(39, 27)
        Me._optPComb_0.TabIndex = 15
        Me._optPComb_0.TabStop = True
        Me._optPComb_0.Text = "%"
        Me._optPComb_0.UseVisualStyleBackColor = False
        '
        '_optPComb_1
        '
        Me._optPComb_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPComb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPComb_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPComb_1.Location = New System.Drawing.Point(34, 30)
        Me._optPComb_1.Name = "_optPComb_1"
        Me._optPComb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPComb_1.Size = New System.Drawing.Size(39, 27)
        Me._optPComb_1.TabIndex = 16
        Me._optPComb_1.TabStop = True
        Me._optPComb_1.Text = "€"
        Me._optPComb_1.UseVisualStyleBackColor = False
        '
        '_imgPComb_0
        '
        Me._imgPComb_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgPComb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPComb_0.Location = New System.Drawing.Point(0, 2)
        Me._imgPComb_0.Name = "_imgPComb_0"
        Me._imgPComb_0.Size = New System.Drawing.Size(25, 25)
        Me._imgPComb_0.TabIndex = 36
        Me._imgPComb_0.TabStop = False
        Me._imgPComb_0.Visible = False
        '
        '_imgPComb_1
        '
        Me._imgPComb_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgPComb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPComb_1.Location = New System.Drawing.Point(0, 32)
        Me._imgPComb_1.Name = "_imgPComb_1"
        Me._imgPComb_1.Size = New System.Drawing.Size(25, 25)
        Me._imgPComb_1.TabIndex = 37
        Me._imgPComb_1.TabStop = False
        Me._imgPComb_1.Visible = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me._optSComb_0)
        Me.Frame4.Controls.Add(Me._optSComb_1)
        Me.Frame4.Controls.Add(Me._imgSComb_0)
        Me.Frame4.Controls.Add(Me._imgSComb_1)
        Me.Frame4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(399, 54)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(111, 63)
        Me.Frame4.TabIndex = 30
        Me.Frame4.Visible = False
        '
        '_optSComb_0
        '
        Me._optSComb_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSComb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSComb_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSComb_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSComb_0.Location = New System.Drawing.Point(31, 0)
        Me._optSComb_0.Name = "_optSComb_0"
        Me._optSComb_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSComb_0.Size = New System.Drawing.Size(77, 27)
        Me._optSComb_0.TabIndex = 17
        Me._optSComb_0.TabStop = True
        Me._optSComb_0.Text = "Sconto"
        Me._optSComb_0.UseVisualStyleBackColor = False
        '
        '_optSComb_1
        '
        Me._optSComb_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSComb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSComb_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSComb_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSComb_1.Location = New System.Drawing.Point(31, 30)
        Me._optSComb_1.Name = "_optSComb_1"
        Me._optSComb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSComb_1.Size = New System.Drawing.Size(77, 27)
        Me._optSComb_1.TabIndex = 18
        Me._optSComb_1.TabStop = True
        Me._optSComb_1.Text = "Ricarico"
        Me._optSComb_1.UseVisualStyleBackColor = False
        '
        '_imgSComb_0
        '
        Me._imgSComb_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgSComb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSComb_0.Location = New System.Drawing.Point(0, 2)
        Me._imgSComb_0.Name = "_imgSComb_0"
        Me._imgSComb_0.Size = New System.Drawing.Size(25, 25)
        Me._imgSComb_0.TabIndex = 33
        Me._imgSComb_0.TabStop = False
        Me._imgSComb_0.Visible = False
        '
        '_imgSComb_1
        '
        Me._imgSComb_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgSComb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSComb_1.Location = New System.Drawing.Point(0, 32)
        Me._imgSComb_1.Name = "_imgSComb_1"
        Me._imgSComb_1.Size = New System.Drawing.Size(25, 25)
        Me._imgSComb_1.TabIndex = 34
        Me._imgSComb_1.TabStop = False
        Me._imgSComb_1.Visible = False
        '
        '_cmdCheckOperazione_3
        '
        Me._cmdCheckOperazione_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_3.Location = New System.Drawing.Point(514, 168)
        Me._cmdCheckOperazione_3.Name = "_cmdCheckOperazione_3"
        Me._cmdCheckOperazione_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_3.Size = New System.Drawing.Size(117, 41)
        Me._cmdCheckOperazione_3.TabIndex = 29
        Me._cmdCheckOperazione_3.Text = "Giorni dispari"
        Me._cmdCheckOperazione_3.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_0
        '
        Me._cmdCheckOperazione_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_0.Location = New System.Drawing.Point(434, 128)
        Me._cmdCheckOperazione_0.Name = "_cmdCheckOperazione_0"
        Me._cmdCheckOperazione_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_0.Size = New System.Drawing.Size(81, 41)
        Me._cmdCheckOperazione_0.TabIndex = 26
        Me._cmdCheckOperazione_0.Text = "Nessuno"
        Me._cmdCheckOperazione_0.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_1
        '
        Me._cmdCheckOperazione_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_1.Location = New System.Drawing.Point(434, 168)
        Me._cmdCheckOperazione_1.Name = "_cmdCheckOperazione_1"
        Me._cmdCheckOperazione_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_1.Size = New System.Drawing.Size(81, 41)
        Me._cmdCheckOperazione_1.TabIndex = 28
        Me._cmdCheckOperazione_1.Text = "Tutti"
        Me._cmdCheckOperazione_1.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_2
        '
        Me._cmdCheckOperazione_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_2.Location = New System.Drawing.Point(514, 128)
        Me._cmdCheckOperazione_2.Name = "_cmdCheckOperazione_2"
        Me._cmdCheckOperazione_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_2.Size = New System.Drawing.Size(117, 41)
        Me._cmdCheckOperazione_2.TabIndex = 27
        Me._cmdCheckOperazione_2.Text = "Giorni pari"
        Me._cmdCheckOperazione_2.UseVisualStyleBackColor = True
        '
        '_chkGiorno_1
        '
        Me._chkGiorno_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_1.Location = New System.Drawing.Point(42, 130)
        Me._chkGiorno_1.Name = "_chkGiorno_1"
        Me._chkGiorno_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_1.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_1.TabIndex = 19
        Me._chkGiorno_1.Text = "LUNEDI'"
        Me._chkGiorno_1.UseVisualStyleBackColor = False
        '
        '_chkGiorno_2
        '
        Me._chkGiorno_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_2.Location = New System.Drawing.Point(42, 158)
        Me._chkGiorno_2.Name = "_chkGiorno_2"
        Me._chkGiorno_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_2.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_2.TabIndex = 20
        Me._chkGiorno_2.Text = "MARTEDI'"
        Me._chkGiorno_2.UseVisualStyleBackColor = False
        '
        '_chkGiorno_3
        '
        Me._chkGiorno_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_3.Location = New System.Drawing.Point(42, 186)
        Me._chkGiorno_3.Name = "_chkGiorno_3"
        Me._chkGiorno_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_3.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_3.TabIndex = 21
        Me._chkGiorno_3.Text = "MERCOLEDI'"
        Me._chkGiorno_3.UseVisualStyleBackColor = False
        '
        '_chkGiorno_4
        '
        Me._chkGiorno_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_4.Location = New System.Drawing.Point(188, 130)
        Me._chkGiorno_4.Name = "_chkGiorno_4"
        Me._chkGiorno_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_4.Size = New System.Drawing.Size(91, 25)
        Me._chkGiorno_4.TabIndex = 22
        Me._chkGiorno_4.Text = "GIOVEDI'"
        Me._chkGiorno_4.UseVisualStyleBackColor = False
        '
        '_chkGiorno_5
        '
        Me._chkGiorno_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_5.Location = New System.Drawing.Point(188, 158)
        Me._chkGiorno_5.Name = "_chkGiorno_5"
        Me._chkGiorno_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_5.Size = New System.Drawing.Size(91, 25)
        Me._chkGiorno_5.TabIndex = 23
        Me._chkGiorno_5.Text = "VENERDI'"
        Me._chkGiorno_5.UseVisualStyleBackColor = False
        '
        '_chkGiorno_6
        '
        Me._chkGiorno_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_6.Location = New System.Drawing.Point(188, 186)
        Me._chkGiorno_6.Name = "_chkGiorno_6"
        Me._chkGiorno_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_6.Size = New System.Drawing.Size(91, 25)
        Me._chkGiorno_6.TabIndex = 24
        Me._chkGiorno_6.Text = "SABATO"
        Me._chkGiorno_6.UseVisualStyleBackColor = False
        '
        '_chkGiorno_7
        '
        Me._chkGiorno_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_7.Location = New System.Drawing.Point(332, 130)
        Me._chkGiorno_7.Name = "_chkGiorno_7"
        Me._chkGiorno_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_7.Size = New System.Drawing.Size(92, 25)
        Me._chkGiorno_7.TabIndex = 25
        Me._chkGiorno_7.Text = "DOMENICA"
        Me._chkGiorno_7.UseVisualStyleBackColor = False
        '
        'txtCombinazione
        '
        Me.txtCombinazione.AcceptsReturn = True
        Me.txtCombinazione.BackColor = System.Drawing.SystemColors.Window
        Me.txtCombinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCombinazione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCombinazione.Location = New System.Drawing.Point(225, 26)
        Me.txtCombinazione.MaxLength = 0
        Me.txtCombinazione.Name = "txtCombinazione"
        Me.txtCombinazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCombinazione.Size = New System.Drawing.Size(283, 21)
        Me.txtCombinazione.TabIndex = 13
        '
        'txtTariffaComb
        '
        Me.txtTariffaComb.AcceptsReturn = True
        Me.txtTariffaComb.BackColor = System.Drawing.SystemColors.Window
        Me.txtTariffaComb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTariffaComb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTariffaComb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTariffaComb.Location = New System.Drawing.Point(225, 54)
        Me.txtTariffaComb.MaxLength = 0
        Me.txtTariffaComb.Name = "txtTariffaComb"
        Me.txtTariffaComb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTariffaComb.Size = New System.Drawing.Size(69, 26)
        Me.txtTariffaComb.TabIndex = 14
        Me.txtTariffaComb.Text = "0"
        Me.txtTariffaComb.Visible = False
        '
        '_imgMano_7
        '
        Me._imgMano_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_7.Location = New System.Drawing.Point(296, 132)
        Me._imgMano_7.Name = "_imgMano_7"
        Me._imgMano_7.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_7.TabIndex = 51
        Me._imgMano_7.TabStop = False
        Me._imgMano_7.Visible = False
        '
        '_imgMano_1
        '
        Me._imgMano_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_1.Location = New System.Drawing.Point(6, 130)
        Me._imgMano_1.Name = "_imgMano_1"
        Me._imgMano_1.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_1.TabIndex = 52
        Me._imgMano_1.TabStop = False
        Me._imgMano_1.Visible = False
        '
        '_imgMano_2
        '
        Me._imgMano_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_2.Location = New System.Drawing.Point(6, 158)
        Me._imgMano_2.Name = "_imgMano_2"
        Me._imgMano_2.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_2.TabIndex = 53
        Me._imgMano_2.TabStop = False
        Me._imgMano_2.Visible = False
        '
        '_imgMano_3
        '
        Me._imgMano_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_3.Location = New System.Drawing.Point(6, 187)
        Me._imgMano_3.Name = "_imgMano_3"
        Me._imgMano_3.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_3.TabIndex = 54
        Me._imgMano_3.TabStop = False
        Me._imgMano_3.Visible = False
        '
        '_imgMano_4
        '
        Me._imgMano_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_4.Location = New System.Drawing.Point(152, 131)
        Me._imgMano_4.Name = "_imgMano_4"
        Me._imgMano_4.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_4.TabIndex = 55
        Me._imgMano_4.TabStop = False
        Me._imgMano_4.Visible = False
        '
        '_imgMano_5
        '
        Me._imgMano_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_5.Location = New System.Drawing.Point(152, 159)
        Me._imgMano_5.Name = "_imgMano_5"
        Me._imgMano_5.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_5.TabIndex = 56
        Me._imgMano_5.TabStop = False
        Me._imgMano_5.Visible = False
        '
        '_imgMano_6
        '
        Me._imgMano_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgMano_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_6.Location = New System.Drawing.Point(152, 188)
        Me._imgMano_6.Name = "_imgMano_6"
        Me._imgMano_6.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_6.TabIndex = 57
        Me._imgMano_6.TabStop = False
        Me._imgMano_6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(125, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(87, 15)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Descrizione:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(162, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(52, 15)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Tariffa:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label7.Visible = False
        '
        '_tabNuovo_TabPage3
        '
        Me._tabNuovo_TabPage3.Controls.Add(Me.fraPag4)
        Me._tabNuovo_TabPage3.Location = New System.Drawing.Point(4, 4)
        Me._tabNuovo_TabPage3.Name = "_tabNuovo_TabPage3"
        Me._tabNuovo_TabPage3.Size = New System.Drawing.Size(639, 222)
        Me._tabNuovo_TabPage3.TabIndex = 3
        Me._tabNuovo_TabPage3.Text = "Tab 3"
        Me._tabNuovo_TabPage3.UseVisualStyleBackColor = True
        '
        'fraPag4
        '
        Me.fraPag4.BackColor = System.Drawing.SystemColors.Window
        Me.fraPag4.Controls.Add(Me.fraCopiaIn)
        Me.fraPag4.Controls.Add(Me.chkVariazione)
        Me.fraPag4.Controls.Add(Me.cmbListinoOrigine)
        Me.fraPag4.Controls.Add(Me.txtNuovoListino)
        Me.fraPag4.Controls.Add(Me.cmbListinoEsistente)
        Me.fraPag4.Controls.Add(Me.fraVariazioniListino)
        Me.fraPag4.Controls.Add(Me.Label12)
        Me.fraPag4.Controls.Add(Me.Label11)
        Me.fraPag4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraPag4.Location = New System.Drawing.Point(0, 0)
        Me.fraPag4.Name = "fraPag4"
        Me.fraPag4.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPag4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPag4.Size = New System.Drawing.Size(635, 221)
        Me.fraPag4.TabIndex = 54
        Me.fraPag4.TabStop = False
        Me.fraPag4.Text = "Copia listino:"
        '
        'fraCopiaIn
        '
        Me.fraCopiaIn.BackColor = System.Drawing.Color.Transparent
        Me.fraCopiaIn.Controls.Add(Me._optCopiaIn_0)
        Me.fraCopiaIn.Controls.Add(Me._optCopiaIn_1)
        Me.fraCopiaIn.Controls.Add(Me._imgCopiaIn_0)
        Me.fraCopiaIn.Controls.Add(Me._imgCopiaIn_1)
        Me.fraCopiaIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraCopiaIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCopiaIn.Location = New System.Drawing.Point(158, 48)
        Me.fraCopiaIn.Name = "fraCopiaIn"
        Me.fraCopiaIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCopiaIn.Size = New System.Drawing.Size(173, 59)
        Me.fraCopiaIn.TabIndex = 61
        '
        '_optCopiaIn_0
        '
        Me._optCopiaIn_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCopiaIn_0.Checked = True
        Me._optCopiaIn_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCopiaIn_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCopiaIn_0.Location = New System.Drawing.Point(32, 0)
        Me._optCopiaIn_0.Name = "_optCopiaIn_0"
        Me._optCopiaIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCopiaIn_0.Size = New System.Drawing.Size(141, 27)
        Me._optCopiaIn_0.TabIndex = 31
        Me._optCopiaIn_0.TabStop = True
        Me._optCopiaIn_0.Text = "Listino esistente"
        Me._optCopiaIn_0.UseVisualStyleBackColor = False
        '
        '_optCopiaIn_1
        '
        Me._optCopiaIn_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCopiaIn_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCopiaIn_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCopiaIn_1.Location = New System.Drawing.Point(32, 30)
        Me._optCopiaIn_1.Name = "_optCopiaIn_1"
        Me._optCopiaIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCopiaIn_1.Size = New System.Drawing.Size(141, 27)
        Me._optCopiaIn_1.TabIndex = 33
        Me._optCopiaIn_1.TabStop = True
        Me._optCopiaIn_1.Text = "Nuovo listino"
        Me._optCopiaIn_1.UseVisualStyleBackColor = False
        '
        '_imgCopiaIn_0
        '
        Me._imgCopiaIn_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgCopiaIn_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgCopiaIn_0.Location = New System.Drawing.Point(0, 2)
        Me._imgCopiaIn_0.Name = "_imgCopiaIn_0"
        Me._imgCopiaIn_0.Size = New System.Drawing.Size(25, 25)
        Me._imgCopiaIn_0.TabIndex = 64
        Me._imgCopiaIn_0.TabStop = False
        Me._imgCopiaIn_0.Visible = False
        '
        '_imgCopiaIn_1
        '
        Me._imgCopiaIn_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgCopiaIn_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgCopiaIn_1.Location = New System.Drawing.Point(0, 32)
        Me._imgCopiaIn_1.Name = "_imgCopiaIn_1"
        Me._imgCopiaIn_1.Size = New System.Drawing.Size(25, 25)
        Me._imgCopiaIn_1.TabIndex = 65
        Me._imgCopiaIn_1.TabStop = False
        Me._imgCopiaIn_1.Visible = False
        '
        'chkVariazione
        '
        Me.chkVariazione.BackColor = System.Drawing.Color.Transparent
        Me.chkVariazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVariazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVariazione.Location = New System.Drawing.Point(170, 114)
        Me.chkVariazione.Name = "chkVariazione"
        Me.chkVariazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVariazione.Size = New System.Drawing.Size(175, 23)
        Me.chkVariazione.TabIndex = 35
        Me.chkVariazione.Text = "Applica variazione"
        Me.chkVariazione.UseVisualStyleBackColor = False
        '
        'cmbListinoOrigine
        '
        Me.cmbListinoOrigine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbListinoOrigine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbListinoOrigine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListinoOrigine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbListinoOrigine.Location = New System.Drawing.Point(158, 18)
        Me.cmbListinoOrigine.Name = "cmbListinoOrigine"
        Me.cmbListinoOrigine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbListinoOrigine.Size = New System.Drawing.Size(457, 23)
        Me.cmbListinoOrigine.TabIndex = 30
        '
        'txtNuovoListino
        '
        Me.txtNuovoListino.AcceptsReturn = True
        Me.txtNuovoListino.BackColor = System.Drawing.SystemColors.Window
        Me.txtNuovoListino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNuovoListino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNuovoListino.Location = New System.Drawing.Point(334, 84)
        Me.txtNuovoListino.MaxLength = 0
        Me.txtNuovoListino.Name = "txtNuovoListino"
        Me.txtNuovoListino.Size = New System.Drawing.Size(281, 21)
        Me.txtNuovoListino.TabIndex = 34
        '
        'cmbListinoEsistente
        '
        Me.cmbListinoEsistente.BackColor = System.Drawing.SystemColors.Window
        Me.cmbListinoEsistente.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbListinoEsistente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListinoEsistente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbListinoEsistente.Location = New System.Drawing.Point(334, 52)
        Me.cmbListinoEsistente.Name = "cmbListinoEsistente"
        Me.cmbListinoEsistente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbListinoEsistente.Size = New System.Drawing.Size(281, 23)
        Me.cmbListinoEsistente.TabIndex = 32
        '
        'fraVariazioniListino
        '
        Me.fraVariazioniListino.BackColor = System.Drawing.Color.Transparent
        Me.fraVariazioniListino.Controls.Add(Me.fraTipoVariazione)
        Me.fraVariazioniListino.Controls.Add(Me.txtVariazione)
        Me.fraVariazioniListino.Controls.Add(Me.fraPercEuro)
        Me.fraVariazioniListino.Controls.Add(Me._lblVar_2)
        Me.fraVariazioniListino.Controls.Add(Me._lblVar_1)
        Me.fraVariazioniListino.Controls.Add(Me._lblVar_0)
        Me.fraVariazioniListino.Enabled = False
        Me.fraVariazioniListino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraVariazioniListino.Location = New System.Drawing.Point(158, 120)
        Me.fraVariazioniListino.Name = "fraVariazioniListino"
        Me.fraVariazioniListino.Padding = New System.Windows.Forms.Padding(0)
        Me.fraVariazioniListino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraVariazioniListino.Size = New System.Drawing.Size(457, 83)
        Me.fraVariazioniListino.TabIndex = 65
        Me.fraVariazioniListino.TabStop = False
        '
        'fraTipoVariazione
        '
        Me.fraTipoVariazione.BackColor = System.Drawing.SystemColors.Window
        Me.fraTipoVariazione.Controls.Add(Me._optTipoVariazione_0)
        Me.fraTipoVariazione.Controls.Add(Me._optTipoVariazione_1)
        Me.fraTipoVariazione.Controls.Add(Me._imgTipoVariazione_1)
        Me.fraTipoVariazione.Controls.Add(Me._imgTipoVariazione_0)
        Me.fraTipoVariazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraTipoVariazione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraTipoVariazione.Location = New System.Drawing.Point(12, 22)
        Me.fraTipoVariazione.Name = "fraTipoVariazione"
        Me.fraTipoVariazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTipoVariazione.Size = New System.Drawing.Size(182, 59)
        Me.fraTipoVariazione.TabIndex = 69
        '
        '_optTipoVariazione_0
        '
        Me._optTipoVariazione_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTipoVariazione_0.Checked = True
        Me._optTipoVariazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTipoVariazione_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTipoVariazione_0.Location = New System.Drawing.Point(44, 0)
        Me._optTipoVariazione_0.Name = "_optTipoVariazione_0"
        Me._optTipoVariazione_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTipoVariazione_0.Size = New System.Drawing.Size(131, 27)
        Me._optTipoVariazione_0.TabIndex = 36
        Me._optTipoVariazione_0.TabStop = True
        Me._optTipoVariazione_0.Text = "Sconto"
        Me._optTipoVariazione_0.UseVisualStyleBackColor = False
        '
        '_optTipoVariazione_1
        '
        Me._optTipoVariazione_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTipoVariazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTipoVariazione_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTipoVariazione_1.Location = New System.Drawing.Point(44, 30)
        Me._optTipoVariazione_1.Name = "_optTipoVariazione_1"
        Me._optTipoVariazione_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTipoVariazione_1.Size = New System.Drawing.Size(131, 27)
        Me._optTipoVariazione_1.TabIndex = 37
        Me._optTipoVariazione_1.TabStop = True
        Me._optTipoVariazione_1.Text = "Maggiorazione"
        Me._optTipoVariazione_1.UseVisualStyleBackColor = False
        '
        '_imgTipoVariazione_1
        '
        Me._imgTipoVariazione_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgTipoVariazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgTipoVariazione_1.Location = New System.Drawing.Point(13, 32)
        Me._imgTipoVariazione_1.Name = "_imgTipoVariazione_1"
        Me._imgTipoVariazione_1.Size = New System.Drawing.Size(25, 25)
        Me._imgTipoVariazione_1.TabIndex = 72
        Me._imgTipoVariazione_1.TabStop = False
        Me._imgTipoVariazione_1.Visible = False
        '
        '_imgTipoVariazione_0
        '
        Me._imgTipoVariazione_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgTipoVariazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgTipoVariazione_0.Location = New System.Drawing.Point(13, 2)
        Me._imgTipoVariazione_0.Name = "_imgTipoVariazione_0"
        Me._imgTipoVariazione_0.Size = New System.Drawing.Size(25, 25)
        Me._imgTipoVariazione_0.TabIndex = 73
        Me._imgTipoVariazione_0.TabStop = False
        Me._imgTipoVariazione_0.Visible = False
        '
        'txtVariazione
        '
        Me.txtVariazione.AcceptsReturn = True
        Me.txtVariazione.BackColor = System.Drawing.SystemColors.Window
        Me.txtVariazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVariazione.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVariazione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVariazione.Location = New System.Drawing.Point(341, 42)
        Me.txtVariazione.MaxLength = 0
        Me.txtVariazione.Name = "txtVariazione"
        Me.txtVariazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVariazione.Size = New System.Drawing.Size(73, 34)
        Me.txtVariazione.TabIndex = 40
        Me.txtVariazione.Text = "0"
        Me.txtVariazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraPercEuro
        '
        Me.fraPercEuro.BackColor = System.Drawing.SystemColors.Window
        Me.fraPercEuro.Controls.Add(Me._optPercEuro_0)
        Me.fraPercEuro.Controls.Add(Me._optPercEuro_1)
        Me.fraPercEuro.Controls.Add(Me._imgPercEuro_1)
        Me.fraPercEuro.Controls.Add(Me._imgPercEuro_0)
        Me.fraPercEuro.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraPercEuro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraPercEuro.Location = New System.Drawing.Point(200, 22)
        Me.fraPercEuro.Name = "fraPercEuro"
        Me.fraPercEuro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPercEuro.Size = New System.Drawing.Size(80, 59)
        Me.fraPercEuro.TabIndex = 66
        '
        '_optPercEuro_0
        '
        Me._optPercEuro_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPercEuro_0.Checked = True
        Me._optPercEuro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPercEuro_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPercEuro_0.Location = New System.Drawing.Point(38, 0)
        Me._optPercEuro_0.Name = "_optPercEuro_0"
        Me._optPercEuro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPercEuro_0.Size = New System.Drawing.Size(39, 27)
        Me._optPercEuro_0.TabIndex = 38
        Me._optPercEuro_0.TabStop = True
        Me._optPercEuro_0.Text = "%"
        Me._optPercEuro_0.UseVisualStyleBackColor = False
        '
        '_optPercEuro_1
        '
        Me._optPercEuro_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPercEuro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPercEuro_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPercEuro_1.Location = New System.Drawing.Point(38, 30)
        Me._optPercEuro_1.Name = "_optPercEuro_1"
        Me._optPercEuro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPercEuro_1.Size = New System.Drawing.Size(39, 27)
        Me._optPercEuro_1.TabIndex = 39
        Me._optPercEuro_1.TabStop = True
        Me._optPercEuro_1.Text = "€"
        Me._optPercEuro_1.UseVisualStyleBackColor = False
        '
        '_imgPercEuro_1
        '
        Me._imgPercEuro_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgPercEuro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPercEuro_1.Location = New System.Drawing.Point(7, 32)
        Me._imgPercEuro_1.Name = "_imgPercEuro_1"
        Me._imgPercEuro_1.Size = New System.Drawing.Size(25, 25)
        Me._imgPercEuro_1.TabIndex = 69
        Me._imgPercEuro_1.TabStop = False
        Me._imgPercEuro_1.Visible = False
        '
        '_imgPercEuro_0
        '
        Me._imgPercEuro_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me._imgPercEuro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPercEuro_0.Location = New System.Drawing.Point(7, 2)
        Me._imgPercEuro_0.Name = "_imgPercEuro_0"
        Me._imgPercEuro_0.Size = New System.Drawing.Size(25, 25)
        Me._imgPercEuro_0.TabIndex = 70
        Me._imgPercEuro_0.TabStop = False
        Me._imgPercEuro_0.Visible = False
        '
        '_lblVar_2
        '
        Me._lblVar_2.AutoSize = True
        Me._lblVar_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblVar_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVar_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVar_2.Location = New System.Drawing.Point(420, 52)
        Me._lblVar_2.Name = "_lblVar_2"
        Me._lblVar_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVar_2.Size = New System.Drawing.Size(19, 15)
        Me._lblVar_2.TabIndex = 74
        Me._lblVar_2.Text = "%"
        Me._lblVar_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblVar_1
        '
        Me._lblVar_1.AutoSize = True
        Me._lblVar_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblVar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVar_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVar_1.Location = New System.Drawing.Point(301, 52)
        Me._lblVar_1.Name = "_lblVar_1"
        Me._lblVar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVar_1.Size = New System.Drawing.Size(31, 15)
        Me._lblVar_1.TabIndex = 73
        Me._lblVar_1.Text = "del:"
        Me._lblVar_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblVar_0
        '
        Me._lblVar_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblVar_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblVar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVar_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVar_0.Location = New System.Drawing.Point(286, 22)
        Me._lblVar_0.Name = "_lblVar_0"
        Me._lblVar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVar_0.Size = New System.Drawing.Size(167, 59)
        Me._lblVar_0.TabIndex = 75
        Me._lblVar_0.Text = "Maggiorazione:"
        Me._lblVar_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(79, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Copia in: "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(19, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(130, 15)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "Listino da copiare: "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.fraPag5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(639, 222)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Tab 4"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'fraPag5
        '
        Me.fraPag5.BackColor = System.Drawing.SystemColors.Window
        Me.fraPag5.Controls.Add(Me.txtCategoria)
        Me.fraPag5.Controls.Add(Me.Label10)
        Me.fraPag5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraPag5.Location = New System.Drawing.Point(0, 0)
        Me.fraPag5.Name = "fraPag5"
        Me.fraPag5.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPag5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPag5.Size = New System.Drawing.Size(635, 221)
        Me.fraPag5.TabIndex = 26
        Me.fraPag5.TabStop = False
        Me.fraPag5.Text = "Crea una nuova categoria di articoli:"
        '
        'txtCategoria
        '
        Me.txtCategoria.AcceptsReturn = True
        Me.txtCategoria.BackColor = System.Drawing.SystemColors.Window
        Me.txtCategoria.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCategoria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCategoria.Location = New System.Drawing.Point(248, 92)
        Me.txtCategoria.MaxLength = 0
        Me.txtCategoria.Name = "txtCategoria"
        Me.txtCategoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCategoria.Size = New System.Drawing.Size(309, 21)
        Me.txtCategoria.TabIndex = 1
        Me.txtCategoria.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(78, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(151, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Descrizione categoria:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'cmdRicercaElimina
        '
        Me.cmdRicercaElimina.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaElimina.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaElimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaElimina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaElimina.Location = New System.Drawing.Point(2, 234)
        Me.cmdRicercaElimina.Name = "cmdRicercaElimina"
        Me.cmdRicercaElimina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaElimina.Size = New System.Drawing.Size(105, 31)
        Me.cmdRicercaElimina.TabIndex = 43
        Me.cmdRicercaElimina.Text = "Elimina"
        Me.cmdRicercaElimina.UseVisualStyleBackColor = True
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(428, 234)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(105, 31)
        Me.cmdRicercaAnnulla.TabIndex = 42
        Me.cmdRicercaAnnulla.Text = "Annulla"
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'frmListinoNuovo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(746, 355)
        Me.Controls.Add(Me.cmdRicercaConferma)
        Me.Controls.Add(Me.tabNuovo)
        Me.Controls.Add(Me.cmdRicercaElimina)
        Me.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(3, 21)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListinoNuovo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.tabNuovo.ResumeLayout(False)
        Me._tabNuovo_TabPage1.ResumeLayout(False)
        Me.fraPag2.ResumeLayout(False)
        Me.fraPag2.PerformLayout()
        Me.fraOptFascia.ResumeLayout(False)
        CType(Me._imgPFascia_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgPFascia_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOptSfascia.ResumeLayout(False)
        CType(Me._imgSFascia_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSFascia_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabNuovo_TabPage2.ResumeLayout(False)
        Me.fraPag3.ResumeLayout(False)
        Me.fraPag3.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me._imgPComb_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgPComb_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        CType(Me._imgSComb_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSComb_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabNuovo_TabPage3.ResumeLayout(False)
        Me.fraPag4.ResumeLayout(False)
        Me.fraPag4.PerformLayout()
        Me.fraCopiaIn.ResumeLayout(False)
        CType(Me._imgCopiaIn_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgCopiaIn_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVariazioniListino.ResumeLayout(False)
        Me.fraVariazioniListino.PerformLayout()
        Me.fraTipoVariazione.ResumeLayout(False)
        CType(Me._imgTipoVariazione_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgTipoVariazione_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPercEuro.ResumeLayout(False)
        CType(Me._imgPercEuro_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgPercEuro_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.fraPag5.ResumeLayout(False)
        Me.fraPag5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
