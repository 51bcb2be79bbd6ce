<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElencoAlloggiati
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmElencoAlloggiati))
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CreaEliminaSchedePSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStampaSchede = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripCreaFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me.chkSelTutti = New System.Windows.Forms.CheckBox()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdAnnullaOUT = New System.Windows.Forms.Button()
        Me.cmdAnnullaIN = New System.Windows.Forms.Button()
        Me.lstAlloggiati = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.dtPeriodo = New System.Windows.Forms.DateTimePicker()
        Me.txtCittadinanza = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoAlloggiato = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Toolbar1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSplitButton1, Me.ToolStripButton1, Me._Toolbar1_Button7})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(990, 54)
        Me.Toolbar1.TabIndex = 117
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
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.ImageIndex = 6
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(60, 51)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.ImageIndex = 8
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(84, 51)
        Me._Toolbar1_Button2.Tag = "ricerca"
        Me._Toolbar1_Button2.Text = "Schede clienti"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(59, 51)
        Me.ToolStripButton2.Tag = "checkin"
        Me.ToolStripButton2.Text = "Check IN"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(71, 51)
        Me.ToolStripButton3.Tag = "checkout"
        Me.ToolStripButton3.Text = "Check OUT"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaEliminaSchedePSToolStripMenuItem, Me.ToolStripStampaSchede, Me.ToolStripCreaFile})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(74, 51)
        Me.ToolStripSplitButton1.Text = "Schede PS"
        Me.ToolStripSplitButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CreaEliminaSchedePSToolStripMenuItem
        '
        Me.CreaEliminaSchedePSToolStripMenuItem.Image = CType(resources.GetObject("CreaEliminaSchedePSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaEliminaSchedePSToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CreaEliminaSchedePSToolStripMenuItem.Name = "CreaEliminaSchedePSToolStripMenuItem"
        Me.CreaEliminaSchedePSToolStripMenuItem.Size = New System.Drawing.Size(293, 38)
        Me.CreaEliminaSchedePSToolStripMenuItem.Tag = "creaschede"
        Me.CreaEliminaSchedePSToolStripMenuItem.Text = "Crea / Elimina schede PS per stampa"
        '
        'ToolStripStampaSchede
        '
        Me.ToolStripStampaSchede.Image = CType(resources.GetObject("ToolStripStampaSchede.Image"), System.Drawing.Image)
        Me.ToolStripStampaSchede.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStampaSchede.Name = "ToolStripStampaSchede"
        Me.ToolStripStampaSchede.Size = New System.Drawing.Size(293, 38)
        Me.ToolStripStampaSchede.Tag = "stampaschede"
        Me.ToolStripStampaSchede.Text = "Stampa schede PS"
        '
        'ToolStripCreaFile
        '
        Me.ToolStripCreaFile.Image = CType(resources.GetObject("ToolStripCreaFile.Image"), System.Drawing.Image)
        Me.ToolStripCreaFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripCreaFile.Name = "ToolStripCreaFile"
        Me.ToolStripCreaFile.Size = New System.Drawing.Size(293, 38)
        Me.ToolStripCreaFile.Tag = "creafile"
        Me.ToolStripCreaFile.Text = "Crea file alloggiati per invio telematico"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(87, 51)
        Me.ToolStripButton1.Tag = "istat"
        Me.ToolStripButton1.Text = "Modulo ISTAT"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'chkSelTutti
        '
        Me.chkSelTutti.AutoSize = True
        Me.chkSelTutti.BackColor = System.Drawing.Color.Transparent
        Me.chkSelTutti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTutti.Location = New System.Drawing.Point(7, 378)
        Me.chkSelTutti.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelTutti.Name = "chkSelTutti"
        Me.chkSelTutti.Size = New System.Drawing.Size(103, 19)
        Me.chkSelTutti.TabIndex = 116
        Me.chkSelTutti.Text = "Seleziona tutti"
        Me.chkSelTutti.UseVisualStyleBackColor = False
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.Transparent
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(896, 378)
        Me.lblTotale.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(57, 20)
        Me.lblTotale.TabIndex = 115
        Me.lblTotale.Text = "0"
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(838, 379)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Totale:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(21, 126)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 15)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Data di arrivo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.cmdAnnullaOUT)
        Me.GroupBox1.Controls.Add(Me.cmdAnnullaIN)
        Me.GroupBox1.Controls.Add(Me.lstAlloggiati)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkSelTutti)
        Me.GroupBox1.Controls.Add(Me.lblTotale)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(966, 416)
        Me.GroupBox1.TabIndex = 119
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Elenco alloggiati"
        '
        'cmdAnnullaOUT
        '
        Me.cmdAnnullaOUT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnnullaOUT.Image = CType(resources.GetObject("cmdAnnullaOUT.Image"), System.Drawing.Image)
        Me.cmdAnnullaOUT.Location = New System.Drawing.Point(333, 366)
        Me.cmdAnnullaOUT.Name = "cmdAnnullaOUT"
        Me.cmdAnnullaOUT.Size = New System.Drawing.Size(199, 42)
        Me.cmdAnnullaOUT.TabIndex = 126
        Me.cmdAnnullaOUT.Text = "Annulla Check OUT"
        Me.cmdAnnullaOUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAnnullaOUT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAnnullaOUT.UseVisualStyleBackColor = True
        '
        'cmdAnnullaIN
        '
        Me.cmdAnnullaIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnnullaIN.Image = CType(resources.GetObject("cmdAnnullaIN.Image"), System.Drawing.Image)
        Me.cmdAnnullaIN.Location = New System.Drawing.Point(135, 366)
        Me.cmdAnnullaIN.Name = "cmdAnnullaIN"
        Me.cmdAnnullaIN.Size = New System.Drawing.Size(199, 42)
        Me.cmdAnnullaIN.TabIndex = 125
        Me.cmdAnnullaIN.Text = "Annulla Check IN"
        Me.cmdAnnullaIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAnnullaIN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAnnullaIN.UseVisualStyleBackColor = True
        '
        'lstAlloggiati
        '
        Me.lstAlloggiati.CheckBoxes = True
        Me.lstAlloggiati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstAlloggiati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAlloggiati.FullRowSelect = True
        Me.lstAlloggiati.GridLines = True
        Me.lstAlloggiati.Location = New System.Drawing.Point(7, 22)
        Me.lstAlloggiati.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAlloggiati.Name = "lstAlloggiati"
        Me.lstAlloggiati.Size = New System.Drawing.Size(946, 337)
        Me.lstAlloggiati.TabIndex = 124
        Me.lstAlloggiati.UseCompatibleStateImageBehavior = False
        Me.lstAlloggiati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tipo alloggiato"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Ultimo Check IN"
        Me.ColumnHeader7.Width = 107
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Check OUT"
        Me.ColumnHeader8.Width = 147
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nome"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Cognome"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Sesso"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Data di nascita"
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(126, 71)
        Me.ObjCercaCliente1.Margin = New System.Windows.Forms.Padding(4)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(147, 41)
        Me.ObjCercaCliente1.TabIndex = 188
        '
        'dtPeriodo
        '
        Me.dtPeriodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo.Location = New System.Drawing.Point(126, 120)
        Me.dtPeriodo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtPeriodo.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtPeriodo.Name = "dtPeriodo"
        Me.dtPeriodo.Size = New System.Drawing.Size(141, 26)
        Me.dtPeriodo.TabIndex = 119
        '
        'txtCittadinanza
        '
        Me.txtCittadinanza.BackColor = System.Drawing.Color.White
        Me.txtCittadinanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittadinanza.Location = New System.Drawing.Point(766, 123)
        Me.txtCittadinanza.Name = "txtCittadinanza"
        Me.txtCittadinanza.ReadOnly = True
        Me.txtCittadinanza.Size = New System.Drawing.Size(199, 22)
        Me.txtCittadinanza.TabIndex = 118
        Me.txtCittadinanza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(668, 126)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Cittadinanza:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(62, 83)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Cliente:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbTipoAlloggiato
        '
        Me.cmbTipoAlloggiato.BackColor = System.Drawing.Color.White
        Me.cmbTipoAlloggiato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoAlloggiato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoAlloggiato.FormattingEnabled = True
        Me.cmbTipoAlloggiato.Location = New System.Drawing.Point(408, 123)
        Me.cmbTipoAlloggiato.Name = "cmbTipoAlloggiato"
        Me.cmbTipoAlloggiato.Size = New System.Drawing.Size(233, 24)
        Me.cmbTipoAlloggiato.TabIndex = 112
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(294, 126)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(107, 15)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Tipo alloggiato:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmElencoAlloggiati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 590)
        Me.Controls.Add(Me.ObjCercaCliente1)
        Me.Controls.Add(Me.txtCittadinanza)
        Me.Controls.Add(Me.dtPeriodo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.cmbTipoAlloggiato)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmElencoAlloggiati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Alloggiati"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotale As System.Windows.Forms.Label
    Friend WithEvents chkSelTutti As System.Windows.Forms.CheckBox
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoAlloggiato As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCittadinanza As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstAlloggiati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdAnnullaIN As System.Windows.Forms.Button
    Friend WithEvents cmdAnnullaOUT As System.Windows.Forms.Button
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Public WithEvents dtPeriodo As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CreaEliminaSchedePSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStampaSchede As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCreaFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObjCercaCliente1 As Calrara.objCercaCliente
End Class
