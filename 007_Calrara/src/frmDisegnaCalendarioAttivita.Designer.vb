<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisegnaCalendarioAttivita
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSale = New fgen.clsMyCombo()
        Me.dgvValidita = New System.Windows.Forms.DataGridView()
        Me.colIdCalendario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCalendario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCalendario = New fgen.clsMyCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDal = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtAl = New System.Windows.Forms.DateTimePicker()
        Me.msSettimana = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        CType(Me.dgvValidita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msSettimana, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(900, 56)
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "salva"
        Me._Toolbar1_Button1.Text = "Aggiungi"
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "elimina"
        Me._Toolbar1_Button2.Text = "Elimina"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button3.Tag = "stampa"
        Me._Toolbar1_Button3.Text = "Stampa"
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button4.Tag = "chiudi"
        Me._Toolbar1_Button4.Text = "Chiudi"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sala:"
        '
        'cmbSale
        '
        Me.cmbSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSale.Location = New System.Drawing.Point(90, 64)
        Me.cmbSale.Name = "cmbSale"
        Me.cmbSale.Size = New System.Drawing.Size(250, 21)
        '
        'dgvValidita
        '
        Me.dgvValidita.AllowUserToAddRows = False
        Me.dgvValidita.AllowUserToDeleteRows = False
        Me.dgvValidita.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIdCalendario, Me.colCalendario, Me.colDal, Me.colAl})
        Me.dgvValidita.Location = New System.Drawing.Point(12, 96)
        Me.dgvValidita.MultiSelect = False
        Me.dgvValidita.Name = "dgvValidita"
        Me.dgvValidita.ReadOnly = True
        Me.dgvValidita.RowHeadersVisible = False
        Me.dgvValidita.Size = New System.Drawing.Size(500, 150)
        '
        'colIdCalendario
        '
        Me.colIdCalendario.HeaderText = "id"
        Me.colIdCalendario.Name = "colIdCalendario"
        Me.colIdCalendario.Visible = False
        '
        'colCalendario
        '
        Me.colCalendario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCalendario.HeaderText = "Calendario"
        Me.colCalendario.Name = "colCalendario"
        '
        'colDal
        '
        Me.colDal.HeaderText = "Dal"
        Me.colDal.Name = "colDal"
        '
        'colAl
        '
        Me.colAl.HeaderText = "Al"
        Me.colAl.Name = "colAl"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(530, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Calendario:"
        '
        'cmbCalendario
        '
        Me.cmbCalendario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalendario.Location = New System.Drawing.Point(610, 96)
        Me.cmbCalendario.Name = "cmbCalendario"
        Me.cmbCalendario.Size = New System.Drawing.Size(200, 21)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(530, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Dal:"
        '
        'dtDal
        '
        Me.dtDal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDal.Location = New System.Drawing.Point(610, 130)
        Me.dtDal.Name = "dtDal"
        Me.dtDal.Size = New System.Drawing.Size(110, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(530, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Al:"
        '
        'dtAl
        '
        Me.dtAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAl.Location = New System.Drawing.Point(610, 164)
        Me.dtAl.Name = "dtAl"
        Me.dtAl.Size = New System.Drawing.Size(110, 20)
        '
        'msSettimana
        '
        Me.msSettimana.AllowUserToAddRows = False
        Me.msSettimana.AllowUserToDeleteRows = False
        Me.msSettimana.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msSettimana.Location = New System.Drawing.Point(12, 256)
        Me.msSettimana.Name = "msSettimana"
        Me.msSettimana.ReadOnly = True
        Me.msSettimana.RowHeadersVisible = False
        Me.msSettimana.Size = New System.Drawing.Size(876, 330)
        '
        'frmDisegnaCalendarioAttivita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 598)
        Me.Controls.Add(Me.msSettimana)
        Me.Controls.Add(Me.dtAl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtDal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbCalendario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvValidita)
        Me.Controls.Add(Me.cmbSale)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmDisegnaCalendarioAttivita"
        Me.Text = "CALENDARI DELLE SALE"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.dgvValidita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msSettimana, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmbSale As fgen.clsMyCombo
    Public WithEvents dgvValidita As System.Windows.Forms.DataGridView
    Friend WithEvents colIdCalendario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCalendario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAl As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmbCalendario As fgen.clsMyCombo
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtDal As System.Windows.Forms.DateTimePicker
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtAl As System.Windows.Forms.DateTimePicker
    Public WithEvents msSettimana As System.Windows.Forms.DataGridView
End Class
