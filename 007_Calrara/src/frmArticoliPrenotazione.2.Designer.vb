Partial Class frmArticoliPrenotazione
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticoliPrenotazione))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstFile = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblIconaSelezionata = New System.Windows.Forms.Label()
        Me.txtAccessorioAssociato = New System.Windows.Forms.TextBox()
        Me.imgAnteprimaIconaUsata = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me._optNumero_0 = New System.Windows.Forms.RadioButton()
        Me._optNumero_1 = New System.Windows.Forms.RadioButton()
        Me.chkDisponibilita = New System.Windows.Forms.CheckBox()
        Me._imgMano_0 = New System.Windows.Forms.PictureBox()
        Me._imgMano_1 = New System.Windows.Forms.PictureBox()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.fraIcone = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkUsaIconaOccupatoNonPagato = New System.Windows.Forms.CheckBox()
        Me._cmdRicercaSfogliaIcone_3 = New System.Windows.Forms.Button()
        Me._cmdSceltaAnnullaIco_3 = New System.Windows.Forms.Button()
        Me._cmdCheckIconeUsate_3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._imgAttuale_3 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me._imgSelezionata_3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkUsaIconaOccupato = New System.Windows.Forms.CheckBox()
        Me._cmdRicercaSfogliaIcone_1 = New System.Windows.Forms.Button()
        Me._cmdSceltaAnnullaIco_1 = New System.Windows.Forms.Button()
        Me._cmdCheckIconeUsate_1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._imgAttuale_1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._imgSelezionata_1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkUsaIconaOccupatoPagato = New System.Windows.Forms.CheckBox()
        Me._cmdRicercaSfogliaIcone_2 = New System.Windows.Forms.Button()
        Me._cmdSceltaAnnullaIco_2 = New System.Windows.Forms.Button()
        Me._cmdCheckIconeUsate_2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me._imgAttuale_2 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me._imgSelezionata_2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkUsaIconaLibero = New System.Windows.Forms.CheckBox()
        Me._cmdRicercaSfogliaIcone_0 = New System.Windows.Forms.Button()
        Me._cmdSceltaAnnullaIco_0 = New System.Windows.Forms.Button()
        Me._cmdCheckIconeUsate_0 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._imgAttuale_0 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._imgSelezionata_0 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkUtilizzaIcona = New System.Windows.Forms.CheckBox()
        Me.txtcodice = New System.Windows.Forms.TextBox()
        Me.cmbCategoria = New fgen.clsMyCombo()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblColoreAccessorio = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._freccia_1 = New System.Windows.Forms.PictureBox()
        Me._freccia_0 = New System.Windows.Forms.PictureBox()
        Me.lblSettore = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.msAccessori = New System.Windows.Forms.DataGridView()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.imgFileAnteprima = New System.Windows.Forms.ImageList(Me.components)
        Me.fraDettagli = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMaxOccupanti = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAccessorio = New System.Windows.Forms.TextBox()
        Me._cmdRicercaNuovo_1 = New System.Windows.Forms.Button()
        Me._cmdRicercaModifica_1 = New System.Windows.Forms.Button()
        Me._cmdSceltaAggiorna_1 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.fraIconeUsate = New System.Windows.Forms.GroupBox()
        Me.cmdSceltaAnnulla = New System.Windows.Forms.Button()
        Me.cmdSceltaConferma = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        CType(Me.imgAnteprimaIconaUsata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me._imgMano_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraIcone.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me._imgAttuale_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSelezionata_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me._imgAttuale_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSelezionata_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me._imgAttuale_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSelezionata_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me._imgAttuale_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSelezionata_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._freccia_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._freccia_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msAccessori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me.fraDettagli.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.fraIconeUsate.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFile
        '
        Me.lstFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstFile.FullRowSelect = True
        Me.lstFile.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstFile.Location = New System.Drawing.Point(15, 21)
        Me.lstFile.MultiSelect = False
        Me.lstFile.Name = "lstFile"
        Me.lstFile.Size = New System.Drawing.Size(695, 281)
        Me.lstFile.TabIndex = 29
        Me.lstFile.UseCompatibleStateImageBehavior = False
        Me.lstFile.View = System.Windows.Forms.View.Tile
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 260
        '
        'lblIconaSelezionata
        '
        Me.lblIconaSelezionata.BackColor = System.Drawing.Color.White
        Me.lblIconaSelezionata.Location = New System.Drawing.Point(214, 93)
        Me.lblIconaSelezionata.Name = "lblIconaSelezionata"
        Me.lblIconaSelezionata.Size = New System.Drawing.Size(49, 35)
        Me.lblIconaSelezionata.TabIndex = 30
        Me.lblIconaSelezionata.Visible = False
        '
        'txtAccessorioAssociato
        '
        Me.txtAccessorioAssociato.AcceptsReturn = True
        Me.txtAccessorioAssociato.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccessorioAssociato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccessorioAssociato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccessorioAssociato.Location = New System.Drawing.Point(716, 224)
        Me.txtAccessorioAssociato.MaxLength = 0
        Me.txtAccessorioAssociato.Multiline = True
        Me.txtAccessorioAssociato.Name = "txtAccessorioAssociato"
        Me.txtAccessorioAssociato.ReadOnly = True
        Me.txtAccessorioAssociato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccessorioAssociato.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAccessorioAssociato.Size = New System.Drawing.Size(243, 78)
        Me.txtAccessorioAssociato.TabIndex = 28
        Me.txtAccessorioAssociato.Text = "(nessun articolo)"
        Me.txtAccessorioAssociato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imgAnteprimaIconaUsata
        '
        Me.imgAnteprimaIconaUsata.BackColor = System.Drawing.SystemColors.Window
        Me.imgAnteprimaIconaUsata.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAnteprimaIconaUsata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgAnteprimaIconaUsata.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAnteprimaIconaUsata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.imgAnteprimaIconaUsata.Location = New System.Drawing.Point(716, 115)
        Me.imgAnteprimaIconaUsata.Name = "imgAnteprimaIconaUsata"
        Me.imgAnteprimaIconaUsata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imgAnteprimaIconaUsata.Size = New System.Drawing.Size(243, 71)
        Me.imgAnteprimaIconaUsata.TabIndex = 26
        Me.imgAnteprimaIconaUsata.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(716, 201)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(213, 15)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Icona attualmente utilizzata per:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(716, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(115, 15)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Anteprima icona:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me._optNumero_0)
        Me.GroupBox1.Controls.Add(Me._optNumero_1)
        Me.GroupBox1.Controls.Add(Me.chkDisponibilita)
        Me.GroupBox1.Controls.Add(Me._imgMano_0)
        Me.GroupBox1.Controls.Add(Me._imgMano_1)
        Me.GroupBox1.Controls.Add(Me.txtQuantita)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 171)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 97)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Disponibile per:"
        '
        '_optNumero_0
        '
        Me._optNumero_0.BackColor = System.Drawing.SystemColors.Control
        Me._optNumero_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNumero_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNumero_0.Location = New System.Drawing.Point(54, 17)
        Me._optNumero_0.Name = "_optNumero_0"
        Me._optNumero_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNumero_0.Size = New System.Drawing.Size(177, 35)
        Me._optNumero_0.TabIndex = 6
        Me._optNumero_0.TabStop = True
        Me._optNumero_0.Text = "Numerazione articolo"
        Me._optNumero_0.UseVisualStyleBackColor = False
        '
        '_optNumero_1
        '
        Me._optNumero_1.BackColor = System.Drawing.SystemColors.Control
        Me._optNumero_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNumero_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNumero_1.Location = New System.Drawing.Point(54, 58)
        Me._optNumero_1.Name = "_optNumero_1"
        Me._optNumero_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNumero_1.Size = New System.Drawing.Size(134, 35)
        Me._optNumero_1.TabIndex = 7
        Me._optNumero_1.TabStop = True
        Me._optNumero_1.Text = "Quantità articolo"
        Me._optNumero_1.UseVisualStyleBackColor = False
        '
        'chkDisponibilita
        '
        Me.chkDisponibilita.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisponibilita.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisponibilita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisponibilita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisponibilita.Location = New System.Drawing.Point(194, 59)
        Me.chkDisponibilita.Name = "chkDisponibilita"
        Me.chkDisponibilita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisponibilita.Size = New System.Drawing.Size(98, 35)
        Me.chkDisponibilita.TabIndex = 8
        Me.chkDisponibilita.Text = "Disponibilità massima articolo:"
        Me.chkDisponibilita.UseVisualStyleBackColor = False
        '
        '_imgMano_0
        '
        Me._imgMano_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_0.Location = New System.Drawing.Point(9, 17)
        Me._imgMano_0.Name = "_imgMano_0"
        Me._imgMano_0.Size = New System.Drawing.Size(37, 35)
        Me._imgMano_0.TabIndex = 34
        Me._imgMano_0.TabStop = False
        Me._imgMano_0.Visible = False
        '
        '_imgMano_1
        '
        Me._imgMano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_1.Location = New System.Drawing.Point(9, 58)
        Me._imgMano_1.Name = "_imgMano_1"
        Me._imgMano_1.Size = New System.Drawing.Size(37, 35)
        Me._imgMano_1.TabIndex = 35
        Me._imgMano_1.TabStop = False
        Me._imgMano_1.Visible = False
        '
        'txtQuantita
        '
        Me.txtQuantita.AcceptsReturn = True
        Me.txtQuantita.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuantita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuantita.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuantita.Location = New System.Drawing.Point(298, 62)
        Me.txtQuantita.MaxLength = 0
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuantita.Size = New System.Drawing.Size(73, 26)
        Me.txtQuantita.TabIndex = 27
        Me.txtQuantita.Text = "1"
        Me.txtQuantita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(252, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(233, 36)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "(La quantità disponibile sarà calcolata automaticamente disegnando la mappa)"
        '
        'fraIcone
        '
        Me.fraIcone.BackColor = System.Drawing.SystemColors.Control
        Me.fraIcone.Controls.Add(Me.GroupBox7)
        Me.fraIcone.Controls.Add(Me.GroupBox3)
        Me.fraIcone.Controls.Add(Me.GroupBox6)
        Me.fraIcone.Controls.Add(Me.GroupBox2)
        Me.fraIcone.Controls.Add(Me.Label16)
        Me.fraIcone.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraIcone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraIcone.Location = New System.Drawing.Point(8, 20)
        Me.fraIcone.Name = "fraIcone"
        Me.fraIcone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraIcone.Size = New System.Drawing.Size(449, 225)
        Me.fraIcone.TabIndex = 36
        Me.fraIcone.Text = "Frame5"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkUsaIconaOccupatoNonPagato)
        Me.GroupBox7.Controls.Add(Me._cmdRicercaSfogliaIcone_3)
        Me.GroupBox7.Controls.Add(Me._cmdSceltaAnnullaIco_3)
        Me.GroupBox7.Controls.Add(Me._cmdCheckIconeUsate_3)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me._imgAttuale_3)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me._imgSelezionata_3)
        Me.GroupBox7.Location = New System.Drawing.Point(228, 129)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(218, 92)
        Me.GroupBox7.TabIndex = 66
        Me.GroupBox7.TabStop = False
        '
        'chkUsaIconaOccupatoNonPagato
        '
        Me.chkUsaIconaOccupatoNonPagato.AutoSize = True
        Me.chkUsaIconaOccupatoNonPagato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsaIconaOccupatoNonPagato.Location = New System.Drawing.Point(9, 0)
        Me.chkUsaIconaOccupatoNonPagato.Name = "chkUsaIconaOccupatoNonPagato"
        Me.chkUsaIconaOccupatoNonPagato.Size = New System.Drawing.Size(222, 17)
        Me.chkUsaIconaOccupatoNonPagato.TabIndex = 61
        Me.chkUsaIconaOccupatoNonPagato.Text = "Usa icona ""Occupato non pagato"""
        Me.chkUsaIconaOccupatoNonPagato.UseVisualStyleBackColor = True
        '
        '_cmdRicercaSfogliaIcone_3
        '
        Me._cmdRicercaSfogliaIcone_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaSfogliaIcone_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSfogliaIcone_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSfogliaIcone_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSfogliaIcone_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSfogliaIcone_3.Location = New System.Drawing.Point(104, 20)
        Me._cmdRicercaSfogliaIcone_3.Name = "_cmdRicercaSfogliaIcone_3"
        Me._cmdRicercaSfogliaIcone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSfogliaIcone_3.Size = New System.Drawing.Size(49, 32)
        Me._cmdRicercaSfogliaIcone_3.TabIndex = 10
        Me._cmdRicercaSfogliaIcone_3.Text = "Sfoglia"
        Me._cmdRicercaSfogliaIcone_3.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAnnullaIco_3
        '
        Me._cmdSceltaAnnullaIco_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAnnullaIco_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAnnullaIco_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAnnullaIco_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaAnnullaIco_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAnnullaIco_3.Location = New System.Drawing.Point(104, 54)
        Me._cmdSceltaAnnullaIco_3.Name = "_cmdSceltaAnnullaIco_3"
        Me._cmdSceltaAnnullaIco_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAnnullaIco_3.Size = New System.Drawing.Size(49, 32)
        Me._cmdSceltaAnnullaIco_3.TabIndex = 11
        Me._cmdSceltaAnnullaIco_3.Text = "Azzera"
        Me._cmdSceltaAnnullaIco_3.UseVisualStyleBackColor = True
        '
        '_cmdCheckIconeUsate_3
        '
        Me._cmdCheckIconeUsate_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckIconeUsate_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckIconeUsate_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckIconeUsate_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckIconeUsate_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckIconeUsate_3.Location = New System.Drawing.Point(159, 20)
        Me._cmdCheckIconeUsate_3.Name = "_cmdCheckIconeUsate_3"
        Me._cmdCheckIconeUsate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckIconeUsate_3.Size = New System.Drawing.Size(54, 66)
        Me._cmdCheckIconeUsate_3.TabIndex = 12
        Me._cmdCheckIconeUsate_3.Text = "Cerca in icone usate >>"
        Me._cmdCheckIconeUsate_3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(3, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Attuale"
        '
        '_imgAttuale_3
        '
        Me._imgAttuale_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgAttuale_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgAttuale_3.Location = New System.Drawing.Point(66, 20)
        Me._imgAttuale_3.Name = "_imgAttuale_3"
        Me._imgAttuale_3.Size = New System.Drawing.Size(32, 32)
        Me._imgAttuale_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgAttuale_3.TabIndex = 59
        Me._imgAttuale_3.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(3, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "Selezionata"
        '
        '_imgSelezionata_3
        '
        Me._imgSelezionata_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgSelezionata_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSelezionata_3.Location = New System.Drawing.Point(66, 54)
        Me._imgSelezionata_3.Name = "_imgSelezionata_3"
        Me._imgSelezionata_3.Size = New System.Drawing.Size(32, 32)
        Me._imgSelezionata_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSelezionata_3.TabIndex = 60
        Me._imgSelezionata_3.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkUsaIconaOccupato)
        Me.GroupBox3.Controls.Add(Me._cmdRicercaSfogliaIcone_1)
        Me.GroupBox3.Controls.Add(Me._cmdSceltaAnnullaIco_1)
        Me.GroupBox3.Controls.Add(Me._cmdCheckIconeUsate_1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me._imgAttuale_1)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me._imgSelezionata_1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 129)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(218, 92)
        Me.GroupBox3.TabIndex = 66
        Me.GroupBox3.TabStop = False
        '
        'chkUsaIconaOccupato
        '
        Me.chkUsaIconaOccupato.AutoSize = True
        Me.chkUsaIconaOccupato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsaIconaOccupato.Location = New System.Drawing.Point(10, 0)
        Me.chkUsaIconaOccupato.Name = "chkUsaIconaOccupato"
        Me.chkUsaIconaOccupato.Size = New System.Drawing.Size(154, 17)
        Me.chkUsaIconaOccupato.TabIndex = 61
        Me.chkUsaIconaOccupato.Text = "Usa icona ""Occupato"""
        Me.chkUsaIconaOccupato.UseVisualStyleBackColor = True
        '
        '_cmdRicercaSfogliaIcone_1
        '
        Me._cmdRicercaSfogliaIcone_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaSfogliaIcone_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSfogliaIcone_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSfogliaIcone_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSfogliaIcone_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSfogliaIcone_1.Location = New System.Drawing.Point(104, 20)
        Me._cmdRicercaSfogliaIcone_1.Name = "_cmdRicercaSfogliaIcone_1"
        Me._cmdRicercaSfogliaIcone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSfogliaIcone_1.Size = New System.Drawing.Size(49, 32)
        Me._cmdRicercaSfogliaIcone_1.TabIndex = 10
        Me._cmdRicercaSfogliaIcone_1.Text = "Sfoglia"
        Me._cmdRicercaSfogliaIcone_1.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAnnullaIco_1
        '
        Me._cmdSceltaAnnullaIco_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAnnullaIco_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAnnullaIco_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAnnullaIco_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaAnnullaIco_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAnnullaIco_1.Location = New System.Drawing.Point(104, 54)
        Me._cmdSceltaAnnullaIco_1.Name = "_cmdSceltaAnnullaIco_1"
        Me._cmdSceltaAnnullaIco_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAnnullaIco_1.Size = New System.Drawing.Size(49, 32)
        Me._cmdSceltaAnnullaIco_1.TabIndex = 11
        Me._cmdSceltaAnnullaIco_1.Text = "Azzera"
        Me._cmdSceltaAnnullaIco_1.UseVisualStyleBackColor = True
        '
        '_cmdCheckIconeUsate_1
        '
        Me._cmdCheckIconeUsate_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckIconeUsate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckIconeUsate_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckIconeUsate_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckIconeUsate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckIconeUsate_1.Location = New System.Drawing.Point(159, 20)
        Me._cmdCheckIconeUsate_1.Name = "_cmdCheckIconeUsate_1"
        Me._cmdCheckIconeUsate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckIconeUsate_1.Size = New System.Drawing.Size(54, 66)
        Me._cmdCheckIconeUsate_1.TabIndex = 12
        Me._cmdCheckIconeUsate_1.Text = "Cerca in icone usate >>"
        Me._cmdCheckIconeUsate_1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Attuale"
        '
        '_imgAttuale_1
        '
        Me._imgAttuale_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgAttuale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgAttuale_1.Location = New System.Drawing.Point(66, 20)
        Me._imgAttuale_1.Name = "_imgAttuale_1"
        Me._imgAttuale_1.Size = New System.Drawing.Size(32, 32)
        Me._imgAttuale_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgAttuale_1.TabIndex = 59
        Me._imgAttuale_1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Selezionata"
        '
        '_imgSelezionata_1
        '
        Me._imgSelezionata_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgSelezionata_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSelezionata_1.Location = New System.Drawing.Point(66, 54)
        Me._imgSelezionata_1.Name = "_imgSelezionata_1"
        Me._imgSelezionata_1.Size = New System.Drawing.Size(32, 32)
        Me._imgSelezionata_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSelezionata_1.TabIndex = 60
        Me._imgSelezionata_1.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkUsaIconaOccupatoPagato)
        Me.GroupBox6.Controls.Add(Me._cmdRicercaSfogliaIcone_2)
        Me.GroupBox6.Controls.Add(Me._cmdSceltaAnnullaIco_2)
        Me.GroupBox6.Controls.Add(Me._cmdCheckIconeUsate_2)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me._imgAttuale_2)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me._imgSelezionata_2)
        Me.GroupBox6.Location = New System.Drawing.Point(227, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(218, 92)
        Me.GroupBox6.TabIndex = 65
        Me.GroupBox6.TabStop = False
        '
        'chkUsaIconaOccupatoPagato
        '
        Me.chkUsaIconaOccupatoPagato.AutoSize = True
        Me.chkUsaIconaOccupatoPagato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsaIconaOccupatoPagato.Location = New System.Drawing.Point(10, -1)
        Me.chkUsaIconaOccupatoPagato.Name = "chkUsaIconaOccupatoPagato"
        Me.chkUsaIconaOccupatoPagato.Size = New System.Drawing.Size(197, 17)
        Me.chkUsaIconaOccupatoPagato.TabIndex = 61
        Me.chkUsaIconaOccupatoPagato.Text = "Usa icona ""Occupato pagato"""
        Me.chkUsaIconaOccupatoPagato.UseVisualStyleBackColor = True
        '
        '_cmdRicercaSfogliaIcone_2
        '
        Me._cmdRicercaSfogliaIcone_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaSfogliaIcone_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSfogliaIcone_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSfogliaIcone_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSfogliaIcone_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSfogliaIcone_2.Location = New System.Drawing.Point(104, 20)
        Me._cmdRicercaSfogliaIcone_2.Name = "_cmdRicercaSfogliaIcone_2"
        Me._cmdRicercaSfogliaIcone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSfogliaIcone_2.Size = New System.Drawing.Size(49, 32)
        Me._cmdRicercaSfogliaIcone_2.TabIndex = 10
        Me._cmdRicercaSfogliaIcone_2.Text = "Sfoglia"
        Me._cmdRicercaSfogliaIcone_2.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAnnullaIco_2
        '
        Me._cmdSceltaAnnullaIco_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAnnullaIco_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAnnullaIco_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAnnullaIco_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaAnnullaIco_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAnnullaIco_2.Location = New System.Drawing.Point(104, 54)
        Me._cmdSceltaAnnullaIco_2.Name = "_cmdSceltaAnnullaIco_2"
        Me._cmdSceltaAnnullaIco_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAnnullaIco_2.Size = New System.Drawing.Size(49, 32)
        Me._cmdSceltaAnnullaIco_2.TabIndex = 11
        Me._cmdSceltaAnnullaIco_2.Text = "Azzera"
        Me._cmdSceltaAnnullaIco_2.UseVisualStyleBackColor = True
        '
        '_cmdCheckIconeUsate_2
        '
        Me._cmdCheckIconeUsate_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckIconeUsate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckIconeUsate_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckIconeUsate_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckIconeUsate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckIconeUsate_2.Location = New System.Drawing.Point(159, 20)
        Me._cmdCheckIconeUsate_2.Name = "_cmdCheckIconeUsate_2"
        Me._cmdCheckIconeUsate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckIconeUsate_2.Size = New System.Drawing.Size(54, 66)
        Me._cmdCheckIconeUsate_2.TabIndex = 12
        Me._cmdCheckIconeUsate_2.Text = "Cerca in icone usate >>"
        Me._cmdCheckIconeUsate_2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(3, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Attuale"
        '
        '_imgAttuale_2
        '
        Me._imgAttuale_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgAttuale_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgAttuale_2.Location = New System.Drawing.Point(66, 20)
        Me._imgAttuale_2.Name = "_imgAttuale_2"
        Me._imgAttuale_2.Size = New System.Drawing.Size(32, 32)
        Me._imgAttuale_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgAttuale_2.TabIndex = 59
        Me._imgAttuale_2.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "Selezionata"
        '
        '_imgSelezionata_2
        '
        Me._imgSelezionata_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgSelezionata_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSelezionata_2.Location = New System.Drawing.Point(66, 54)
        Me._imgSelezionata_2.Name = "_imgSelezionata_2"
        Me._imgSelezionata_2.Size = New System.Drawing.Size(32, 32)
        Me._imgSelezionata_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSelezionata_2.TabIndex = 60
        Me._imgSelezionata_2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkUsaIconaLibero)
        Me.GroupBox2.Controls.Add(Me._cmdRicercaSfogliaIcone_0)
        Me.GroupBox2.Controls.Add(Me._cmdSceltaAnnullaIco_0)
        Me.GroupBox2.Controls.Add(Me._cmdCheckIconeUsate_0)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me._imgAttuale_0)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me._imgSelezionata_0)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(218, 92)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        '
        'chkUsaIconaLibero
        '
        Me.chkUsaIconaLibero.AutoSize = True
        Me.chkUsaIconaLibero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsaIconaLibero.Location = New System.Drawing.Point(10, -1)
        Me.chkUsaIconaLibero.Name = "chkUsaIconaLibero"
        Me.chkUsaIconaLibero.Size = New System.Drawing.Size(134, 17)
        Me.chkUsaIconaLibero.TabIndex = 61
        Me.chkUsaIconaLibero.Text = "Usa icona ""Libero"""
        Me.chkUsaIconaLibero.UseVisualStyleBackColor = True
        '
        '_cmdRicercaSfogliaIcone_0
        '
        Me._cmdRicercaSfogliaIcone_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRicercaSfogliaIcone_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRicercaSfogliaIcone_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdRicercaSfogliaIcone_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRicercaSfogliaIcone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRicercaSfogliaIcone_0.Location = New System.Drawing.Point(104, 20)
        Me._cmdRicercaSfogliaIcone_0.Name = "_cmdRicercaSfogliaIcone_0"
        Me._cmdRicercaSfogliaIcone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaSfogliaIcone_0.Size = New System.Drawing.Size(49, 32)
        Me._cmdRicercaSfogliaIcone_0.TabIndex = 10
        Me._cmdRicercaSfogliaIcone_0.Text = "Sfoglia"
        Me._cmdRicercaSfogliaIcone_0.UseVisualStyleBackColor = True
        '
        '_cmdSceltaAnnullaIco_0
        '
        Me._cmdSceltaAnnullaIco_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaAnnullaIco_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaAnnullaIco_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaAnnullaIco_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaAnnullaIco_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaAnnullaIco_0.Location = New System.Drawing.Point(104, 54)
        Me._cmdSceltaAnnullaIco_0.Name = "_cmdSceltaAnnullaIco_0"
        Me._cmdSceltaAnnullaIco_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAnnullaIco_0.Size = New System.Drawing.Size(49, 32)
        Me._cmdSceltaAnnullaIco_0.TabIndex = 11
        Me._cmdSceltaAnnullaIco_0.Text = "Azzera"
        Me._cmdSceltaAnnullaIco_0.UseVisualStyleBackColor = True
        '
        '_cmdCheckIconeUsate_0
        '
        Me._cmdCheckIconeUsate_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckIconeUsate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckIconeUsate_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckIconeUsate_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckIconeUsate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckIconeUsate_0.Location = New System.Drawing.Point(159, 20)
        Me._cmdCheckIconeUsate_0.Name = "_cmdCheckIconeUsate_0"
        Me._cmdCheckIconeUsate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckIconeUsate_0.Size = New System.Drawing.Size(54, 66)
        Me._cmdCheckIconeUsate_0.TabIndex = 12
        Me._cmdCheckIconeUsate_0.Text = "Cerca in icone usate >>"
        Me._cmdCheckIconeUsate_0.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Attuale"
        '
        '_imgAttuale_0
        '
        Me._imgAttuale_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgAttuale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgAttuale_0.Location = New System.Drawing.Point(66, 20)
        Me._imgAttuale_0.Name = "_imgAttuale_0"
        Me._imgAttuale_0.Size = New System.Drawing.Size(32, 32)
        Me._imgAttuale_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgAttuale_0.TabIndex = 59
        Me._imgAttuale_0.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Selezionata"
        '
        '_imgSelezionata_0
        '
        Me._imgSelezionata_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._imgSelezionata_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSelezionata_0.Location = New System.Drawing.Point(66, 54)
        Me._imgSelezionata_0.Name = "_imgSelezionata_0"
        Me._imgSelezionata_0.Size = New System.Drawing.Size(32, 32)
        Me._imgSelezionata_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSelezionata_0.TabIndex = 60
        Me._imgSelezionata_0.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(63, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(307, 13)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "(La risoluzione massima consigliata per le icone è di 32x32 pixel)"
        '
        'chkUtilizzaIcona
        '
        Me.chkUtilizzaIcona.BackColor = System.Drawing.SystemColors.Control
        Me.chkUtilizzaIcona.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUtilizzaIcona.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUtilizzaIcona.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUtilizzaIcona.Location = New System.Drawing.Point(8, -8)
        Me.chkUtilizzaIcona.Name = "chkUtilizzaIcona"
        Me.chkUtilizzaIcona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUtilizzaIcona.Size = New System.Drawing.Size(382, 35)
        Me.chkUtilizzaIcona.TabIndex = 9
        Me.chkUtilizzaIcona.Text = "Rendi l'articolo disponibile per il disegno sulla mappa"
        Me.chkUtilizzaIcona.UseVisualStyleBackColor = False
        '
        'txtcodice
        '
        Me.txtcodice.AcceptsReturn = True
        Me.txtcodice.BackColor = System.Drawing.Color.Yellow
        Me.txtcodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcodice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcodice.Location = New System.Drawing.Point(136, 21)
        Me.txtcodice.MaxLength = 0
        Me.txtcodice.Name = "txtcodice"
        Me.txtcodice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcodice.Size = New System.Drawing.Size(73, 21)
        Me.txtcodice.TabIndex = 2
        '
        'cmbCategoria
        '
        Me.cmbCategoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCategoria.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCategoria.Location = New System.Drawing.Point(136, 74)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCategoria.Size = New System.Drawing.Size(244, 23)
        Me.cmbCategoria.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(57, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(73, 15)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Categoria:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblColoreAccessorio
        '
        Me.lblColoreAccessorio.BackColor = System.Drawing.Color.White
        Me.lblColoreAccessorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreAccessorio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColoreAccessorio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblColoreAccessorio.Location = New System.Drawing.Point(136, 101)
        Me.lblColoreAccessorio.Name = "lblColoreAccessorio"
        Me.lblColoreAccessorio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColoreAccessorio.Size = New System.Drawing.Size(73, 29)
        Me.lblColoreAccessorio.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(77, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(53, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Colore:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_freccia_1
        '
        Me._freccia_1.Image = CType(resources.GetObject("_freccia_1.Image"), System.Drawing.Image)
        Me._freccia_1.Location = New System.Drawing.Point(240, 20)
        Me._freccia_1.Name = "_freccia_1"
        Me._freccia_1.Size = New System.Drawing.Size(23, 23)
        Me._freccia_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._freccia_1.TabIndex = 63
        Me._freccia_1.TabStop = False
        '
        '_freccia_0
        '
        Me._freccia_0.Image = CType(resources.GetObject("_freccia_0.Image"), System.Drawing.Image)
        Me._freccia_0.Location = New System.Drawing.Point(214, 20)
        Me._freccia_0.Name = "_freccia_0"
        Me._freccia_0.Size = New System.Drawing.Size(23, 23)
        Me._freccia_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._freccia_0.TabIndex = 64
        Me._freccia_0.TabStop = False
        '
        'lblSettore
        '
        Me.lblSettore.AutoSize = True
        Me.lblSettore.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSettore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSettore.Location = New System.Drawing.Point(43, 50)
        Me.lblSettore.Name = "lblSettore"
        Me.lblSettore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSettore.Size = New System.Drawing.Size(87, 15)
        Me.lblSettore.TabIndex = 5
        Me.lblSettore.Text = "Descrizione:"
        Me.lblSettore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(75, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Codice:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'msAccessori
        '
        Me.msAccessori.AllowUserToAddRows = False
        Me.msAccessori.AllowUserToDeleteRows = False
        Me.msAccessori.AllowUserToResizeRows = False
        Me.msAccessori.BackgroundColor = System.Drawing.Color.White
        Me.msAccessori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msAccessori.Location = New System.Drawing.Point(6, 43)
        Me.msAccessori.MultiSelect = False
        Me.msAccessori.Name = "msAccessori"
        Me.msAccessori.ReadOnly = True
        Me.msAccessori.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.msAccessori.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.msAccessori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.msAccessori.Size = New System.Drawing.Size(958, 259)
        Me.msAccessori.TabIndex = 145
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(994, 54)
        Me.Toolbar1.TabIndex = 22
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.ImageIndex = 0
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(90, 51)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo articolo"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.ImageIndex = 2
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(95, 51)
        Me._Toolbar1_Button3.Tag = "salva"
        Me._Toolbar1_Button3.Text = "Salva modifiche"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.ImageIndex = 3
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(109, 51)
        Me._Toolbar1_Button4.Tag = "annulla"
        Me._Toolbar1_Button4.Text = "Annulla modifiche"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.ImageIndex = 4
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(93, 51)
        Me._Toolbar1_Button5.Tag = "elimina"
        Me._Toolbar1_Button5.Text = "Elimina articolo"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.ImageIndex = 5
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(88, 51)
        Me._Toolbar1_Button6.Tag = "chiudi"
        Me._Toolbar1_Button6.Text = "Chiudi finestra"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'imgFileAnteprima
        '
        Me.imgFileAnteprima.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgFileAnteprima.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgFileAnteprima.TransparentColor = System.Drawing.Color.Transparent
        '
        'fraDettagli
        '
        Me.fraDettagli.Controls.Add(Me.Label5)
        Me.fraDettagli.Controls.Add(Me.txtMaxOccupanti)
        Me.fraDettagli.Controls.Add(Me.Label7)
        Me.fraDettagli.Controls.Add(Me.Label3)
        Me.fraDettagli.Controls.Add(Me.cmbAccessorio)
        Me.fraDettagli.Controls.Add(Me._cmdRicercaNuovo_1)
        Me.fraDettagli.Controls.Add(Me._cmdRicercaModifica_1)
        Me.fraDettagli.Controls.Add(Me._cmdSceltaAggiorna_1)
        Me.fraDettagli.Controls.Add(Me.GroupBox4)
        Me.fraDettagli.Controls.Add(Me.GroupBox1)
        Me.fraDettagli.Controls.Add(Me.Label2)
        Me.fraDettagli.Controls.Add(Me.lblSettore)
        Me.fraDettagli.Controls.Add(Me._freccia_0)
        Me.fraDettagli.Controls.Add(Me.txtcodice)
        Me.fraDettagli.Controls.Add(Me._freccia_1)
        Me.fraDettagli.Controls.Add(Me.cmbCategoria)
        Me.fraDettagli.Controls.Add(Me.Label1)
        Me.fraDettagli.Controls.Add(Me.Label17)
        Me.fraDettagli.Controls.Add(Me.lblColoreAccessorio)
        Me.fraDettagli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDettagli.Location = New System.Drawing.Point(12, 68)
        Me.fraDettagli.Name = "fraDettagli"
        Me.fraDettagli.Size = New System.Drawing.Size(970, 274)
        Me.fraDettagli.TabIndex = 23
        Me.fraDettagli.TabStop = False
        Me.fraDettagli.Text = "Dettagli articolo:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(211, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(152, 13)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "(click sul colore per modificare)"
        '
        'txtMaxOccupanti
        '
        Me.txtMaxOccupanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxOccupanti.Location = New System.Drawing.Point(136, 133)
        Me.txtMaxOccupanti.Name = "txtMaxOccupanti"
        Me.txtMaxOccupanti.Size = New System.Drawing.Size(73, 26)
        Me.txtMaxOccupanti.TabIndex = 76
        Me.txtMaxOccupanti.Text = "1"
        Me.txtMaxOccupanti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(12, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(120, 30)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Numero massimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "occupanti:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "(per disegno sulla mappa)"
        '
        'cmbAccessorio
        '
        Me.cmbAccessorio.Location = New System.Drawing.Point(136, 47)
        Me.cmbAccessorio.Name = "cmbAccessorio"
        Me.cmbAccessorio.Size = New System.Drawing.Size(278, 21)
        Me.cmbAccessorio.TabIndex = 73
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
        Me._cmdRicercaNuovo_1.Location = New System.Drawing.Point(419, 74)
        Me._cmdRicercaNuovo_1.Name = "_cmdRicercaNuovo_1"
        Me._cmdRicercaNuovo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaNuovo_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdRicercaNuovo_1.TabIndex = 71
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
        Me._cmdRicercaModifica_1.Location = New System.Drawing.Point(452, 74)
        Me._cmdRicercaModifica_1.Name = "_cmdRicercaModifica_1"
        Me._cmdRicercaModifica_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRicercaModifica_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdRicercaModifica_1.TabIndex = 72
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
        Me._cmdSceltaAggiorna_1.Location = New System.Drawing.Point(386, 74)
        Me._cmdSceltaAggiorna_1.Name = "_cmdSceltaAggiorna_1"
        Me._cmdSceltaAggiorna_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaAggiorna_1.Size = New System.Drawing.Size(34, 25)
        Me._cmdSceltaAggiorna_1.TabIndex = 70
        Me._cmdSceltaAggiorna_1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.fraIcone)
        Me.GroupBox4.Controls.Add(Me.chkUtilizzaIcona)
        Me.GroupBox4.Location = New System.Drawing.Point(501, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(463, 256)
        Me.GroupBox4.TabIndex = 69
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnAggiorna)
        Me.GroupBox5.Controls.Add(Me.msAccessori)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 348)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(970, 308)
        Me.GroupBox5.TabIndex = 24
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Articoli inseriti nell'archivio:"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.SystemColors.Control
        Me.btnAggiorna.BackgroundImage = CType(resources.GetObject("btnAggiorna.BackgroundImage"), System.Drawing.Image)
        Me.btnAggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAggiorna.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAggiorna.Location = New System.Drawing.Point(830, 0)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAggiorna.Size = New System.Drawing.Size(134, 37)
        Me.btnAggiorna.TabIndex = 146
        Me.btnAggiorna.Text = "Aggiorna lista"
        Me.btnAggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiorna.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'fraIconeUsate
        '
        Me.fraIconeUsate.Controls.Add(Me.cmdSceltaAnnulla)
        Me.fraIconeUsate.Controls.Add(Me.cmdSceltaConferma)
        Me.fraIconeUsate.Controls.Add(Me.lstFile)
        Me.fraIconeUsate.Controls.Add(Me.lblIconaSelezionata)
        Me.fraIconeUsate.Controls.Add(Me.txtAccessorioAssociato)
        Me.fraIconeUsate.Controls.Add(Me.Label14)
        Me.fraIconeUsate.Controls.Add(Me.imgAnteprimaIconaUsata)
        Me.fraIconeUsate.Controls.Add(Me.Label15)
        Me.fraIconeUsate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIconeUsate.Location = New System.Drawing.Point(12, 348)
        Me.fraIconeUsate.Name = "fraIconeUsate"
        Me.fraIconeUsate.Size = New System.Drawing.Size(970, 308)
        Me.fraIconeUsate.TabIndex = 146
        Me.fraIconeUsate.TabStop = False
        Me.fraIconeUsate.Text = "Seleziona dalla lista un'icona già usata in precedenza:"
        Me.fraIconeUsate.Visible = False
        '
        'cmdSceltaAnnulla
        '
        Me.cmdSceltaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaAnnulla.Image = CType(resources.GetObject("cmdSceltaAnnulla.Image"), System.Drawing.Image)
        Me.cmdSceltaAnnulla.Location = New System.Drawing.Point(716, 50)
        Me.cmdSceltaAnnulla.Name = "cmdSceltaAnnulla"
        Me.cmdSceltaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaAnnulla.Size = New System.Drawing.Size(243, 30)
        Me.cmdSceltaAnnulla.TabIndex = 32
        Me.cmdSceltaAnnulla.Text = "Annulla selezione"
        Me.cmdSceltaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaAnnulla.UseVisualStyleBackColor = True
        '
        'cmdSceltaConferma
        '
        Me.cmdSceltaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaConferma.Image = CType(resources.GetObject("cmdSceltaConferma.Image"), System.Drawing.Image)
        Me.cmdSceltaConferma.Location = New System.Drawing.Point(716, 21)
        Me.cmdSceltaConferma.Name = "cmdSceltaConferma"
        Me.cmdSceltaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaConferma.Size = New System.Drawing.Size(243, 30)
        Me.cmdSceltaConferma.TabIndex = 31
        Me.cmdSceltaConferma.Text = "Conferma icona selezionata"
        Me.cmdSceltaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaConferma.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(377, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(103, 36)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "(Non disegnabile sulla mappa)"
        '
        'frmArticoliPrenotazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 668)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.fraDettagli)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.fraIconeUsate)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticoliPrenotazione"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVIO ARTICOLI DISPONIBILI PER I LISTINI"
        CType(Me.imgAnteprimaIconaUsata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me._imgMano_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraIcone.ResumeLayout(False)
        Me.fraIcone.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me._imgAttuale_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSelezionata_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me._imgAttuale_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSelezionata_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me._imgAttuale_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSelezionata_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me._imgAttuale_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSelezionata_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._freccia_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._freccia_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msAccessori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.fraDettagli.ResumeLayout(False)
        Me.fraDettagli.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.fraIconeUsate.ResumeLayout(False)
        Me.fraIconeUsate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
