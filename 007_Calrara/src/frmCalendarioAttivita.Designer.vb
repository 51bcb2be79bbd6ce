<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCalendarioAttivita
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgOrd As System.Windows.Forms.ImageList
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _cmdSceltaOperazione_2 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaOperazione_0 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaOperazione_1 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_3 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_0 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_1 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_2 As System.Windows.Forms.Button
    Public WithEvents _optCoSp_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optCoSp_0 As System.Windows.Forms.RadioButton
    Public WithEvents _chkGiorno_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_7 As System.Windows.Forms.CheckBox
    Public WithEvents _imgCoSp_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgCoSp_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_6 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_5 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_4 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_3 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_2 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_7 As System.Windows.Forms.PictureBox
    Public WithEvents msCalendario As System.Windows.Forms.DataGridView
    Public WithEvents cmbAttivita As fgen.clsMyCombo
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalendarioAttivita))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.imgOrd = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me._cmdSceltaOperazione_2 = New System.Windows.Forms.Button()
        Me._cmdSceltaOperazione_0 = New System.Windows.Forms.Button()
        Me._cmdSceltaOperazione_1 = New System.Windows.Forms.Button()
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_3 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_0 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_1 = New System.Windows.Forms.Button()
        Me._cmdCheckOperazione_2 = New System.Windows.Forms.Button()
        Me._optCoSp_1 = New System.Windows.Forms.RadioButton()
        Me._optCoSp_0 = New System.Windows.Forms.RadioButton()
        Me._chkGiorno_1 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_2 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_3 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_4 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_5 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_6 = New System.Windows.Forms.CheckBox()
        Me._chkGiorno_7 = New System.Windows.Forms.CheckBox()
        Me._imgCoSp_1 = New System.Windows.Forms.PictureBox()
        Me._imgCoSp_0 = New System.Windows.Forms.PictureBox()
        Me._imgMano_6 = New System.Windows.Forms.PictureBox()
        Me._imgMano_5 = New System.Windows.Forms.PictureBox()
        Me._imgMano_4 = New System.Windows.Forms.PictureBox()
        Me._imgMano_3 = New System.Windows.Forms.PictureBox()
        Me._imgMano_2 = New System.Windows.Forms.PictureBox()
        Me._imgMano_1 = New System.Windows.Forms.PictureBox()
        Me._imgMano_7 = New System.Windows.Forms.PictureBox()
        Me.msCalendario = New System.Windows.Forms.DataGridView()
        Me.cmbAttivita = New fgen.clsMyCombo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCalendario = New fgen.clsMyCombo()
        Me.fraAttivita = New System.Windows.Forms.Panel()
        Me.lblDalle = New System.Windows.Forms.Label()
        Me.lblAlle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnRicercaCambiaOrario = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.btnRicercaAnnulla = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cmbGiorno = New fgen.clsMyCombo()
        Me.Toolbar1.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgCoSp_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgCoSp_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgMano_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAttivita.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7})
        Me.Toolbar1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(984, 54)
        Me.Toolbar1.TabIndex = 3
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
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.ImageIndex = 0
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(105, 51)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo calendario"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.ImageIndex = 2
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(96, 51)
        Me._Toolbar1_Button3.Tag = "salva"
        Me._Toolbar1_Button3.Text = "Salva calendario"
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
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(108, 51)
        Me._Toolbar1_Button5.Tag = "elimina"
        Me._Toolbar1_Button5.Text = "Elimina calendario"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.ImageIndex = 6
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(148, 51)
        Me._Toolbar1_Button6.Tag = "stampa"
        Me._Toolbar1_Button6.Text = "Stampa calendario attività"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.ImageIndex = 5
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(46, 51)
        Me._Toolbar1_Button7.Tag = "chiudi"
        Me._Toolbar1_Button7.Text = "Chiudi"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(19, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(197, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Seleziona calendario settimanale:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgOrd
        '
        Me.imgOrd.ImageStream = CType(resources.GetObject("imgOrd.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgOrd.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgOrd.Images.SetKeyName(0, "")
        Me.imgOrd.Images.SetKeyName(1, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(10, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 144
        Me.Label1.Text = "Calendario per il giorno:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grid
        '
        Me.grid.Location = New System.Drawing.Point(785, 55)
        Me.grid.Name = "grid"
        Me.grid.Size = New System.Drawing.Size(125, 73)
        Me.grid.TabIndex = 142
        Me.grid.Visible = False
        '
        '_cmdSceltaOperazione_2
        '
        Me._cmdSceltaOperazione_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaOperazione_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaOperazione_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaOperazione_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaOperazione_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaOperazione_2.Location = New System.Drawing.Point(13, 321)
        Me._cmdSceltaOperazione_2.Name = "_cmdSceltaOperazione_2"
        Me._cmdSceltaOperazione_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaOperazione_2.Size = New System.Drawing.Size(172, 31)
        Me._cmdSceltaOperazione_2.TabIndex = 16
        Me._cmdSceltaOperazione_2.Text = "Rimuovi selezionato"
        Me._cmdSceltaOperazione_2.UseVisualStyleBackColor = True
        '
        '_cmdSceltaOperazione_0
        '
        Me._cmdSceltaOperazione_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaOperazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaOperazione_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaOperazione_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaOperazione_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaOperazione_0.Location = New System.Drawing.Point(13, 261)
        Me._cmdSceltaOperazione_0.Name = "_cmdSceltaOperazione_0"
        Me._cmdSceltaOperazione_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaOperazione_0.Size = New System.Drawing.Size(172, 31)
        Me._cmdSceltaOperazione_0.TabIndex = 14
        Me._cmdSceltaOperazione_0.Text = "Aggiungi attività/corso"
        Me._cmdSceltaOperazione_0.UseVisualStyleBackColor = True
        '
        '_cmdSceltaOperazione_1
        '
        Me._cmdSceltaOperazione_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaOperazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaOperazione_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaOperazione_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaOperazione_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaOperazione_1.Location = New System.Drawing.Point(13, 291)
        Me._cmdSceltaOperazione_1.Name = "_cmdSceltaOperazione_1"
        Me._cmdSceltaOperazione_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaOperazione_1.Size = New System.Drawing.Size(172, 31)
        Me._cmdSceltaOperazione_1.TabIndex = 15
        Me._cmdSceltaOperazione_1.Text = "Modifica selezionato"
        Me._cmdSceltaOperazione_1.UseVisualStyleBackColor = True
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = My.Resources.Resources.vuoto
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(375, 23)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(112, 48)
        Me.cmdRicercaConferma.TabIndex = 31
        Me.cmdRicercaConferma.Text = "Conferma"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_3
        '
        Me._cmdCheckOperazione_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckOperazione_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_3.Location = New System.Drawing.Point(486, 135)
        Me._cmdCheckOperazione_3.Name = "_cmdCheckOperazione_3"
        Me._cmdCheckOperazione_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_3.Size = New System.Drawing.Size(112, 52)
        Me._cmdCheckOperazione_3.TabIndex = 30
        Me._cmdCheckOperazione_3.Text = "Giorni dispari"
        Me._cmdCheckOperazione_3.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_0
        '
        Me._cmdCheckOperazione_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckOperazione_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_0.Location = New System.Drawing.Point(486, 84)
        Me._cmdCheckOperazione_0.Name = "_cmdCheckOperazione_0"
        Me._cmdCheckOperazione_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_0.Size = New System.Drawing.Size(112, 52)
        Me._cmdCheckOperazione_0.TabIndex = 27
        Me._cmdCheckOperazione_0.Text = "Nessuno"
        Me._cmdCheckOperazione_0.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_1
        '
        Me._cmdCheckOperazione_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckOperazione_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_1.Location = New System.Drawing.Point(375, 84)
        Me._cmdCheckOperazione_1.Name = "_cmdCheckOperazione_1"
        Me._cmdCheckOperazione_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_1.Size = New System.Drawing.Size(112, 52)
        Me._cmdCheckOperazione_1.TabIndex = 28
        Me._cmdCheckOperazione_1.Text = "Seleziona tutti"
        Me._cmdCheckOperazione_1.UseVisualStyleBackColor = True
        '
        '_cmdCheckOperazione_2
        '
        Me._cmdCheckOperazione_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckOperazione_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckOperazione_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckOperazione_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckOperazione_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckOperazione_2.Location = New System.Drawing.Point(375, 135)
        Me._cmdCheckOperazione_2.Name = "_cmdCheckOperazione_2"
        Me._cmdCheckOperazione_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckOperazione_2.Size = New System.Drawing.Size(112, 52)
        Me._cmdCheckOperazione_2.TabIndex = 29
        Me._cmdCheckOperazione_2.Text = "Giorni pari"
        Me._cmdCheckOperazione_2.UseVisualStyleBackColor = True
        '
        '_optCoSp_1
        '
        Me._optCoSp_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCoSp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCoSp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCoSp_1.Location = New System.Drawing.Point(232, 27)
        Me._optCoSp_1.Name = "_optCoSp_1"
        Me._optCoSp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCoSp_1.Size = New System.Drawing.Size(121, 43)
        Me._optCoSp_1.TabIndex = 19
        Me._optCoSp_1.TabStop = True
        Me._optCoSp_1.Text = "SPOSTA IN..."
        Me._optCoSp_1.UseVisualStyleBackColor = False
        '
        '_optCoSp_0
        '
        Me._optCoSp_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCoSp_0.Checked = True
        Me._optCoSp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCoSp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCoSp_0.Location = New System.Drawing.Point(58, 27)
        Me._optCoSp_0.Name = "_optCoSp_0"
        Me._optCoSp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCoSp_0.Size = New System.Drawing.Size(110, 43)
        Me._optCoSp_0.TabIndex = 18
        Me._optCoSp_0.TabStop = True
        Me._optCoSp_0.Text = "COPIA IN..."
        Me._optCoSp_0.UseVisualStyleBackColor = False
        '
        '_chkGiorno_1
        '
        Me._chkGiorno_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_1.Location = New System.Drawing.Point(58, 84)
        Me._chkGiorno_1.Name = "_chkGiorno_1"
        Me._chkGiorno_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_1.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_1.TabIndex = 20
        Me._chkGiorno_1.Text = "LUNEDI'"
        Me._chkGiorno_1.UseVisualStyleBackColor = False
        '
        '_chkGiorno_2
        '
        Me._chkGiorno_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_2.Location = New System.Drawing.Point(58, 112)
        Me._chkGiorno_2.Name = "_chkGiorno_2"
        Me._chkGiorno_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_2.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_2.TabIndex = 21
        Me._chkGiorno_2.Text = "MARTEDI'"
        Me._chkGiorno_2.UseVisualStyleBackColor = False
        '
        '_chkGiorno_3
        '
        Me._chkGiorno_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_3.Location = New System.Drawing.Point(58, 140)
        Me._chkGiorno_3.Name = "_chkGiorno_3"
        Me._chkGiorno_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_3.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_3.TabIndex = 22
        Me._chkGiorno_3.Text = "MERCOLEDI'"
        Me._chkGiorno_3.UseVisualStyleBackColor = False
        '
        '_chkGiorno_4
        '
        Me._chkGiorno_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_4.Location = New System.Drawing.Point(58, 169)
        Me._chkGiorno_4.Name = "_chkGiorno_4"
        Me._chkGiorno_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_4.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_4.TabIndex = 23
        Me._chkGiorno_4.Text = "GIOVEDI'"
        Me._chkGiorno_4.UseVisualStyleBackColor = False
        '
        '_chkGiorno_5
        '
        Me._chkGiorno_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_5.Location = New System.Drawing.Point(232, 84)
        Me._chkGiorno_5.Name = "_chkGiorno_5"
        Me._chkGiorno_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_5.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_5.TabIndex = 24
        Me._chkGiorno_5.Text = "VENERDI'"
        Me._chkGiorno_5.UseVisualStyleBackColor = False
        '
        '_chkGiorno_6
        '
        Me._chkGiorno_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_6.Location = New System.Drawing.Point(232, 112)
        Me._chkGiorno_6.Name = "_chkGiorno_6"
        Me._chkGiorno_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_6.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_6.TabIndex = 25
        Me._chkGiorno_6.Text = "SABATO"
        Me._chkGiorno_6.UseVisualStyleBackColor = False
        '
        '_chkGiorno_7
        '
        Me._chkGiorno_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkGiorno_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGiorno_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGiorno_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkGiorno_7.Location = New System.Drawing.Point(232, 141)
        Me._chkGiorno_7.Name = "_chkGiorno_7"
        Me._chkGiorno_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGiorno_7.Size = New System.Drawing.Size(101, 25)
        Me._chkGiorno_7.TabIndex = 26
        Me._chkGiorno_7.Text = "DOMENICA"
        Me._chkGiorno_7.UseVisualStyleBackColor = False
        '
        '_imgCoSp_1
        '
        Me._imgCoSp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgCoSp_1.Location = New System.Drawing.Point(196, 37)
        Me._imgCoSp_1.Name = "_imgCoSp_1"
        Me._imgCoSp_1.Size = New System.Drawing.Size(25, 25)
        Me._imgCoSp_1.TabIndex = 46
        Me._imgCoSp_1.TabStop = False
        Me._imgCoSp_1.Visible = False
        '
        '_imgCoSp_0
        '
        Me._imgCoSp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgCoSp_0.Location = New System.Drawing.Point(22, 35)
        Me._imgCoSp_0.Name = "_imgCoSp_0"
        Me._imgCoSp_0.Size = New System.Drawing.Size(25, 25)
        Me._imgCoSp_0.TabIndex = 47
        Me._imgCoSp_0.TabStop = False
        Me._imgCoSp_0.Visible = False
        '
        '_imgMano_6
        '
        Me._imgMano_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_6.Location = New System.Drawing.Point(196, 114)
        Me._imgMano_6.Name = "_imgMano_6"
        Me._imgMano_6.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_6.TabIndex = 48
        Me._imgMano_6.TabStop = False
        Me._imgMano_6.Visible = False
        '
        '_imgMano_5
        '
        Me._imgMano_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_5.Location = New System.Drawing.Point(196, 85)
        Me._imgMano_5.Name = "_imgMano_5"
        Me._imgMano_5.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_5.TabIndex = 49
        Me._imgMano_5.TabStop = False
        Me._imgMano_5.Visible = False
        '
        '_imgMano_4
        '
        Me._imgMano_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_4.Location = New System.Drawing.Point(22, 170)
        Me._imgMano_4.Name = "_imgMano_4"
        Me._imgMano_4.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_4.TabIndex = 50
        Me._imgMano_4.TabStop = False
        Me._imgMano_4.Visible = False
        '
        '_imgMano_3
        '
        Me._imgMano_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_3.Location = New System.Drawing.Point(22, 141)
        Me._imgMano_3.Name = "_imgMano_3"
        Me._imgMano_3.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_3.TabIndex = 51
        Me._imgMano_3.TabStop = False
        Me._imgMano_3.Visible = False
        '
        '_imgMano_2
        '
        Me._imgMano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_2.Location = New System.Drawing.Point(22, 112)
        Me._imgMano_2.Name = "_imgMano_2"
        Me._imgMano_2.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_2.TabIndex = 52
        Me._imgMano_2.TabStop = False
        Me._imgMano_2.Visible = False
        '
        '_imgMano_1
        '
        Me._imgMano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_1.Location = New System.Drawing.Point(22, 84)
        Me._imgMano_1.Name = "_imgMano_1"
        Me._imgMano_1.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_1.TabIndex = 53
        Me._imgMano_1.TabStop = False
        Me._imgMano_1.Visible = False
        '
        '_imgMano_7
        '
        Me._imgMano_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgMano_7.Location = New System.Drawing.Point(196, 143)
        Me._imgMano_7.Name = "_imgMano_7"
        Me._imgMano_7.Size = New System.Drawing.Size(25, 25)
        Me._imgMano_7.TabIndex = 54
        Me._imgMano_7.TabStop = False
        Me._imgMano_7.Visible = False
        '
        'msCalendario
        '
        Me.msCalendario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msCalendario.Location = New System.Drawing.Point(222, 74)
        Me.msCalendario.Name = "msCalendario"
        Me.msCalendario.Size = New System.Drawing.Size(748, 302)
        Me.msCalendario.TabIndex = 3
        '
        'cmbAttivita
        '
        Me.cmbAttivita.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbAttivita.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAttivita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttivita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttivita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAttivita.Location = New System.Drawing.Point(13, 221)
        Me.cmbAttivita.Name = "cmbAttivita"
        Me.cmbAttivita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAttivita.Size = New System.Drawing.Size(172, 21)
        Me.cmbAttivita.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(10, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Attività / Corso:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCalendario
        '
        Me.cmbCalendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCalendario.FormattingEnabled = True
        Me.cmbCalendario.Location = New System.Drawing.Point(222, 80)
        Me.cmbCalendario.Name = "cmbCalendario"
        Me.cmbCalendario.Size = New System.Drawing.Size(264, 21)
        Me.cmbCalendario.TabIndex = 148
        '
        'fraAttivita
        '
        Me.fraAttivita.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraAttivita.Controls.Add(Me.lblDalle)
        Me.fraAttivita.Controls.Add(Me.lblAlle)
        Me.fraAttivita.Controls.Add(Me.Label2)
        Me.fraAttivita.Controls.Add(Me.Label3)
        Me.fraAttivita.Controls.Add(Me.btnRicercaCambiaOrario)
        Me.fraAttivita.Controls.Add(Me.Frame3)
        Me.fraAttivita.Controls.Add(Me.ToolStrip1)
        Me.fraAttivita.Controls.Add(Me.Label1)
        Me.fraAttivita.Controls.Add(Me._cmdSceltaOperazione_2)
        Me.fraAttivita.Controls.Add(Me._cmdSceltaOperazione_0)
        Me.fraAttivita.Controls.Add(Me._cmdSceltaOperazione_1)
        Me.fraAttivita.Controls.Add(Me.msCalendario)
        Me.fraAttivita.Controls.Add(Me.cmbGiorno)
        Me.fraAttivita.Controls.Add(Me.Label4)
        Me.fraAttivita.Controls.Add(Me.cmbAttivita)
        Me.fraAttivita.Location = New System.Drawing.Point(0, 130)
        Me.fraAttivita.Name = "fraAttivita"
        Me.fraAttivita.Size = New System.Drawing.Size(984, 390)
        Me.fraAttivita.TabIndex = 147
        '
        'lblDalle
        '
        Me.lblDalle.AutoSize = True
        Me.lblDalle.BackColor = System.Drawing.Color.Transparent
        Me.lblDalle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDalle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDalle.ForeColor = System.Drawing.Color.Red
        Me.lblDalle.Location = New System.Drawing.Point(10, 155)
        Me.lblDalle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDalle.Name = "lblDalle"
        Me.lblDalle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDalle.Size = New System.Drawing.Size(14, 16)
        Me.lblDalle.TabIndex = 150
        Me.lblDalle.Text = "-"
        Me.lblDalle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlle
        '
        Me.lblAlle.AutoSize = True
        Me.lblAlle.BackColor = System.Drawing.Color.Transparent
        Me.lblAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlle.ForeColor = System.Drawing.Color.Red
        Me.lblAlle.Location = New System.Drawing.Point(66, 155)
        Me.lblAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlle.Name = "lblAlle"
        Me.lblAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlle.Size = New System.Drawing.Size(14, 16)
        Me.lblAlle.TabIndex = 151
        Me.lblAlle.Text = "-"
        Me.lblAlle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(10, 138)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "Dalle"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(66, 138)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 148
        Me.Label3.Text = "Alle"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRicercaCambiaOrario
        '
        Me.btnRicercaCambiaOrario.BackColor = System.Drawing.SystemColors.Control
        Me.btnRicercaCambiaOrario.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaCambiaOrario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambiaOrario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambiaOrario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaCambiaOrario.Location = New System.Drawing.Point(117, 148)
        Me.btnRicercaCambiaOrario.Name = "btnRicercaCambiaOrario"
        Me.btnRicercaCambiaOrario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaCambiaOrario.Size = New System.Drawing.Size(68, 31)
        Me.btnRicercaCambiaOrario.TabIndex = 147
        Me.btnRicercaCambiaOrario.Text = "Cambia"
        Me.btnRicercaCambiaOrario.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.btnRicercaAnnulla)
        Me.Frame3.Controls.Add(Me.cmdRicercaConferma)
        Me.Frame3.Controls.Add(Me._imgCoSp_0)
        Me.Frame3.Controls.Add(Me._cmdCheckOperazione_3)
        Me.Frame3.Controls.Add(Me._imgMano_7)
        Me.Frame3.Controls.Add(Me._cmdCheckOperazione_0)
        Me.Frame3.Controls.Add(Me._imgMano_1)
        Me.Frame3.Controls.Add(Me._cmdCheckOperazione_1)
        Me.Frame3.Controls.Add(Me._imgMano_2)
        Me.Frame3.Controls.Add(Me._cmdCheckOperazione_2)
        Me.Frame3.Controls.Add(Me._imgMano_3)
        Me.Frame3.Controls.Add(Me._optCoSp_1)
        Me.Frame3.Controls.Add(Me._imgMano_4)
        Me.Frame3.Controls.Add(Me._optCoSp_0)
        Me.Frame3.Controls.Add(Me._imgMano_5)
        Me.Frame3.Controls.Add(Me._chkGiorno_1)
        Me.Frame3.Controls.Add(Me._imgMano_6)
        Me.Frame3.Controls.Add(Me._chkGiorno_2)
        Me.Frame3.Controls.Add(Me._imgCoSp_1)
        Me.Frame3.Controls.Add(Me._chkGiorno_3)
        Me.Frame3.Controls.Add(Me._chkGiorno_7)
        Me.Frame3.Controls.Add(Me._chkGiorno_4)
        Me.Frame3.Controls.Add(Me._chkGiorno_6)
        Me.Frame3.Controls.Add(Me._chkGiorno_5)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.Location = New System.Drawing.Point(297, 124)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(613, 212)
        Me.Frame3.TabIndex = 145
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Copia / Sposta attività nei giorni selezionati:"
        '
        'btnRicercaAnnulla
        '
        Me.btnRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.btnRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaAnnulla.Image = My.Resources.Resources.vuoto
        Me.btnRicercaAnnulla.Location = New System.Drawing.Point(486, 23)
        Me.btnRicercaAnnulla.Name = "btnRicercaAnnulla"
        Me.btnRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaAnnulla.Size = New System.Drawing.Size(112, 48)
        Me.btnRicercaAnnulla.TabIndex = 55
        Me.btnRicercaAnnulla.Text = "Annulla"
        Me.btnRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageList = Me.imgTool
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton1})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 54)
        Me.ToolStrip1.TabIndex = 146
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.ImageIndex = 2
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(134, 51)
        Me.ToolStripButton12.Tag = "salva"
        Me.ToolStripButton12.Text = "Salva attività del giorno"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.ImageIndex = 3
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(109, 51)
        Me.ToolStripButton13.Tag = "annulla"
        Me.ToolStripButton13.Text = "Annulla modifiche"
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.ImageIndex = 4
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(146, 51)
        Me.ToolStripButton14.Tag = "elimina"
        Me.ToolStripButton14.Text = "Elimina attività del giorno"
        Me.ToolStripButton14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(147, 51)
        Me.ToolStripButton15.Tag = "stampa"
        Me.ToolStripButton15.Text = "Stampa attività del giorno"
        Me.ToolStripButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(178, 51)
        Me.ToolStripButton1.Tag = "sposta"
        Me.ToolStripButton1.Text = "Copia/Sposta attività del giorno"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmbGiorno
        '
        Me.cmbGiorno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGiorno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGiorno.FormattingEnabled = True
        Me.cmbGiorno.Items.AddRange(New Object() {"Lunedì", "Martedì", "Mercoledì", "Giovedì", "Venerdì", "Sabato", "Domenica"})
        Me.cmbGiorno.Location = New System.Drawing.Point(13, 90)
        Me.cmbGiorno.Name = "cmbGiorno"
        Me.cmbGiorno.Size = New System.Drawing.Size(172, 21)
        Me.cmbGiorno.TabIndex = 143
        '
        'frmCalendarioAttivita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 518)
        Me.Controls.Add(Me.cmbCalendario)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.fraAttivita)
        Me.Controls.Add(Me.grid)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(136, 232)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalendarioAttivita"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CALENDARIO SETTIMANALE DELLE ATTIVITA'"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgCoSp_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgCoSp_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgMano_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAttivita.ResumeLayout(False)
        Me.fraAttivita.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbGiorno As fgen.clsMyCombo
    Public WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents Frame3 As GroupBox
    Public WithEvents ToolStrip1 As ToolStrip
    Public WithEvents ToolStripButton12 As ToolStripButton
    Public WithEvents ToolStripButton13 As ToolStripButton
    Public WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents fraAttivita As Panel
    Friend WithEvents cmbCalendario As fgen.clsMyCombo
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Public WithEvents btnRicercaAnnulla As Button
    Public WithEvents btnRicercaCambiaOrario As Button
    Public WithEvents lblDalle As Label
    Public WithEvents lblAlle As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label3 As Label
End Class
