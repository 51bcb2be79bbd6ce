<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIstat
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIstat))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblTotPI = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblTotAI = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblTotPS = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblTotAS = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblDataRiferimento = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lstTmpItaliani = New System.Windows.Forms.ListBox
        Me.lstTmpStranieri = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lstItaliani = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label11 = New System.Windows.Forms.Label
        Me.lstStranieri = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblAnno = New System.Windows.Forms.Label
        Me.cmdNuovoProgIstat = New System.Windows.Forms.Button
        Me.dtPeriodo = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNStelle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDenominazione = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTipoEsercizio = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtComune = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtProgressivo = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me._cmdSceltaSpostamento_0 = New System.Windows.Forms.Button
        Me._cmdSceltaSpostamento_1 = New System.Windows.Forms.Button
        Me.txtTotNotte = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTotPartiti = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTot = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotArrivati = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTotIeri = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton
        Me.txtCercaModulo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtCercaData = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.lstElencoIstat = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblTotPI)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lblTotAI)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.lblTotPS)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.lblTotAS)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblDataRiferimento)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lstTmpItaliani)
        Me.GroupBox1.Controls.Add(Me.lstTmpStranieri)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lstItaliani)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lstStranieri)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(706, 388)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Elenco arrivi / partenze"
        '
        'lblTotPI
        '
        Me.lblTotPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotPI.Location = New System.Drawing.Point(613, 352)
        Me.lblTotPI.Name = "lblTotPI"
        Me.lblTotPI.Size = New System.Drawing.Size(87, 22)
        Me.lblTotPI.TabIndex = 56
        Me.lblTotPI.Text = "0"
        Me.lblTotPI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(527, 356)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(80, 15)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = "Totale partiti: "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotAI
        '
        Me.lblTotAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotAI.Location = New System.Drawing.Point(613, 327)
        Me.lblTotAI.Name = "lblTotAI"
        Me.lblTotAI.Size = New System.Drawing.Size(87, 22)
        Me.lblTotAI.TabIndex = 54
        Me.lblTotAI.Text = "0"
        Me.lblTotAI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(521, 331)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(86, 15)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "Totale arrivati: "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotPS
        '
        Me.lblTotPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotPS.Location = New System.Drawing.Point(260, 352)
        Me.lblTotPS.Name = "lblTotPS"
        Me.lblTotPS.Size = New System.Drawing.Size(87, 22)
        Me.lblTotPS.TabIndex = 52
        Me.lblTotPS.Text = "0"
        Me.lblTotPS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(174, 356)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(80, 15)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "Totale partiti: "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotAS
        '
        Me.lblTotAS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotAS.Location = New System.Drawing.Point(260, 327)
        Me.lblTotAS.Name = "lblTotAS"
        Me.lblTotAS.Size = New System.Drawing.Size(87, 22)
        Me.lblTotAS.TabIndex = 50
        Me.lblTotAS.Text = "0"
        Me.lblTotAS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(168, 331)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(86, 15)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Totale arrivati: "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataRiferimento
        '
        Me.lblDataRiferimento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataRiferimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataRiferimento.Location = New System.Drawing.Point(134, 25)
        Me.lblDataRiferimento.Name = "lblDataRiferimento"
        Me.lblDataRiferimento.Size = New System.Drawing.Size(168, 22)
        Me.lblDataRiferimento.TabIndex = 47
        Me.lblDataRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(6, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(114, 15)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Data di riferimento: "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstTmpItaliani
        '
        Me.lstTmpItaliani.FormattingEnabled = True
        Me.lstTmpItaliani.ItemHeight = 15
        Me.lstTmpItaliani.Location = New System.Drawing.Point(419, 167)
        Me.lstTmpItaliani.Name = "lstTmpItaliani"
        Me.lstTmpItaliani.Size = New System.Drawing.Size(188, 139)
        Me.lstTmpItaliani.TabIndex = 30
        Me.lstTmpItaliani.Visible = False
        '
        'lstTmpStranieri
        '
        Me.lstTmpStranieri.FormattingEnabled = True
        Me.lstTmpStranieri.ItemHeight = 15
        Me.lstTmpStranieri.Location = New System.Drawing.Point(81, 167)
        Me.lstTmpStranieri.Name = "lstTmpStranieri"
        Me.lstTmpStranieri.Size = New System.Drawing.Size(187, 139)
        Me.lstTmpStranieri.TabIndex = 29
        Me.lstTmpStranieri.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(359, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(341, 22)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "CLIENTI ITALIANI"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstItaliani
        '
        Me.lstItaliani.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstItaliani.FullRowSelect = True
        Me.lstItaliani.GridLines = True
        Me.lstItaliani.Location = New System.Drawing.Point(359, 81)
        Me.lstItaliani.Name = "lstItaliani"
        Me.lstItaliani.Size = New System.Drawing.Size(341, 243)
        Me.lstItaliani.TabIndex = 26
        Me.lstItaliani.UseCompatibleStateImageBehavior = False
        Me.lstItaliani.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "N°"
        Me.ColumnHeader5.Width = 32
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Provincia di residenza"
        Me.ColumnHeader6.Width = 161
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Arrivati"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Partiti"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(6, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(341, 22)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "CLIENTI STRANIERI"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstStranieri
        '
        Me.lstStranieri.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstStranieri.FullRowSelect = True
        Me.lstStranieri.GridLines = True
        Me.lstStranieri.Location = New System.Drawing.Point(6, 81)
        Me.lstStranieri.Name = "lstStranieri"
        Me.lstStranieri.Size = New System.Drawing.Size(341, 243)
        Me.lstStranieri.TabIndex = 0
        Me.lstStranieri.UseCompatibleStateImageBehavior = False
        Me.lstStranieri.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "N°"
        Me.ColumnHeader4.Width = 32
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nazionalità di residenza"
        Me.ColumnHeader1.Width = 161
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Arrivati"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Partiti"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(431, 400)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(126, 55)
        Me.Button1.TabIndex = 58
        Me.Button1.Text = "Indietro"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(556, 400)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(156, 55)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "Salva modulo"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.lblAnno)
        Me.GroupBox2.Controls.Add(Me.cmdNuovoProgIstat)
        Me.GroupBox2.Controls.Add(Me.dtPeriodo)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtNStelle)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDenominazione)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtTipoEsercizio)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtComune)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtProgressivo)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(706, 217)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Intestazione modulo"
        '
        'lblAnno
        '
        Me.lblAnno.AutoSize = True
        Me.lblAnno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnno.Location = New System.Drawing.Point(353, 60)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(59, 20)
        Me.lblAnno.TabIndex = 57
        Me.lblAnno.Text = "/ 2009"
        '
        'cmdNuovoProgIstat
        '
        Me.cmdNuovoProgIstat.Image = CType(resources.GetObject("cmdNuovoProgIstat.Image"), System.Drawing.Image)
        Me.cmdNuovoProgIstat.Location = New System.Drawing.Point(418, 51)
        Me.cmdNuovoProgIstat.Name = "cmdNuovoProgIstat"
        Me.cmdNuovoProgIstat.Size = New System.Drawing.Size(218, 39)
        Me.cmdNuovoProgIstat.TabIndex = 47
        Me.cmdNuovoProgIstat.Text = "Aggiorna per nuovo modulo"
        Me.cmdNuovoProgIstat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNuovoProgIstat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdNuovoProgIstat.UseVisualStyleBackColor = True
        '
        'dtPeriodo
        '
        Me.dtPeriodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo.Location = New System.Drawing.Point(308, 18)
        Me.dtPeriodo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtPeriodo.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtPeriodo.Name = "dtPeriodo"
        Me.dtPeriodo.Size = New System.Drawing.Size(120, 26)
        Me.dtPeriodo.TabIndex = 45
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(179, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(114, 15)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Data di riferimento: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNStelle
        '
        Me.txtNStelle.AcceptsReturn = True
        Me.txtNStelle.BackColor = System.Drawing.Color.White
        Me.txtNStelle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNStelle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNStelle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNStelle.Location = New System.Drawing.Point(308, 189)
        Me.txtNStelle.MaxLength = 0
        Me.txtNStelle.Name = "txtNStelle"
        Me.txtNStelle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNStelle.Size = New System.Drawing.Size(328, 22)
        Me.txtNStelle.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(207, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Numero stelle: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDenominazione
        '
        Me.txtDenominazione.AcceptsReturn = True
        Me.txtDenominazione.BackColor = System.Drawing.Color.White
        Me.txtDenominazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDenominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDenominazione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDenominazione.Location = New System.Drawing.Point(308, 161)
        Me.txtDenominazione.MaxLength = 0
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDenominazione.Size = New System.Drawing.Size(328, 22)
        Me.txtDenominazione.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(196, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(101, 15)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Denominazione: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTipoEsercizio
        '
        Me.txtTipoEsercizio.AcceptsReturn = True
        Me.txtTipoEsercizio.BackColor = System.Drawing.Color.White
        Me.txtTipoEsercizio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTipoEsercizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoEsercizio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipoEsercizio.Location = New System.Drawing.Point(308, 133)
        Me.txtTipoEsercizio.MaxLength = 0
        Me.txtTipoEsercizio.Name = "txtTipoEsercizio"
        Me.txtTipoEsercizio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoEsercizio.Size = New System.Drawing.Size(328, 22)
        Me.txtTipoEsercizio.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(191, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Tipo di esercizio: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComune
        '
        Me.txtComune.AcceptsReturn = True
        Me.txtComune.BackColor = System.Drawing.Color.White
        Me.txtComune.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComune.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComune.Location = New System.Drawing.Point(308, 105)
        Me.txtComune.MaxLength = 0
        Me.txtComune.Name = "txtComune"
        Me.txtComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune.Size = New System.Drawing.Size(328, 22)
        Me.txtComune.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(240, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Comune: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProgressivo
        '
        Me.txtProgressivo.AcceptsReturn = True
        Me.txtProgressivo.BackColor = System.Drawing.Color.White
        Me.txtProgressivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProgressivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgressivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProgressivo.Location = New System.Drawing.Point(308, 57)
        Me.txtProgressivo.MaxLength = 0
        Me.txtProgressivo.Name = "txtProgressivo"
        Me.txtProgressivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProgressivo.Size = New System.Drawing.Size(39, 26)
        Me.txtProgressivo.TabIndex = 23
        Me.txtProgressivo.Text = "0"
        Me.txtProgressivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(197, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(94, 15)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "N° Progressivo: "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_cmdSceltaSpostamento_0
        '
        Me._cmdSceltaSpostamento_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaSpostamento_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaSpostamento_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaSpostamento_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaSpostamento_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaSpostamento_0.Image = CType(resources.GetObject("_cmdSceltaSpostamento_0.Image"), System.Drawing.Image)
        Me._cmdSceltaSpostamento_0.Location = New System.Drawing.Point(443, 399)
        Me._cmdSceltaSpostamento_0.Name = "_cmdSceltaSpostamento_0"
        Me._cmdSceltaSpostamento_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaSpostamento_0.Size = New System.Drawing.Size(135, 55)
        Me._cmdSceltaSpostamento_0.TabIndex = 56
        Me._cmdSceltaSpostamento_0.Text = "Indietro"
        Me._cmdSceltaSpostamento_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaSpostamento_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdSceltaSpostamento_0.UseVisualStyleBackColor = True
        '
        '_cmdSceltaSpostamento_1
        '
        Me._cmdSceltaSpostamento_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaSpostamento_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaSpostamento_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaSpostamento_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaSpostamento_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaSpostamento_1.Image = CType(resources.GetObject("_cmdSceltaSpostamento_1.Image"), System.Drawing.Image)
        Me._cmdSceltaSpostamento_1.Location = New System.Drawing.Point(577, 399)
        Me._cmdSceltaSpostamento_1.Name = "_cmdSceltaSpostamento_1"
        Me._cmdSceltaSpostamento_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaSpostamento_1.Size = New System.Drawing.Size(135, 55)
        Me._cmdSceltaSpostamento_1.TabIndex = 55
        Me._cmdSceltaSpostamento_1.Text = "Avanti"
        Me._cmdSceltaSpostamento_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSceltaSpostamento_1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._cmdSceltaSpostamento_1.UseVisualStyleBackColor = True
        '
        'txtTotNotte
        '
        Me.txtTotNotte.AcceptsReturn = True
        Me.txtTotNotte.BackColor = System.Drawing.Color.White
        Me.txtTotNotte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotNotte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotNotte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotNotte.Location = New System.Drawing.Point(308, 136)
        Me.txtTotNotte.MaxLength = 0
        Me.txtTotNotte.Name = "txtTotNotte"
        Me.txtTotNotte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotNotte.Size = New System.Drawing.Size(84, 22)
        Me.txtTotNotte.TabIndex = 41
        Me.txtTotNotte.Text = "0"
        Me.txtTotNotte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(175, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(118, 15)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Presenti nella notte: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotPartiti
        '
        Me.txtTotPartiti.AcceptsReturn = True
        Me.txtTotPartiti.BackColor = System.Drawing.Color.White
        Me.txtTotPartiti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotPartiti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotPartiti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotPartiti.Location = New System.Drawing.Point(308, 108)
        Me.txtTotPartiti.MaxLength = 0
        Me.txtTotPartiti.Name = "txtTotPartiti"
        Me.txtTotPartiti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotPartiti.Size = New System.Drawing.Size(84, 22)
        Me.txtTotPartiti.TabIndex = 39
        Me.txtTotPartiti.Text = "0"
        Me.txtTotPartiti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(255, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(44, 15)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Partiti: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTot
        '
        Me.txtTot.AcceptsReturn = True
        Me.txtTot.BackColor = System.Drawing.Color.White
        Me.txtTot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTot.Location = New System.Drawing.Point(308, 80)
        Me.txtTot.MaxLength = 0
        Me.txtTot.Name = "txtTot"
        Me.txtTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTot.Size = New System.Drawing.Size(84, 22)
        Me.txtTot.TabIndex = 37
        Me.txtTot.Text = "0"
        Me.txtTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(249, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(47, 15)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Totale: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotArrivati
        '
        Me.txtTotArrivati.AcceptsReturn = True
        Me.txtTotArrivati.BackColor = System.Drawing.Color.White
        Me.txtTotArrivati.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotArrivati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotArrivati.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotArrivati.Location = New System.Drawing.Point(308, 52)
        Me.txtTotArrivati.MaxLength = 0
        Me.txtTotArrivati.Name = "txtTotArrivati"
        Me.txtTotArrivati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotArrivati.Size = New System.Drawing.Size(84, 22)
        Me.txtTotArrivati.TabIndex = 35
        Me.txtTotArrivati.Text = "0"
        Me.txtTotArrivati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(247, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Arrivati: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotIeri
        '
        Me.txtTotIeri.AcceptsReturn = True
        Me.txtTotIeri.BackColor = System.Drawing.Color.White
        Me.txtTotIeri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotIeri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIeri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotIeri.Location = New System.Drawing.Point(308, 24)
        Me.txtTotIeri.MaxLength = 0
        Me.txtTotIeri.Name = "txtTotIeri"
        Me.txtTotIeri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotIeri.Size = New System.Drawing.Size(84, 22)
        Me.txtTotIeri.TabIndex = 33
        Me.txtTotIeri.Text = "0"
        Me.txtTotIeri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(117, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(170, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Clienti del giorno precedente: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(187, 30)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 496)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(718, 458)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Elenco moduli ISTAT precedenti"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.Toolbar1)
        Me.GroupBox3.Controls.Add(Me.txtCercaModulo)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.dtCercaData)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lstElencoIstat)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(706, 448)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Elenco moduli ISTAT"
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me.ToolStripButton3, Me.ToolStripButton1, Me._Toolbar1_Button2, Me._Toolbar1_Button7})
        Me.Toolbar1.Location = New System.Drawing.Point(3, 18)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(700, 56)
        Me.Toolbar1.TabIndex = 118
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
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageIndex = 6
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(110, 53)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(110, 53)
        Me.ToolStripButton3.Tag = "nuovo"
        Me.ToolStripButton3.Text = "Crea nuovo modulo"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(140, 53)
        Me.ToolStripButton1.Tag = "carica"
        Me.ToolStripButton1.Text = "Carica modulo selezionato"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Image = CType(resources.GetObject("_Toolbar1_Button2.Image"), System.Drawing.Image)
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(150, 53)
        Me._Toolbar1_Button2.Tag = "esporta"
        Me._Toolbar1_Button2.Text = "Esporta selezionato su Excel"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.Image = CType(resources.GetObject("_Toolbar1_Button7.Image"), System.Drawing.Image)
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(110, 53)
        Me._Toolbar1_Button7.Tag = "chiudi"
        Me._Toolbar1_Button7.Text = "Chiudi"
        Me._Toolbar1_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtCercaModulo
        '
        Me.txtCercaModulo.AcceptsReturn = True
        Me.txtCercaModulo.BackColor = System.Drawing.Color.White
        Me.txtCercaModulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCercaModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaModulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCercaModulo.Location = New System.Drawing.Point(156, 103)
        Me.txtCercaModulo.MaxLength = 0
        Me.txtCercaModulo.Name = "txtCercaModulo"
        Me.txtCercaModulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCercaModulo.Size = New System.Drawing.Size(59, 22)
        Me.txtCercaModulo.TabIndex = 52
        Me.txtCercaModulo.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(16, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(136, 15)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Cerca numero modulo: "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtCercaData
        '
        Me.dtCercaData.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtCercaData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCercaData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtCercaData.Location = New System.Drawing.Point(95, 141)
        Me.dtCercaData.Margin = New System.Windows.Forms.Padding(4)
        Me.dtCercaData.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtCercaData.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtCercaData.Name = "dtCercaData"
        Me.dtCercaData.Size = New System.Drawing.Size(120, 26)
        Me.dtCercaData.TabIndex = 48
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(16, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(72, 15)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Cerca data: "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstElencoIstat
        '
        Me.lstElencoIstat.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lstElencoIstat.FullRowSelect = True
        Me.lstElencoIstat.GridLines = True
        Me.lstElencoIstat.Location = New System.Drawing.Point(290, 77)
        Me.lstElencoIstat.Name = "lstElencoIstat"
        Me.lstElencoIstat.Size = New System.Drawing.Size(410, 365)
        Me.lstElencoIstat.TabIndex = 27
        Me.lstElencoIstat.UseCompatibleStateImageBehavior = False
        Me.lstElencoIstat.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "N°"
        Me.ColumnHeader9.Width = 134
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Data di riferimento"
        Me.ColumnHeader10.Width = 127
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Arrivati"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Partiti"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me._cmdSceltaSpostamento_0)
        Me.TabPage1.Controls.Add(Me._cmdSceltaSpostamento_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 458)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Crea un nuovo modulo ISTAT"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtTotIeri)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.txtTotArrivati)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtTot)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtTotPartiti)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtTotNotte)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 229)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(706, 164)
        Me.GroupBox4.TabIndex = 61
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Presenze calcolate in automatico"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 458)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lista arrivi e partenze clienti"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmIstat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 520)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmIstat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modulo ISTAT"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents txtProgressivo As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents txtComune As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtDenominazione As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtTipoEsercizio As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtNStelle As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents txtTotPartiti As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtTot As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtTotArrivati As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtTotIeri As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtTotNotte As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents dtPeriodo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstStranieri As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lstItaliani As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstTmpItaliani As System.Windows.Forms.ListBox
    Friend WithEvents lstTmpStranieri As System.Windows.Forms.ListBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblDataRiferimento As System.Windows.Forms.Label
    Friend WithEvents lstElencoIstat As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Public WithEvents dtCercaData As System.Windows.Forms.DateTimePicker
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblTotPI As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblTotAI As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblTotPS As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblTotAS As System.Windows.Forms.Label
    Friend WithEvents cmdNuovoProgIstat As System.Windows.Forms.Button
    Public WithEvents txtCercaModulo As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents _cmdSceltaSpostamento_0 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaSpostamento_1 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblAnno As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
End Class
