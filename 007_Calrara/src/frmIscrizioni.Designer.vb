<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIscrizioni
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtDal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtAl = New System.Windows.Forms.DateTimePicker()
        Me.lstAttivita = New System.Windows.Forms.ListView()
        Me.colAttivita = New System.Windows.Forms.ColumnHeader()
        Me.colCosto = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuota = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIngressi = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbAzzeramento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.Toolbar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(520, 56)
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuova"
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button2.Tag = "salva"
        Me._Toolbar1_Button2.Text = "Salva"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(70, 53)
        Me._Toolbar1_Button3.Tag = "chiudi"
        Me._Toolbar1_Button3.Text = "Chiudi"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cliente:"
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(130, 64)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(250, 41)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(12, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Dal:"
        '
        'dtDal
        '
        Me.dtDal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDal.Location = New System.Drawing.Point(130, 114)
        Me.dtDal.Name = "dtDal"
        Me.dtDal.Size = New System.Drawing.Size(110, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(260, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Al:"
        '
        'dtAl
        '
        Me.dtAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAl.Location = New System.Drawing.Point(290, 114)
        Me.dtAl.Name = "dtAl"
        Me.dtAl.Size = New System.Drawing.Size(110, 20)
        '
        'lstAttivita
        '
        Me.lstAttivita.CheckBoxes = True
        Me.lstAttivita.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAttivita, Me.colCosto})
        Me.lstAttivita.FullRowSelect = True
        Me.lstAttivita.Location = New System.Drawing.Point(12, 146)
        Me.lstAttivita.Name = "lstAttivita"
        Me.lstAttivita.Size = New System.Drawing.Size(496, 220)
        Me.lstAttivita.View = System.Windows.Forms.View.Details
        '
        'colAttivita
        '
        Me.colAttivita.Text = "Attività"
        Me.colAttivita.Width = 360
        '
        'colCosto
        '
        Me.colCosto.Text = "Costo"
        Me.colCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colCosto.Width = 110
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(12, 382)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Quota iscrizione:"
        '
        'txtQuota
        '
        Me.txtQuota.Location = New System.Drawing.Point(200, 378)
        Me.txtQuota.Name = "txtQuota"
        Me.txtQuota.Size = New System.Drawing.Size(100, 20)
        Me.txtQuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(12, 410)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "N. ingressi (0 = illimitati):"
        '
        'txtIngressi
        '
        Me.txtIngressi.Location = New System.Drawing.Point(200, 406)
        Me.txtIngressi.Name = "txtIngressi"
        Me.txtIngressi.Size = New System.Drawing.Size(100, 20)
        Me.txtIngressi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(12, 438)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Azzeramento ingressi:"
        '
        'cmbAzzeramento
        '
        Me.cmbAzzeramento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAzzeramento.Location = New System.Drawing.Point(200, 434)
        Me.cmbAzzeramento.Name = "cmbAzzeramento"
        Me.cmbAzzeramento.Size = New System.Drawing.Size(200, 21)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(12, 472)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "TOTALE €:"
        '
        'lblTotale
        '
        Me.lblTotale.AutoSize = True
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(200, 472)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Text = "0,00"
        '
        'frmIscrizioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 505)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbAzzeramento)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtIngressi)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtQuota)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstAttivita)
        Me.Controls.Add(Me.dtAl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtDal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ObjCercaCliente1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Toolbar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIscrizioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ISCRIZIONE ATTIVITA'"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ObjCercaCliente1 As Calrara.objCercaCliente
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtDal As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstAttivita As System.Windows.Forms.ListView
    Friend WithEvents colAttivita As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCosto As System.Windows.Forms.ColumnHeader
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtQuota As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtIngressi As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbAzzeramento As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblTotale As System.Windows.Forms.Label
End Class
