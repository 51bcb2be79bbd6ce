Partial Friend Class frmIngressi
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIngressi))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.panIngressiLimitati = New System.Windows.Forms.Panel()
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dgvIngressiLimitati = New System.Windows.Forms.DataGridView()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panArchivio = New System.Windows.Forms.Panel()
        Me.ObjCercaCliente3 = New Calrara.objCercaCliente()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.panSaleArchivio = New System.Windows.Forms.Panel()
        Me.cmbSaleArchivio = New fgen.clsMyCombo()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtPeriodo_1 = New System.Windows.Forms.Label()
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button()
        Me.dtPeriodo_0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StampaElencoVisualizzatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.toolApriVarco = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me.dgvIngressi = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodCli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipoIngresso = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbStatoIngresso = New System.Windows.Forms.ComboBox()
        Me.chkSelTuttiArchivio = New System.Windows.Forms.CheckBox()
        Me.panRegistrazione = New System.Windows.Forms.Panel()
        Me.panSale = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbSale = New fgen.clsMyCombo()
        Me.lblSale = New System.Windows.Forms.Label()
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolRegIngresso = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.toolRegUscita = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.cmdSceltaOraUscita = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgFoto = New System.Windows.Forms.PictureBox()
        Me.txtOraUscita = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdRicercaAcconto = New System.Windows.Forms.Button()
        Me.cmdSceltaOraIngresso = New System.Windows.Forms.Button()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dtDataIngresso = New System.Windows.Forms.DateTimePicker()
        Me.txtPrezzoIngresso = New System.Windows.Forms.TextBox()
        Me.txtOraIngresso = New System.Windows.Forms.TextBox()
        Me.panPrenotazioni = New System.Windows.Forms.Panel()
        Me.ObjCercaCliente2 = New Calrara.objCercaCliente()
        Me.txtNoteBlocco = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkSelTuttiGiornaliero = New System.Windows.Forms.CheckBox()
        Me.cmdSceltaSbloccaSelezionati = New System.Windows.Forms.Button()
        Me.dgvIngressiGiornaliero = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSceltaBloccaSelezionati = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbStatoIngressoGiornaliero = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.imgOrd = New System.Windows.Forms.ImageList(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.panIngressiLimitati.SuspendLayout()
        CType(Me.dgvIngressiLimitati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panArchivio.SuspendLayout()
        Me.panSaleArchivio.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgvIngressi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRegistrazione.SuspendLayout()
        Me.panSale.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        CType(Me.imgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPrenotazioni.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.dgvIngressiGiornaliero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(260, 30)
        Me.SSTab1.Location = New System.Drawing.Point(9, 23)
        Me.SSTab1.Margin = New System.Windows.Forms.Padding(0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Padding = New System.Drawing.Point(50, 0)
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(972, 518)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.panIngressiLimitati)
        Me._SSTab1_TabPage0.Controls.Add(Me.panArchivio)
        Me._SSTab1_TabPage0.Controls.Add(Me.panRegistrazione)
        Me._SSTab1_TabPage0.Controls.Add(Me.panPrenotazioni)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 34)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(964, 480)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Registrazione ingresso giornaliero"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'panIngressiLimitati
        '
        Me.panIngressiLimitati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panIngressiLimitati.Controls.Add(Me.cmdRicercaConferma)
        Me.panIngressiLimitati.Controls.Add(Me.cmdRicercaAnnulla)
        Me.panIngressiLimitati.Controls.Add(Me.Label17)
        Me.panIngressiLimitati.Controls.Add(Me.dgvIngressiLimitati)
        Me.panIngressiLimitati.Location = New System.Drawing.Point(51, 121)
        Me.panIngressiLimitati.Name = "panIngressiLimitati"
        Me.panIngressiLimitati.Size = New System.Drawing.Size(76, 90)
        Me.panIngressiLimitati.TabIndex = 157
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(568, 285)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(215, 49)
        Me.cmdRicercaConferma.TabIndex = 18
        Me.cmdRicercaConferma.Text = "Conferma"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAnnulla.Image = CType(resources.GetObject("cmdRicercaAnnulla.Image"), System.Drawing.Image)
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(354, 285)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(215, 49)
        Me.cmdRicercaAnnulla.TabIndex = 19
        Me.cmdRicercaAnnulla.Text = "Annulla / Chiudi"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(572, 30)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Sono presenti delle prenotazioni/iscrizioni con ingressi limitati." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per scalare un ingresso, selezionar" & _
            "e la prenotazione/iscrizione dalla lista e confermare."
        '
        'dgvIngressiLimitati
        '
        Me.dgvIngressiLimitati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIngressiLimitati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17})
        Me.dgvIngressiLimitati.Location = New System.Drawing.Point(13, 48)
        Me.dgvIngressiLimitati.Name = "dgvIngressiLimitati"
        Me.dgvIngressiLimitati.Size = New System.Drawing.Size(770, 231)
        Me.dgvIngressiLimitati.TabIndex = 0
        '
        'Column9
        '
        Me.Column9.HeaderText = "Tipo"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Dal"
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Al"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Ingressi consentiti"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Ingressi rimanenti"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "idtipo"
        Me.Column14.Name = "Column14"
        Me.Column14.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "idpren"
        Me.Column15.Name = "Column15"
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "campoid"
        Me.Column16.Name = "Column16"
        Me.Column16.Visible = False
        '
        'Column17
        '
        Me.Column17.HeaderText = "Azzeramento"
        Me.Column17.Name = "Column17"
        '
        'panArchivio
        '
        Me.panArchivio.Controls.Add(Me.ObjCercaCliente3)
        Me.panArchivio.Controls.Add(Me.Label16)
        Me.panArchivio.Controls.Add(Me.panSaleArchivio)
        Me.panArchivio.Controls.Add(Me.dtPeriodo_1)
        Me.panArchivio.Controls.Add(Me.btnRicercaCambioPeriodo)
        Me.panArchivio.Controls.Add(Me.dtPeriodo_0)
        Me.panArchivio.Controls.Add(Me.Label2)
        Me.panArchivio.Controls.Add(Me.Label9)
        Me.panArchivio.Controls.Add(Me.ToolStrip1)
        Me.panArchivio.Controls.Add(Me.dgvIngressi)
        Me.panArchivio.Controls.Add(Me.Label6)
        Me.panArchivio.Controls.Add(Me.cmbTipoIngresso)
        Me.panArchivio.Controls.Add(Me.Label5)
        Me.panArchivio.Controls.Add(Me.cmbStatoIngresso)
        Me.panArchivio.Controls.Add(Me.chkSelTuttiArchivio)
        Me.panArchivio.Location = New System.Drawing.Point(357, 25)
        Me.panArchivio.Name = "panArchivio"
        Me.panArchivio.Size = New System.Drawing.Size(102, 101)
        Me.panArchivio.TabIndex = 148
        '
        'ObjCercaCliente3
        '
        Me.ObjCercaCliente3.AutoSize = True
        Me.ObjCercaCliente3.Location = New System.Drawing.Point(70, 68)
        Me.ObjCercaCliente3.Name = "ObjCercaCliente3"
        Me.ObjCercaCliente3.Size = New System.Drawing.Size(218, 33)
        Me.ObjCercaCliente3.TabIndex = 220
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 219
        Me.Label16.Text = "Cliente:"
        '
        'panSaleArchivio
        '
        Me.panSaleArchivio.Controls.Add(Me.cmbSaleArchivio)
        Me.panSaleArchivio.Controls.Add(Me.Label14)
        Me.panSaleArchivio.Location = New System.Drawing.Point(612, 127)
        Me.panSaleArchivio.Name = "panSaleArchivio"
        Me.panSaleArchivio.Size = New System.Drawing.Size(300, 35)
        Me.panSaleArchivio.TabIndex = 218
        Me.panSaleArchivio.Visible = False
        '
        'cmbSaleArchivio
        '
        Me.cmbSaleArchivio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSaleArchivio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaleArchivio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSaleArchivio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSaleArchivio.Location = New System.Drawing.Point(96, 0)
        Me.cmbSaleArchivio.Name = "cmbSaleArchivio"
        Me.cmbSaleArchivio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSaleArchivio.Size = New System.Drawing.Size(195, 24)
        Me.cmbSaleArchivio.TabIndex = 191
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(54, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "Sala:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.AutoSize = True
        Me.dtPeriodo_1.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_1.Location = New System.Drawing.Point(388, 98)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_1.TabIndex = 217
        Me.dtPeriodo_1.Text = "01/01/2000"
        Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(483, 74)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(104, 40)
        Me.btnRicercaCambioPeriodo.TabIndex = 215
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
        Me.dtPeriodo_0.Location = New System.Drawing.Point(388, 74)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_0.TabIndex = 216
        Me.dtPeriodo_0.Text = "01/01/2000"
        Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(360, 100)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 214
        Me.Label2.Text = "al:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(306, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 213
        Me.Label9.Text = "Periodo dal:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageList = Me.imgTool
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton16, Me.ToolStripButton5, Me.ToolStripButton17, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator4, Me._Toolbar1_Button1, Me.ToolStripButton15, Me.toolApriVarco, Me._Toolbar1_Button7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(102, 54)
        Me.ToolStrip1.TabIndex = 146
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
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(84, 51)
        Me.ToolStripButton3.Tag = "aggiorna"
        Me.ToolStripButton3.Text = "Aggiorna lista"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(98, 51)
        Me.ToolStripButton4.Tag = "ricerca"
        Me.ToolStripButton4.Text = "Ricerca avanzata"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(157, 51)
        Me.ToolStripButton16.Tag = "registra_uscita"
        Me.ToolStripButton16.Text = "Registra uscita ai selezionati"
        Me.ToolStripButton16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(108, 51)
        Me.ToolStripButton5.Tag = "elimina"
        Me.ToolStripButton5.Text = "Elimina selezionati"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.StampaElencoVisualizzatoToolStripMenuItem.Size = New System.Drawing.Size(306, 38)
        Me.StampaElencoVisualizzatoToolStripMenuItem.Text = "Stampa elenco visualizzato"
        '
        'StampaRicevutaDellingressoSelezionatoToolStripMenuItem
        '
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Image = CType(resources.GetObject("StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Name = "StampaRicevutaDellingressoSelezionatoToolStripMenuItem"
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Size = New System.Drawing.Size(306, 38)
        Me.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.Text = "Stampa ricevuta dell'ingresso selezionato"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(107, 51)
        Me.ToolStripButton2.Tag = "elenco"
        Me.ToolStripButton2.Text = "Ingressi giornalieri"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(94, 51)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo ingresso"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(167, 51)
        Me.ToolStripButton15.Tag = "modifica"
        Me.ToolStripButton15.Text = "Modifica ingresso selezionato"
        Me.ToolStripButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolApriVarco
        '
        Me.toolApriVarco.Image = CType(resources.GetObject("toolApriVarco.Image"), System.Drawing.Image)
        Me.toolApriVarco.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolApriVarco.Name = "toolApriVarco"
        Me.toolApriVarco.Size = New System.Drawing.Size(65, 51)
        Me.toolApriVarco.Tag = "apri"
        Me.toolApriVarco.Text = "Apri varco"
        Me.toolApriVarco.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.Image = CType(resources.GetObject("_Toolbar1_Button7.Image"), System.Drawing.Image)
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(46, 51)
        Me._Toolbar1_Button7.Tag = "chiudi"
        Me._Toolbar1_Button7.Text = "Chiudi"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dgvIngressi
        '
        Me.dgvIngressi.AllowUserToAddRows = False
        Me.dgvIngressi.AllowUserToDeleteRows = False
        Me.dgvIngressi.AllowUserToResizeRows = False
        Me.dgvIngressi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvIngressi.BackgroundColor = System.Drawing.Color.White
        Me.dgvIngressi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIngressi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.colCodCli})
        Me.dgvIngressi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvIngressi.Location = New System.Drawing.Point(3, 165)
        Me.dgvIngressi.Name = "dgvIngressi"
        Me.dgvIngressi.ReadOnly = True
        Me.dgvIngressi.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvIngressi.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIngressi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIngressi.Size = New System.Drawing.Size(96, 0)
        Me.dgvIngressi.TabIndex = 147
        '
        'Column7
        '
        Me.Column7.HeaderText = ""
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "Cliente"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 200
        '
        'Column2
        '
        Me.Column2.HeaderText = "Prz ingresso"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "Data"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Ora ingresso"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column5
        '
        Me.Column5.HeaderText = "Ora uscita"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 120
        '
        'Column6
        '
        Me.Column6.HeaderText = "Tipo ingresso"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 130
        '
        'colCodCli
        '
        Me.colCodCli.HeaderText = "cod_cli"
        Me.colCodCli.Name = "colCodCli"
        Me.colCodCli.ReadOnly = True
        Me.colCodCli.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(615, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 145
        Me.Label6.Text = "Tipo ingresso:"
        '
        'cmbTipoIngresso
        '
        Me.cmbTipoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoIngresso.FormattingEnabled = True
        Me.cmbTipoIngresso.Items.AddRange(New Object() {"Entrati", "Usciti", "Tutti"})
        Me.cmbTipoIngresso.Location = New System.Drawing.Point(708, 96)
        Me.cmbTipoIngresso.Name = "cmbTipoIngresso"
        Me.cmbTipoIngresso.Size = New System.Drawing.Size(195, 28)
        Me.cmbTipoIngresso.TabIndex = 144
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(610, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "Stato ingresso:"
        '
        'cmbStatoIngresso
        '
        Me.cmbStatoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatoIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoIngresso.FormattingEnabled = True
        Me.cmbStatoIngresso.Items.AddRange(New Object() {"Entrati", "Usciti", "Tutti"})
        Me.cmbStatoIngresso.Location = New System.Drawing.Point(708, 67)
        Me.cmbStatoIngresso.Name = "cmbStatoIngresso"
        Me.cmbStatoIngresso.Size = New System.Drawing.Size(195, 28)
        Me.cmbStatoIngresso.TabIndex = 141
        '
        'chkSelTuttiArchivio
        '
        Me.chkSelTuttiArchivio.AutoSize = True
        Me.chkSelTuttiArchivio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTuttiArchivio.Location = New System.Drawing.Point(11, 139)
        Me.chkSelTuttiArchivio.Name = "chkSelTuttiArchivio"
        Me.chkSelTuttiArchivio.Size = New System.Drawing.Size(109, 20)
        Me.chkSelTuttiArchivio.TabIndex = 140
        Me.chkSelTuttiArchivio.Text = "Seleziona tutti"
        Me.chkSelTuttiArchivio.UseVisualStyleBackColor = True
        '
        'panRegistrazione
        '
        Me.panRegistrazione.Controls.Add(Me.panSale)
        Me.panRegistrazione.Controls.Add(Me.ObjCercaCliente1)
        Me.panRegistrazione.Controls.Add(Me.Label8)
        Me.panRegistrazione.Controls.Add(Me.Toolbar1)
        Me.panRegistrazione.Controls.Add(Me.cmdSceltaOraUscita)
        Me.panRegistrazione.Controls.Add(Me.Label1)
        Me.panRegistrazione.Controls.Add(Me.imgFoto)
        Me.panRegistrazione.Controls.Add(Me.txtOraUscita)
        Me.panRegistrazione.Controls.Add(Me.Label4)
        Me.panRegistrazione.Controls.Add(Me.Label13)
        Me.panRegistrazione.Controls.Add(Me.Label3)
        Me.panRegistrazione.Controls.Add(Me.Label11)
        Me.panRegistrazione.Controls.Add(Me.cmdRicercaAcconto)
        Me.panRegistrazione.Controls.Add(Me.cmdSceltaOraIngresso)
        Me.panRegistrazione.Controls.Add(Me.txtNote)
        Me.panRegistrazione.Controls.Add(Me.Label15)
        Me.panRegistrazione.Controls.Add(Me.dtDataIngresso)
        Me.panRegistrazione.Controls.Add(Me.txtPrezzoIngresso)
        Me.panRegistrazione.Controls.Add(Me.txtOraIngresso)
        Me.panRegistrazione.Location = New System.Drawing.Point(14, 15)
        Me.panRegistrazione.Name = "panRegistrazione"
        Me.panRegistrazione.Size = New System.Drawing.Size(257, 86)
        Me.panRegistrazione.TabIndex = 57
        '
        'panSale
        '
        Me.panSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.panSale.Controls.Add(Me.Label18)
        Me.panSale.Controls.Add(Me.cmbSale)
        Me.panSale.Controls.Add(Me.lblSale)
        Me.panSale.Location = New System.Drawing.Point(-38, 259)
        Me.panSale.Name = "panSale"
        Me.panSale.Size = New System.Drawing.Size(591, 37)
        Me.panSale.TabIndex = 192
        Me.panSale.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(353, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(170, 26)
        Me.Label18.TabIndex = 192
        Me.Label18.Text = "(da selezionare solo se si tratta di" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "un ingresso per la gestione attività)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSale
        '
        Me.cmbSale.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSale.Location = New System.Drawing.Point(103, 5)
        Me.cmbSale.Name = "cmbSale"
        Me.cmbSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSale.Size = New System.Drawing.Size(244, 24)
        Me.cmbSale.TabIndex = 191
        '
        'lblSale
        '
        Me.lblSale.AutoSize = True
        Me.lblSale.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSale.Location = New System.Drawing.Point(61, 10)
        Me.lblSale.Name = "lblSale"
        Me.lblSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSale.Size = New System.Drawing.Size(36, 13)
        Me.lblSale.TabIndex = 190
        Me.lblSale.Text = "Sala:"
        Me.lblSale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(65, 69)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(248, 33)
        Me.ObjCercaCliente1.TabIndex = 188
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(21, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Note:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripSeparator2, Me.toolRegIngresso, Me.ToolStripButton12, Me.toolRegUscita, Me._Toolbar1_Button3, Me.ToolStripButton11, Me._Toolbar1_Button5})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(257, 54)
        Me.Toolbar1.TabIndex = 22
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = My.Resources.Resources.vuoto
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(102, 51)
        Me.ToolStripButton13.Tag = "indietro"
        Me.ToolStripButton13.Text = "Torna all'archivio"
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'toolRegIngresso
        '
        Me.toolRegIngresso.Image = CType(resources.GetObject("toolRegIngresso.Image"), System.Drawing.Image)
        Me.toolRegIngresso.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolRegIngresso.Name = "toolRegIngresso"
        Me.toolRegIngresso.Size = New System.Drawing.Size(100, 51)
        Me.toolRegIngresso.Tag = "ingresso"
        Me.toolRegIngresso.Text = "Registra ingresso"
        Me.toolRegIngresso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(95, 51)
        Me.ToolStripButton12.Tag = "salva"
        Me.ToolStripButton12.Text = "Salva modifiche"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton12.Visible = False
        '
        'toolRegUscita
        '
        Me.toolRegUscita.Image = CType(resources.GetObject("toolRegUscita.Image"), System.Drawing.Image)
        Me.toolRegUscita.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolRegUscita.Name = "toolRegUscita"
        Me.toolRegUscita.Size = New System.Drawing.Size(87, 51)
        Me.toolRegUscita.Tag = "uscita"
        Me.toolRegUscita.Text = "Registra uscita"
        Me.toolRegUscita.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(97, 51)
        Me._Toolbar1_Button3.Tag = "elimina"
        Me._Toolbar1_Button3.Text = "Elimina ingresso"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(87, 51)
        Me.ToolStripButton11.Tag = "scheda"
        Me.ToolStripButton11.Text = "Scheda cliente"
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.Image = CType(resources.GetObject("_Toolbar1_Button5.Image"), System.Drawing.Image)
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(112, 51)
        Me._Toolbar1_Button5.Tag = "prenota"
        Me._Toolbar1_Button5.Text = "Avvia prenotazione"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmdSceltaOraUscita
        '
        Me.cmdSceltaOraUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdSceltaOraUscita.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOraUscita.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOraUscita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOraUscita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOraUscita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOraUscita.Location = New System.Drawing.Point(188, 188)
        Me.cmdSceltaOraUscita.Name = "cmdSceltaOraUscita"
        Me.cmdSceltaOraUscita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOraUscita.Size = New System.Drawing.Size(121, 26)
        Me.cmdSceltaOraUscita.TabIndex = 56
        Me.cmdSceltaOraUscita.Text = "< Cambia orario"
        Me.cmdSceltaOraUscita.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(-41, 234)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Prezzo ingresso:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgFoto
        '
        Me.imgFoto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.imgFoto.BackColor = System.Drawing.Color.White
        Me.imgFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgFoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFoto.Location = New System.Drawing.Point(-277, 69)
        Me.imgFoto.Name = "imgFoto"
        Me.imgFoto.Size = New System.Drawing.Size(200, 200)
        Me.imgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgFoto.TabIndex = 28
        Me.imgFoto.TabStop = False
        '
        'txtOraUscita
        '
        Me.txtOraUscita.AcceptsReturn = True
        Me.txtOraUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtOraUscita.BackColor = System.Drawing.SystemColors.Window
        Me.txtOraUscita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOraUscita.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraUscita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOraUscita.Location = New System.Drawing.Point(65, 188)
        Me.txtOraUscita.MaxLength = 0
        Me.txtOraUscita.Name = "txtOraUscita"
        Me.txtOraUscita.ReadOnly = True
        Me.txtOraUscita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOraUscita.Size = New System.Drawing.Size(117, 26)
        Me.txtOraUscita.TabIndex = 54
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(-23, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Ora ingresso:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(183, 229)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(19, 20)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "€"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(-10, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Ora uscita:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(21, 123)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Data:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRicercaAcconto
        '
        Me.cmdRicercaAcconto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdRicercaAcconto.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAcconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAcconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAcconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAcconto.Image = CType(resources.GetObject("cmdRicercaAcconto.Image"), System.Drawing.Image)
        Me.cmdRicercaAcconto.Location = New System.Drawing.Point(65, 397)
        Me.cmdRicercaAcconto.Name = "cmdRicercaAcconto"
        Me.cmdRicercaAcconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAcconto.Size = New System.Drawing.Size(244, 48)
        Me.cmdRicercaAcconto.TabIndex = 9
        Me.cmdRicercaAcconto.Text = "Pagamento"
        Me.cmdRicercaAcconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAcconto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAcconto.UseVisualStyleBackColor = True
        '
        'cmdSceltaOraIngresso
        '
        Me.cmdSceltaOraIngresso.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdSceltaOraIngresso.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOraIngresso.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOraIngresso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOraIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOraIngresso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOraIngresso.Location = New System.Drawing.Point(188, 153)
        Me.cmdSceltaOraIngresso.Name = "cmdSceltaOraIngresso"
        Me.cmdSceltaOraIngresso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOraIngresso.Size = New System.Drawing.Size(121, 26)
        Me.cmdSceltaOraIngresso.TabIndex = 6
        Me.cmdSceltaOraIngresso.Text = "< Cambia orario"
        Me.cmdSceltaOraIngresso.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNote.Location = New System.Drawing.Point(65, 302)
        Me.txtNote.MaxLength = 0
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(244, 89)
        Me.txtNote.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(9, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Cliente:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtDataIngresso
        '
        Me.dtDataIngresso.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtDataIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDataIngresso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDataIngresso.Location = New System.Drawing.Point(65, 115)
        Me.dtDataIngresso.Name = "dtDataIngresso"
        Me.dtDataIngresso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtDataIngresso.Size = New System.Drawing.Size(117, 26)
        Me.dtDataIngresso.TabIndex = 4
        Me.dtDataIngresso.TabStop = False
        '
        'txtPrezzoIngresso
        '
        Me.txtPrezzoIngresso.AcceptsReturn = True
        Me.txtPrezzoIngresso.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPrezzoIngresso.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezzoIngresso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrezzoIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoIngresso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrezzoIngresso.Location = New System.Drawing.Point(65, 226)
        Me.txtPrezzoIngresso.MaxLength = 0
        Me.txtPrezzoIngresso.Name = "txtPrezzoIngresso"
        Me.txtPrezzoIngresso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrezzoIngresso.Size = New System.Drawing.Size(117, 26)
        Me.txtPrezzoIngresso.TabIndex = 7
        '
        'txtOraIngresso
        '
        Me.txtOraIngresso.AcceptsReturn = True
        Me.txtOraIngresso.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtOraIngresso.BackColor = System.Drawing.SystemColors.Window
        Me.txtOraIngresso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOraIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraIngresso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOraIngresso.Location = New System.Drawing.Point(65, 152)
        Me.txtOraIngresso.MaxLength = 0
        Me.txtOraIngresso.Name = "txtOraIngresso"
        Me.txtOraIngresso.ReadOnly = True
        Me.txtOraIngresso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOraIngresso.Size = New System.Drawing.Size(117, 26)
        Me.txtOraIngresso.TabIndex = 5
        '
        'panPrenotazioni
        '
        Me.panPrenotazioni.Controls.Add(Me.ObjCercaCliente2)
        Me.panPrenotazioni.Controls.Add(Me.txtNoteBlocco)
        Me.panPrenotazioni.Controls.Add(Me.ToolStrip2)
        Me.panPrenotazioni.Controls.Add(Me.Label10)
        Me.panPrenotazioni.Controls.Add(Me.chkSelTuttiGiornaliero)
        Me.panPrenotazioni.Controls.Add(Me.cmdSceltaSbloccaSelezionati)
        Me.panPrenotazioni.Controls.Add(Me.dgvIngressiGiornaliero)
        Me.panPrenotazioni.Controls.Add(Me.cmdSceltaBloccaSelezionati)
        Me.panPrenotazioni.Controls.Add(Me.Label12)
        Me.panPrenotazioni.Controls.Add(Me.cmbStatoIngressoGiornaliero)
        Me.panPrenotazioni.Controls.Add(Me.Label7)
        Me.panPrenotazioni.Location = New System.Drawing.Point(502, 21)
        Me.panPrenotazioni.Name = "panPrenotazioni"
        Me.panPrenotazioni.Size = New System.Drawing.Size(291, 105)
        Me.panPrenotazioni.TabIndex = 156
        '
        'ObjCercaCliente2
        '
        Me.ObjCercaCliente2.AutoSize = True
        Me.ObjCercaCliente2.Location = New System.Drawing.Point(66, 63)
        Me.ObjCercaCliente2.Name = "ObjCercaCliente2"
        Me.ObjCercaCliente2.Size = New System.Drawing.Size(213, 33)
        Me.ObjCercaCliente2.TabIndex = 189
        '
        'txtNoteBlocco
        '
        Me.txtNoteBlocco.AcceptsReturn = True
        Me.txtNoteBlocco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNoteBlocco.BackColor = System.Drawing.Color.White
        Me.txtNoteBlocco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteBlocco.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoteBlocco.ForeColor = System.Drawing.Color.Blue
        Me.txtNoteBlocco.Location = New System.Drawing.Point(794, 151)
        Me.txtNoteBlocco.MaxLength = 0
        Me.txtNoteBlocco.Multiline = True
        Me.txtNoteBlocco.Name = "txtNoteBlocco"
        Me.txtNoteBlocco.ReadOnly = True
        Me.txtNoteBlocco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoteBlocco.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNoteBlocco.Size = New System.Drawing.Size(0, 0)
        Me.txtNoteBlocco.TabIndex = 44
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageList = Me.imgTool
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton14, Me.ToolStripSeparator1, Me.ToolStripButton6, Me.ToolStripButton1, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(291, 54)
        Me.ToolStrip2.TabIndex = 151
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.vuoto
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(102, 51)
        Me.ToolStripButton14.Tag = "indietro"
        Me.ToolStripButton14.Text = "Torna all'archivio"
        Me.ToolStripButton14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(84, 51)
        Me.ToolStripButton6.Tag = "aggiorna"
        Me.ToolStripButton6.Text = "Aggiorna lista"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(100, 51)
        Me.ToolStripButton1.Tag = "crea"
        Me.ToolStripButton1.Text = "Rigenera ingressi"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(87, 51)
        Me.ToolStripButton7.Tag = "scheda"
        Me.ToolStripButton7.Text = "Scheda cliente"
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(104, 51)
        Me.ToolStripButton8.Tag = "ingressomanuale"
        Me.ToolStripButton8.Text = "Ingresso manuale"
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.ImageIndex = 1
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(121, 51)
        Me.ToolStripButton9.Tag = "modifica"
        Me.ToolStripButton9.Text = "Dettagli prenotazioni"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(75, 51)
        Me.ToolStripButton10.Tag = "stampavisualizzati"
        Me.ToolStripButton10.Text = "Stampa lista"
        Me.ToolStripButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(815, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 15)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Note ingresso:"
        '
        'chkSelTuttiGiornaliero
        '
        Me.chkSelTuttiGiornaliero.AutoSize = True
        Me.chkSelTuttiGiornaliero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTuttiGiornaliero.Location = New System.Drawing.Point(11, 118)
        Me.chkSelTuttiGiornaliero.Name = "chkSelTuttiGiornaliero"
        Me.chkSelTuttiGiornaliero.Size = New System.Drawing.Size(103, 19)
        Me.chkSelTuttiGiornaliero.TabIndex = 146
        Me.chkSelTuttiGiornaliero.Text = "Seleziona tutti"
        Me.chkSelTuttiGiornaliero.UseVisualStyleBackColor = True
        '
        'cmdSceltaSbloccaSelezionati
        '
        Me.cmdSceltaSbloccaSelezionati.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaSbloccaSelezionati.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaSbloccaSelezionati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaSbloccaSelezionati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaSbloccaSelezionati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaSbloccaSelezionati.Image = CType(resources.GetObject("cmdSceltaSbloccaSelezionati.Image"), System.Drawing.Image)
        Me.cmdSceltaSbloccaSelezionati.Location = New System.Drawing.Point(506, 108)
        Me.cmdSceltaSbloccaSelezionati.Name = "cmdSceltaSbloccaSelezionati"
        Me.cmdSceltaSbloccaSelezionati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaSbloccaSelezionati.Size = New System.Drawing.Size(282, 37)
        Me.cmdSceltaSbloccaSelezionati.TabIndex = 148
        Me.cmdSceltaSbloccaSelezionati.Text = "Sblocca ingresso ai clienti selezionati"
        Me.cmdSceltaSbloccaSelezionati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaSbloccaSelezionati.UseVisualStyleBackColor = True
        '
        'dgvIngressiGiornaliero
        '
        Me.dgvIngressiGiornaliero.AllowUserToAddRows = False
        Me.dgvIngressiGiornaliero.AllowUserToDeleteRows = False
        Me.dgvIngressiGiornaliero.AllowUserToResizeRows = False
        Me.dgvIngressiGiornaliero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvIngressiGiornaliero.BackgroundColor = System.Drawing.Color.White
        Me.dgvIngressiGiornaliero.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIngressiGiornaliero.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.Column8, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.dgvIngressiGiornaliero.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvIngressiGiornaliero.Location = New System.Drawing.Point(3, 151)
        Me.dgvIngressiGiornaliero.Name = "dgvIngressiGiornaliero"
        Me.dgvIngressiGiornaliero.ReadOnly = True
        Me.dgvIngressiGiornaliero.RowHeadersVisible = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvIngressiGiornaliero.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIngressiGiornaliero.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIngressiGiornaliero.Size = New System.Drawing.Size(785, 0)
        Me.dgvIngressiGiornaliero.TabIndex = 155
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'Column8
        '
        Me.Column8.HeaderText = "Cod.cliente"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Dalle"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Alle"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Stato"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'cmdSceltaBloccaSelezionati
        '
        Me.cmdSceltaBloccaSelezionati.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaBloccaSelezionati.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaBloccaSelezionati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaBloccaSelezionati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaBloccaSelezionati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaBloccaSelezionati.Image = CType(resources.GetObject("cmdSceltaBloccaSelezionati.Image"), System.Drawing.Image)
        Me.cmdSceltaBloccaSelezionati.Location = New System.Drawing.Point(221, 108)
        Me.cmdSceltaBloccaSelezionati.Name = "cmdSceltaBloccaSelezionati"
        Me.cmdSceltaBloccaSelezionati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaBloccaSelezionati.Size = New System.Drawing.Size(279, 37)
        Me.cmdSceltaBloccaSelezionati.TabIndex = 147
        Me.cmdSceltaBloccaSelezionati.Text = "Blocca ingresso ai clienti selezionati"
        Me.cmdSceltaBloccaSelezionati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaBloccaSelezionati.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 154
        Me.Label12.Text = "Cliente:"
        '
        'cmbStatoIngressoGiornaliero
        '
        Me.cmbStatoIngressoGiornaliero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatoIngressoGiornaliero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoIngressoGiornaliero.FormattingEnabled = True
        Me.cmbStatoIngressoGiornaliero.Items.AddRange(New Object() {"Entrati", "Usciti", "Tutti"})
        Me.cmbStatoIngressoGiornaliero.Location = New System.Drawing.Point(515, 63)
        Me.cmbStatoIngressoGiornaliero.Name = "cmbStatoIngressoGiornaliero"
        Me.cmbStatoIngressoGiornaliero.Size = New System.Drawing.Size(149, 28)
        Me.cmbStatoIngressoGiornaliero.TabIndex = 152
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(417, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "Stato ingresso:"
        '
        'imgOrd
        '
        Me.imgOrd.ImageStream = CType(resources.GetObject("imgOrd.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgOrd.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgOrd.Images.SetKeyName(0, "")
        Me.imgOrd.Images.SetKeyName(1, "")
        '
        'frmIngressi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(990, 550)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIngressi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INGRESSI"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.panIngressiLimitati.ResumeLayout(False)
        Me.panIngressiLimitati.PerformLayout()
        CType(Me.dgvIngressiLimitati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panArchivio.ResumeLayout(False)
        Me.panArchivio.PerformLayout()
        Me.panSaleArchivio.ResumeLayout(False)
        Me.panSaleArchivio.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgvIngressi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRegistrazione.ResumeLayout(False)
        Me.panRegistrazione.PerformLayout()
        Me.panSale.ResumeLayout(False)
        Me.panSale.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.imgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPrenotazioni.ResumeLayout(False)
        Me.panPrenotazioni.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.dgvIngressiGiornaliero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
