<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStampaScheda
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStampaScheda))
        Me.grpCheck = New System.Windows.Forms.GroupBox()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.chkSelTutti = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstAlloggiati = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.msElenco = New System.Windows.Forms.DataGridView()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.cmbTipoAlloggiato = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCittadinanza = New System.Windows.Forms.TextBox()
        Me.dtPeriodo_1 = New System.Windows.Forms.DateTimePicker()
        Me.dtPeriodo_0 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpCheck.SuspendLayout()
        CType(Me.msElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCheck
        '
        Me.grpCheck.BackColor = System.Drawing.Color.White
        Me.grpCheck.Controls.Add(Me.lblTotale)
        Me.grpCheck.Controls.Add(Me.chkSelTutti)
        Me.grpCheck.Controls.Add(Me.Label1)
        Me.grpCheck.Controls.Add(Me.lstAlloggiati)
        Me.grpCheck.Controls.Add(Me.msElenco)
        Me.grpCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCheck.Location = New System.Drawing.Point(12, 177)
        Me.grpCheck.Name = "grpCheck"
        Me.grpCheck.Size = New System.Drawing.Size(966, 381)
        Me.grpCheck.TabIndex = 126
        Me.grpCheck.TabStop = False
        Me.grpCheck.Text = "Elenco check in senza scheda PS"
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.Transparent
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(902, 346)
        Me.lblTotale.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(57, 20)
        Me.lblTotale.TabIndex = 115
        Me.lblTotale.Text = "0"
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSelTutti
        '
        Me.chkSelTutti.AutoSize = True
        Me.chkSelTutti.BackColor = System.Drawing.Color.Transparent
        Me.chkSelTutti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTutti.Location = New System.Drawing.Point(7, 347)
        Me.chkSelTutti.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelTutti.Name = "chkSelTutti"
        Me.chkSelTutti.Size = New System.Drawing.Size(103, 19)
        Me.chkSelTutti.TabIndex = 116
        Me.chkSelTutti.Text = "Seleziona tutti"
        Me.chkSelTutti.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(850, 348)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Totale:"
        '
        'lstAlloggiati
        '
        Me.lstAlloggiati.CheckBoxes = True
        Me.lstAlloggiati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstAlloggiati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAlloggiati.FullRowSelect = True
        Me.lstAlloggiati.GridLines = True
        Me.lstAlloggiati.Location = New System.Drawing.Point(3, 22)
        Me.lstAlloggiati.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAlloggiati.Name = "lstAlloggiati"
        Me.lstAlloggiati.Size = New System.Drawing.Size(956, 322)
        Me.lstAlloggiati.TabIndex = 132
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
        'msElenco
        '
        Me.msElenco.AllowUserToAddRows = False
        Me.msElenco.AllowUserToDeleteRows = False
        Me.msElenco.Location = New System.Drawing.Point(223, 198)
        Me.msElenco.Name = "msElenco"
        Me.msElenco.ReadOnly = True
        Me.msElenco.Size = New System.Drawing.Size(121, 57)
        Me.msElenco.TabIndex = 134
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button3, Me.ToolStripButton1, Me.ToolStripButton2, Me._Toolbar1_Button4})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(990, 54)
        Me.Toolbar1.TabIndex = 130
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(60, 51)
        Me._Toolbar1_Button1.Tag = "aggiorna"
        Me._Toolbar1_Button1.Text = "Aggiorna"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(91, 51)
        Me._Toolbar1_Button3.Tag = "nuovo"
        Me._Toolbar1_Button3.Text = "Crea schede PS"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(106, 51)
        Me.ToolStripButton1.Tag = "elimina"
        Me.ToolStripButton1.Text = "Elimina schede PS"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(107, 51)
        Me.ToolStripButton2.Tag = "stampa"
        Me.ToolStripButton2.Text = "Stampa schede PS"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.Image = CType(resources.GetObject("_Toolbar1_Button4.Image"), System.Drawing.Image)
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(46, 51)
        Me._Toolbar1_Button4.Tag = "chiudi"
        Me._Toolbar1_Button4.Text = "Chiudi"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(123, 66)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(126, 32)
        Me.ObjCercaCliente1.TabIndex = 209
        '
        'cmbTipoAlloggiato
        '
        Me.cmbTipoAlloggiato.BackColor = System.Drawing.Color.White
        Me.cmbTipoAlloggiato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoAlloggiato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoAlloggiato.FormattingEnabled = True
        Me.cmbTipoAlloggiato.Location = New System.Drawing.Point(123, 105)
        Me.cmbTipoAlloggiato.Name = "cmbTipoAlloggiato"
        Me.cmbTipoAlloggiato.Size = New System.Drawing.Size(259, 24)
        Me.cmbTipoAlloggiato.TabIndex = 121
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(411, 140)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Data di partenza:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCittadinanza
        '
        Me.txtCittadinanza.BackColor = System.Drawing.Color.White
        Me.txtCittadinanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittadinanza.Location = New System.Drawing.Point(535, 105)
        Me.txtCittadinanza.Name = "txtCittadinanza"
        Me.txtCittadinanza.ReadOnly = True
        Me.txtCittadinanza.Size = New System.Drawing.Size(259, 22)
        Me.txtCittadinanza.TabIndex = 118
        Me.txtCittadinanza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.Checked = False
        Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo_1.Location = New System.Drawing.Point(536, 134)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo_1.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtPeriodo_1.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.ShowCheckBox = True
        Me.dtPeriodo_1.Size = New System.Drawing.Size(258, 26)
        Me.dtPeriodo_1.TabIndex = 4
        '
        'dtPeriodo_0
        '
        Me.dtPeriodo_0.Checked = False
        Me.dtPeriodo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo_0.Location = New System.Drawing.Point(124, 134)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo_0.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtPeriodo_0.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.ShowCheckBox = True
        Me.dtPeriodo_0.Size = New System.Drawing.Size(258, 26)
        Me.dtPeriodo_0.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(437, 108)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(91, 15)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "Cittadinanza:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(60, 74)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "Cliente:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(9, 108)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(107, 15)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Tipo alloggiato:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(19, 140)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(97, 15)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Data di arrivo:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmStampaScheda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 570)
        Me.Controls.Add(Me.ObjCercaCliente1)
        Me.Controls.Add(Me.cmbTipoAlloggiato)
        Me.Controls.Add(Me.grpCheck)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.txtCittadinanza)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dtPeriodo_1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtPeriodo_0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmStampaScheda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schede PS"
        Me.grpCheck.ResumeLayout(False)
        Me.grpCheck.PerformLayout()
        CType(Me.msElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpCheck As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSelTutti As System.Windows.Forms.CheckBox
    Friend WithEvents lblTotale As System.Windows.Forms.Label
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstAlloggiati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.DateTimePicker
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCittadinanza As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoAlloggiato As System.Windows.Forms.ComboBox
    Public WithEvents msElenco As System.Windows.Forms.DataGridView
    Friend WithEvents ObjCercaCliente1 As Calrara.objCercaCliente
End Class
