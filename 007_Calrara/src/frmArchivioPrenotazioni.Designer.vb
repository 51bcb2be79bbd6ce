<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivioPrenotazioni
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents fraFiltri As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ObjCercaCliente1 As objCercaCliente
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents dtDal As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents dtAl As System.Windows.Forms.DateTimePicker
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cmbStato As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cmbPagamento As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbTempo As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtArticolo As System.Windows.Forms.TextBox
    Public WithEvents chkOmaggio As System.Windows.Forms.CheckBox
    Public WithEvents msMovimenti As System.Windows.Forms.DataGridView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.fraFiltri = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ObjCercaCliente1 = New objCercaCliente()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtAl = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbStato = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbPagamento = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTempo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtArticolo = New System.Windows.Forms.TextBox()
        Me.chkOmaggio = New System.Windows.Forms.CheckBox()
        Me.msMovimenti = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        Me.fraFiltri.SuspendLayout()
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(892, 56)
        Me.Toolbar1.TabIndex = 0
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button1.Tag = "ricerca"
        Me._Toolbar1_Button1.Text = "Cerca"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button2.Tag = "modifica"
        Me._Toolbar1_Button2.Text = "Apri"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button3.Tag = "conferma"
        Me._Toolbar1_Button3.Text = "Conferma"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button4.Tag = "elimina"
        Me._Toolbar1_Button4.Text = "Elimina"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button5.Tag = "movimenti"
        Me._Toolbar1_Button5.Text = "Movimenti"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button6.Tag = "stampa"
        Me._Toolbar1_Button6.Text = "Stampa"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'fraFiltri
        '
        Me.fraFiltri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraFiltri.TabStop = False
        Me.fraFiltri.Controls.Add(Me.chkOmaggio)
        Me.fraFiltri.Controls.Add(Me.txtArticolo)
        Me.fraFiltri.Controls.Add(Me.Label8)
        Me.fraFiltri.Controls.Add(Me.cmbTipo)
        Me.fraFiltri.Controls.Add(Me.Label7)
        Me.fraFiltri.Controls.Add(Me.cmbTempo)
        Me.fraFiltri.Controls.Add(Me.Label6)
        Me.fraFiltri.Controls.Add(Me.cmbPagamento)
        Me.fraFiltri.Controls.Add(Me.Label5)
        Me.fraFiltri.Controls.Add(Me.cmbStato)
        Me.fraFiltri.Controls.Add(Me.Label4)
        Me.fraFiltri.Controls.Add(Me.dtAl)
        Me.fraFiltri.Controls.Add(Me.Label3)
        Me.fraFiltri.Controls.Add(Me.dtDal)
        Me.fraFiltri.Controls.Add(Me.Label2)
        Me.fraFiltri.Controls.Add(Me.ObjCercaCliente1)
        Me.fraFiltri.Controls.Add(Me.Label1)
        Me.fraFiltri.Location = New System.Drawing.Point(12, 62)
        Me.fraFiltri.Name = "fraFiltri"
        Me.fraFiltri.Size = New System.Drawing.Size(868, 110)
        Me.fraFiltri.TabIndex = 1
        Me.fraFiltri.Text = "Filtri"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cliente:"
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(80, 18)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(300, 26)
        Me.ObjCercaCliente1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Dal:"
        '
        'dtDal
        '
        Me.dtDal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDal.Location = New System.Drawing.Point(440, 21)
        Me.dtDal.Name = "dtDal"
        Me.dtDal.Size = New System.Drawing.Size(100, 20)
        Me.dtDal.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(555, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Al:"
        '
        'dtAl
        '
        Me.dtAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtAl.Location = New System.Drawing.Point(585, 21)
        Me.dtAl.Name = "dtAl"
        Me.dtAl.Size = New System.Drawing.Size(100, 20)
        Me.dtAl.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Stato:"
        '
        'cmbStato
        '
        Me.cmbStato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStato.Location = New System.Drawing.Point(80, 55)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(140, 21)
        Me.cmbStato.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(235, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Pagamento:"
        '
        'cmbPagamento
        '
        Me.cmbPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagamento.Location = New System.Drawing.Point(305, 55)
        Me.cmbPagamento.Name = "cmbPagamento"
        Me.cmbPagamento.Size = New System.Drawing.Size(140, 21)
        Me.cmbPagamento.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(460, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Durata:"
        '
        'cmbTempo
        '
        Me.cmbTempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempo.Location = New System.Drawing.Point(510, 55)
        Me.cmbTempo.Name = "cmbTempo"
        Me.cmbTempo.Size = New System.Drawing.Size(140, 21)
        Me.cmbTempo.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(665, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Tipo:"
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Location = New System.Drawing.Point(705, 55)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(140, 21)
        Me.cmbTipo.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Articolo:"
        '
        'txtArticolo
        '
        Me.txtArticolo.MaxLength = 255
        Me.txtArticolo.Location = New System.Drawing.Point(80, 82)
        Me.txtArticolo.Name = "txtArticolo"
        Me.txtArticolo.Size = New System.Drawing.Size(300, 20)
        Me.txtArticolo.TabIndex = 17
        '
        'chkOmaggio
        '
        Me.chkOmaggio.AutoSize = True
        Me.chkOmaggio.Location = New System.Drawing.Point(400, 84)
        Me.chkOmaggio.Name = "chkOmaggio"
        Me.chkOmaggio.Size = New System.Drawing.Size(120, 17)
        Me.chkOmaggio.TabIndex = 18
        Me.chkOmaggio.Text = "Solo omaggi"
        '
        'msMovimenti
        '
        Me.msMovimenti.AllowUserToAddRows = False
        Me.msMovimenti.AllowUserToDeleteRows = False
        Me.msMovimenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msMovimenti.ColumnCount = 11
        Me.msMovimenti.MultiSelect = False
        Me.msMovimenti.ReadOnly = True
        Me.msMovimenti.RowHeadersVisible = False
        Me.msMovimenti.Location = New System.Drawing.Point(12, 180)
        Me.msMovimenti.Name = "msMovimenti"
        Me.msMovimenti.Size = New System.Drawing.Size(868, 370)
        Me.msMovimenti.TabIndex = 19
        '
        'frmArchivioPrenotazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 562)
        Me.Controls.Add(Me.msMovimenti)
        Me.Controls.Add(Me.fraFiltri)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmArchivioPrenotazioni"
        Me.Text = "Archivio prenotazioni"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.fraFiltri.ResumeLayout(False)
        Me.fraFiltri.PerformLayout()
        CType(Me.msMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
