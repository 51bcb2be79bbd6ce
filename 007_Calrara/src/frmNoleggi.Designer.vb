<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoleggi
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents fraNoleggio As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ObjCercaCliente1 As objCercaCliente
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmbArticolo As fgen.clsMyCombo
    Public WithEvents lblPrezzo As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents dtData As System.Windows.Forms.DateTimePicker
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents dtDalle As System.Windows.Forms.DateTimePicker
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents dtAlle As System.Windows.Forms.DateTimePicker
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblTempo As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblTotale As System.Windows.Forms.Label
    Public WithEvents fraArticoli As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtArticolo As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtPrezzoArticolo As System.Windows.Forms.TextBox
    Public WithEvents btnAggiungiArticolo As System.Windows.Forms.Button
    Public WithEvents btnEliminaArticolo As System.Windows.Forms.Button
    Public WithEvents msNoleggi As System.Windows.Forms.DataGridView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.fraNoleggio = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ObjCercaCliente1 = New objCercaCliente()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbArticolo = New fgen.clsMyCombo()
        Me.lblPrezzo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtData = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtDalle = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtAlle = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTempo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.fraArticoli = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtArticolo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPrezzoArticolo = New System.Windows.Forms.TextBox()
        Me.btnAggiungiArticolo = New System.Windows.Forms.Button()
        Me.btnEliminaArticolo = New System.Windows.Forms.Button()
        Me.msNoleggi = New System.Windows.Forms.DataGridView()
        Me.Toolbar1.SuspendLayout()
        Me.fraNoleggio.SuspendLayout()
        Me.fraArticoli.SuspendLayout()
        CType(Me.msNoleggi, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuovo"
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "salva"
        Me._Toolbar1_Button2.Text = "Salva"
        Me._Toolbar1_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button3.Tag = "elimina"
        Me._Toolbar1_Button3.Text = "Elimina"
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button4.Tag = "saldato"
        Me._Toolbar1_Button4.Text = "Saldato"
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button5.Tag = "aggiorna"
        Me._Toolbar1_Button5.Text = "Aggiorna"
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button6.Tag = "chiudi"
        Me._Toolbar1_Button6.Text = "Chiudi"
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'fraNoleggio
        '
        Me.fraNoleggio.TabStop = False
        Me.fraNoleggio.Controls.Add(Me.lblTotale)
        Me.fraNoleggio.Controls.Add(Me.Label7)
        Me.fraNoleggio.Controls.Add(Me.lblTempo)
        Me.fraNoleggio.Controls.Add(Me.Label6)
        Me.fraNoleggio.Controls.Add(Me.dtAlle)
        Me.fraNoleggio.Controls.Add(Me.Label5)
        Me.fraNoleggio.Controls.Add(Me.dtDalle)
        Me.fraNoleggio.Controls.Add(Me.Label4)
        Me.fraNoleggio.Controls.Add(Me.dtData)
        Me.fraNoleggio.Controls.Add(Me.Label3)
        Me.fraNoleggio.Controls.Add(Me.lblPrezzo)
        Me.fraNoleggio.Controls.Add(Me.cmbArticolo)
        Me.fraNoleggio.Controls.Add(Me.Label2)
        Me.fraNoleggio.Controls.Add(Me.ObjCercaCliente1)
        Me.fraNoleggio.Controls.Add(Me.Label1)
        Me.fraNoleggio.Location = New System.Drawing.Point(12, 62)
        Me.fraNoleggio.Name = "fraNoleggio"
        Me.fraNoleggio.Size = New System.Drawing.Size(560, 150)
        Me.fraNoleggio.TabIndex = 1
        Me.fraNoleggio.Text = "Noleggio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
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
        Me.Label2.Location = New System.Drawing.Point(10, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Articolo:"
        '
        'cmbArticolo
        '
        Me.cmbArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArticolo.Location = New System.Drawing.Point(80, 55)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(240, 21)
        Me.cmbArticolo.TabIndex = 5
        '
        'lblPrezzo
        '
        Me.lblPrezzo.AutoSize = True
        Me.lblPrezzo.Location = New System.Drawing.Point(330, 58)
        Me.lblPrezzo.Name = "lblPrezzo"
        Me.lblPrezzo.Size = New System.Drawing.Size(200, 13)
        Me.lblPrezzo.TabIndex = 6
        Me.lblPrezzo.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Data:"
        '
        'dtData
        '
        Me.dtData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtData.Location = New System.Drawing.Point(80, 86)
        Me.dtData.Name = "dtData"
        Me.dtData.Size = New System.Drawing.Size(100, 20)
        Me.dtData.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(195, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Dalle:"
        '
        'dtDalle
        '
        Me.dtDalle.CustomFormat = "HH:mm"
        Me.dtDalle.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDalle.ShowUpDown = True
        Me.dtDalle.Location = New System.Drawing.Point(240, 86)
        Me.dtDalle.Name = "dtDalle"
        Me.dtDalle.Size = New System.Drawing.Size(70, 20)
        Me.dtDalle.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(325, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Alle:"
        '
        'dtAlle
        '
        Me.dtAlle.CustomFormat = "HH:mm"
        Me.dtAlle.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlle.ShowUpDown = True
        Me.dtAlle.Location = New System.Drawing.Point(365, 86)
        Me.dtAlle.Name = "dtAlle"
        Me.dtAlle.Size = New System.Drawing.Size(70, 20)
        Me.dtAlle.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Tempo:"
        '
        'lblTempo
        '
        Me.lblTempo.AutoSize = True
        Me.lblTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTempo.Location = New System.Drawing.Point(80, 122)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(80, 13)
        Me.lblTempo.TabIndex = 14
        Me.lblTempo.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(195, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Totale €:"
        '
        'lblTotale
        '
        Me.lblTotale.AutoSize = True
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(260, 122)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(80, 13)
        Me.lblTotale.TabIndex = 16
        Me.lblTotale.Text = ""
        '
        'fraArticoli
        '
        Me.fraArticoli.TabStop = False
        Me.fraArticoli.Controls.Add(Me.btnEliminaArticolo)
        Me.fraArticoli.Controls.Add(Me.btnAggiungiArticolo)
        Me.fraArticoli.Controls.Add(Me.txtPrezzoArticolo)
        Me.fraArticoli.Controls.Add(Me.Label9)
        Me.fraArticoli.Controls.Add(Me.txtArticolo)
        Me.fraArticoli.Controls.Add(Me.Label8)
        Me.fraArticoli.Location = New System.Drawing.Point(580, 62)
        Me.fraArticoli.Name = "fraArticoli"
        Me.fraArticoli.Size = New System.Drawing.Size(300, 150)
        Me.fraArticoli.TabIndex = 17
        Me.fraArticoli.Text = "Articoli a noleggio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Descrizione:"
        '
        'txtArticolo
        '
        Me.txtArticolo.MaxLength = 255
        Me.txtArticolo.Location = New System.Drawing.Point(90, 22)
        Me.txtArticolo.Name = "txtArticolo"
        Me.txtArticolo.Size = New System.Drawing.Size(200, 20)
        Me.txtArticolo.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Prezzo/ora €:"
        '
        'txtPrezzoArticolo
        '
        Me.txtPrezzoArticolo.Location = New System.Drawing.Point(90, 52)
        Me.txtPrezzoArticolo.Name = "txtPrezzoArticolo"
        Me.txtPrezzoArticolo.Size = New System.Drawing.Size(80, 20)
        Me.txtPrezzoArticolo.TabIndex = 21
        '
        'btnAggiungiArticolo
        '
        Me.btnAggiungiArticolo.Location = New System.Drawing.Point(10, 85)
        Me.btnAggiungiArticolo.Name = "btnAggiungiArticolo"
        Me.btnAggiungiArticolo.Size = New System.Drawing.Size(135, 40)
        Me.btnAggiungiArticolo.TabIndex = 22
        Me.btnAggiungiArticolo.Text = "Nuovo articolo"
        '
        'btnEliminaArticolo
        '
        Me.btnEliminaArticolo.Location = New System.Drawing.Point(155, 85)
        Me.btnEliminaArticolo.Name = "btnEliminaArticolo"
        Me.btnEliminaArticolo.Size = New System.Drawing.Size(135, 40)
        Me.btnEliminaArticolo.TabIndex = 23
        Me.btnEliminaArticolo.Text = "Elimina articolo"
        Me.ToolTip1.SetToolTip(Me.btnEliminaArticolo, "Elimina l'articolo scelto nel noleggio")
        '
        'msNoleggi
        '
        Me.msNoleggi.AllowUserToAddRows = False
        Me.msNoleggi.AllowUserToDeleteRows = False
        Me.msNoleggi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msNoleggi.ColumnCount = 10
        Me.msNoleggi.MultiSelect = False
        Me.msNoleggi.ReadOnly = True
        Me.msNoleggi.RowHeadersVisible = False
        Me.msNoleggi.Location = New System.Drawing.Point(12, 220)
        Me.msNoleggi.Name = "msNoleggi"
        Me.msNoleggi.Size = New System.Drawing.Size(868, 330)
        Me.msNoleggi.TabIndex = 24
        '
        'frmNoleggi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 562)
        Me.Controls.Add(Me.msNoleggi)
        Me.Controls.Add(Me.fraArticoli)
        Me.Controls.Add(Me.fraNoleggio)
        Me.Controls.Add(Me.Toolbar1)
        Me.Name = "frmNoleggi"
        Me.Text = "Noleggi"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.fraNoleggio.ResumeLayout(False)
        Me.fraNoleggio.PerformLayout()
        Me.fraArticoli.ResumeLayout(False)
        Me.fraArticoli.PerformLayout()
        CType(Me.msNoleggi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
