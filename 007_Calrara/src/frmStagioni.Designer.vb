<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStagioni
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
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents msStagioni As System.Windows.Forms.DataGridView
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAl1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAttiva1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAl2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAttiva2 As System.Windows.Forms.DataGridViewCheckBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.msStagioni = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAl1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAttiva1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAl2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAttiva2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Toolbar1.SuspendLayout()
        CType(Me.msStagioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(640, 56)
        Me.Toolbar1.TabIndex = 0
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "salva"
        Me._Toolbar1_Button1.Text = "Salva"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "annulla"
        Me._Toolbar1_Button2.Text = "Annulla"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button3.Tag = "chiudi"
        Me._Toolbar1_Button3.Text = "Chiudi"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Date nel formato gg/mm, senza anno. Ogni stagione ha due periodi, attivi se spuntati."
        '
        'msStagioni
        '
        Me.msStagioni.AllowUserToAddRows = False
        Me.msStagioni.AllowUserToDeleteRows = False
        Me.msStagioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msStagioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colDescrizione, Me.colDal1, Me.colAl1, Me.colAttiva1, Me.colDal2, Me.colAl2, Me.colAttiva2})
        Me.msStagioni.Location = New System.Drawing.Point(12, 88)
        Me.msStagioni.Name = "msStagioni"
        Me.msStagioni.RowHeadersVisible = False
        Me.msStagioni.RowTemplate.Height = 40
        Me.msStagioni.Size = New System.Drawing.Size(616, 220)
        Me.msStagioni.TabIndex = 2
        '
        'colId
        '
        Me.colId.HeaderText = "id"
        Me.colId.Name = "colId"
        Me.colId.Visible = False
        '
        'colDescrizione
        '
        Me.colDescrizione.HeaderText = "Stagione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.Width = 160
        '
        'colDal1
        '
        Me.colDal1.HeaderText = "Dal 1°"
        Me.colDal1.MaxInputLength = 5
        Me.colDal1.Name = "colDal1"
        Me.colDal1.Width = 75
        '
        'colAl1
        '
        Me.colAl1.HeaderText = "Al 1°"
        Me.colAl1.MaxInputLength = 5
        Me.colAl1.Name = "colAl1"
        Me.colAl1.Width = 75
        '
        'colAttiva1
        '
        Me.colAttiva1.HeaderText = "Attivo"
        Me.colAttiva1.Name = "colAttiva1"
        Me.colAttiva1.Width = 50
        '
        'colDal2
        '
        Me.colDal2.HeaderText = "Dal 2°"
        Me.colDal2.MaxInputLength = 5
        Me.colDal2.Name = "colDal2"
        Me.colDal2.Width = 75
        '
        'colAl2
        '
        Me.colAl2.HeaderText = "Al 2°"
        Me.colAl2.MaxInputLength = 5
        Me.colAl2.Name = "colAl2"
        Me.colAl2.Width = 75
        '
        'colAttiva2
        '
        Me.colAttiva2.HeaderText = "Attivo"
        Me.colAttiva2.Name = "colAttiva2"
        Me.colAttiva2.Width = 50
        '
        'frmStagioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 320)
        Me.Controls.Add(Me.msStagioni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmStagioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Periodo di validità dei listini"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        CType(Me.msStagioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
