<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElencoIscrizioni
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
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtAl = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstAttivita = New System.Windows.Forms.ListView()
        Me.colAttivita = New System.Windows.Forms.ColumnHeader()
        Me.msIscrizioni = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        CType(Me.msIscrizioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me._Toolbar1_Button8})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(900, 56)
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "cerca"
        Me._Toolbar1_Button1.Text = "Cerca"
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "nuovo"
        Me._Toolbar1_Button2.Text = "Nuova"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button3.Tag = "apri"
        Me._Toolbar1_Button3.Text = "Apri"
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button4.Tag = "elimina"
        Me._Toolbar1_Button4.Text = "Elimina"
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button5.Tag = "acconti"
        Me._Toolbar1_Button5.Text = "Acconti"
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(85, 53)
        Me._Toolbar1_Button6.Tag = "movimenti"
        Me._Toolbar1_Button6.Text = "Movimenti"
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button7.Tag = "stampa"
        Me._Toolbar1_Button7.Text = "Stampa"
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.AutoSize = False
        Me._Toolbar1_Button8.Name = "_Toolbar1_Button8"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button8.Tag = "chiudi"
        Me._Toolbar1_Button8.Text = "Chiudi"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Dal:"
        '
        'dtDal
        '
        Me.dtDal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDal.Location = New System.Drawing.Point(12, 86)
        Me.dtDal.Name = "dtDal"
        Me.dtDal.Size = New System.Drawing.Size(110, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(130, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Al:"
        '
        'dtAl
        '
        Me.dtAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAl.Location = New System.Drawing.Point(130, 86)
        Me.dtAl.Name = "dtAl"
        Me.dtAl.Size = New System.Drawing.Size(110, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(12, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Attività (nessuna = tutte):"
        '
        'lstAttivita
        '
        Me.lstAttivita.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstAttivita.CheckBoxes = True
        Me.lstAttivita.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAttivita})
        Me.lstAttivita.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstAttivita.Location = New System.Drawing.Point(12, 134)
        Me.lstAttivita.Name = "lstAttivita"
        Me.lstAttivita.Size = New System.Drawing.Size(228, 400)
        Me.lstAttivita.View = System.Windows.Forms.View.Details
        '
        'colAttivita
        '
        Me.colAttivita.Width = 200
        '
        'msIscrizioni
        '
        Me.msIscrizioni.AllowUserToAddRows = False
        Me.msIscrizioni.AllowUserToDeleteRows = False
        Me.msIscrizioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msIscrizioni.Location = New System.Drawing.Point(250, 68)
        Me.msIscrizioni.MultiSelect = False
        Me.msIscrizioni.Name = "msIscrizioni"
        Me.msIscrizioni.ReadOnly = True
        Me.msIscrizioni.RowHeadersVisible = False
        Me.msIscrizioni.Size = New System.Drawing.Size(638, 466)
        '
        'frmElencoIscrizioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 546)
        Me.Controls.Add(Me.msIscrizioni)
        Me.Controls.Add(Me.lstAttivita)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtAl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtDal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmElencoIscrizioni"
        Me.Text = "ELENCO ISCRIZIONI"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.msIscrizioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDal As System.Windows.Forms.DateTimePicker
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtAl As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstAttivita As System.Windows.Forms.ListView
    Friend WithEvents colAttivita As System.Windows.Forms.ColumnHeader
    Public WithEvents msIscrizioni As System.Windows.Forms.DataGridView
End Class
