<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSceltaOrario
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents _cmdCheckNumero_1 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_2 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_3 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_4 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_5 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_6 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_7 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_8 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_9 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_10 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_12 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckNumero_11 As System.Windows.Forms.Button
    Public WithEvents _optSSconto_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optSSconto_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgSSconto_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgSSconto_1 As System.Windows.Forms.PictureBox
    Public WithEvents fraSSconto As System.Windows.Forms.Panel
    Public WithEvents _optPSconto_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPSconto_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgPSconto_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgPSconto_1 As System.Windows.Forms.PictureBox
    Public WithEvents fraPSconto As System.Windows.Forms.Panel
    Public WithEvents txtSconto As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents lblScontato As System.Windows.Forms.Label
    Public WithEvents lblTotale As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents fraSconto As System.Windows.Forms.Panel
    Public WithEvents _cmbFascia_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFascia_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFascia_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFascia_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmdSceltaTuttoGiorno_1 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaTuttoGiorno_2 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaTuttoGiorno_0 As System.Windows.Forms.Button
    Public WithEvents lblMessaggio As System.Windows.Forms.Label
    Public WithEvents _lblOre_1 As System.Windows.Forms.Label
    Public WithEvents _lblMessaggioOre_1 As System.Windows.Forms.Label
    Public WithEvents _lblMessaggioOre_0 As System.Windows.Forms.Label
    Public WithEvents _lblOre_0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblFascia As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents fraOrario As System.Windows.Forms.Panel
    Public WithEvents lblTitolo As System.Windows.Forms.Label
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaOrario))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._cmdCheckNumero_1 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_2 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_3 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_4 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_5 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_6 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_7 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_8 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_9 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_10 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_12 = New System.Windows.Forms.Button
        Me._cmdCheckNumero_11 = New System.Windows.Forms.Button
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.fraSconto = New System.Windows.Forms.Panel
        Me.txtSconto = New System.Windows.Forms.TextBox
        Me.fraSSconto = New System.Windows.Forms.Panel
        Me._optSSconto_0 = New System.Windows.Forms.RadioButton
        Me._optSSconto_1 = New System.Windows.Forms.RadioButton
        Me._imgSSconto_0 = New System.Windows.Forms.PictureBox
        Me._imgSSconto_1 = New System.Windows.Forms.PictureBox
        Me.fraPSconto = New System.Windows.Forms.Panel
        Me._optPSconto_0 = New System.Windows.Forms.RadioButton
        Me._optPSconto_1 = New System.Windows.Forms.RadioButton
        Me._imgPSconto_0 = New System.Windows.Forms.PictureBox
        Me._imgPSconto_1 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lblScontato = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblTotale = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.fraOrario = New System.Windows.Forms.Panel
        Me._cmbFascia_0 = New System.Windows.Forms.ComboBox
        Me._cmbFascia_1 = New System.Windows.Forms.ComboBox
        Me._cmbFascia_2 = New System.Windows.Forms.ComboBox
        Me._cmbFascia_3 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.panFasce = New System.Windows.Forms.Panel
        Me._cmdSceltaTuttoGiorno_2 = New System.Windows.Forms.Button
        Me._cmdSceltaTuttoGiorno_0 = New System.Windows.Forms.Button
        Me._cmdSceltaTuttoGiorno_1 = New System.Windows.Forms.Button
        Me.panFasciaManuale = New System.Windows.Forms.Panel
        Me.panMessaggioOre = New System.Windows.Forms.Panel
        Me._lblOre_1 = New System.Windows.Forms.Label
        Me._lblOre_0 = New System.Windows.Forms.Label
        Me._lblMessaggioOre_1 = New System.Windows.Forms.Label
        Me._lblMessaggioOre_0 = New System.Windows.Forms.Label
        Me.lblFascia = New System.Windows.Forms.Label
        Me.lblMessaggio = New System.Windows.Forms.Label
        Me.panQuantita = New System.Windows.Forms.Panel
        Me.txtQuantitaPrecedente = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtQuantita = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdRicercaConferma = New System.Windows.Forms.Button
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.panOrario = New System.Windows.Forms.Panel
        Me.txtOrarioPrecedente = New System.Windows.Forms.TextBox
        Me.cmbOrarioOre = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbOrarioMinuti = New System.Windows.Forms.ComboBox
        Me.btnOraCorrente = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.fraSconto.SuspendLayout()
        Me.fraSSconto.SuspendLayout()
        CType(Me._imgSSconto_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSSconto_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPSconto.SuspendLayout()
        CType(Me._imgPSconto_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgPSconto_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOrario.SuspendLayout()
        Me.panFasce.SuspendLayout()
        Me.panFasciaManuale.SuspendLayout()
        Me.panMessaggioOre.SuspendLayout()
        Me.panQuantita.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panOrario.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cmdCheckNumero_1
        '
        Me._cmdCheckNumero_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_1.Location = New System.Drawing.Point(320, 46)
        Me._cmdCheckNumero_1.Name = "_cmdCheckNumero_1"
        Me._cmdCheckNumero_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_1.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_1.TabIndex = 8
        Me._cmdCheckNumero_1.Text = "1"
        Me._cmdCheckNumero_1.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_2
        '
        Me._cmdCheckNumero_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_2.Location = New System.Drawing.Point(376, 46)
        Me._cmdCheckNumero_2.Name = "_cmdCheckNumero_2"
        Me._cmdCheckNumero_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_2.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_2.TabIndex = 9
        Me._cmdCheckNumero_2.Text = "2"
        Me._cmdCheckNumero_2.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_3
        '
        Me._cmdCheckNumero_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_3.Location = New System.Drawing.Point(432, 46)
        Me._cmdCheckNumero_3.Name = "_cmdCheckNumero_3"
        Me._cmdCheckNumero_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_3.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_3.TabIndex = 10
        Me._cmdCheckNumero_3.Text = "3"
        Me._cmdCheckNumero_3.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_4
        '
        Me._cmdCheckNumero_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_4.Location = New System.Drawing.Point(320, 90)
        Me._cmdCheckNumero_4.Name = "_cmdCheckNumero_4"
        Me._cmdCheckNumero_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_4.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_4.TabIndex = 11
        Me._cmdCheckNumero_4.Text = "4"
        Me._cmdCheckNumero_4.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_5
        '
        Me._cmdCheckNumero_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_5.Location = New System.Drawing.Point(376, 90)
        Me._cmdCheckNumero_5.Name = "_cmdCheckNumero_5"
        Me._cmdCheckNumero_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_5.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_5.TabIndex = 12
        Me._cmdCheckNumero_5.Text = "5"
        Me._cmdCheckNumero_5.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_6
        '
        Me._cmdCheckNumero_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_6.Location = New System.Drawing.Point(432, 90)
        Me._cmdCheckNumero_6.Name = "_cmdCheckNumero_6"
        Me._cmdCheckNumero_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_6.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_6.TabIndex = 13
        Me._cmdCheckNumero_6.Text = "6"
        Me._cmdCheckNumero_6.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_7
        '
        Me._cmdCheckNumero_7.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_7.Location = New System.Drawing.Point(320, 134)
        Me._cmdCheckNumero_7.Name = "_cmdCheckNumero_7"
        Me._cmdCheckNumero_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_7.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_7.TabIndex = 14
        Me._cmdCheckNumero_7.Text = "7"
        Me._cmdCheckNumero_7.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_8
        '
        Me._cmdCheckNumero_8.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_8.Location = New System.Drawing.Point(376, 134)
        Me._cmdCheckNumero_8.Name = "_cmdCheckNumero_8"
        Me._cmdCheckNumero_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_8.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_8.TabIndex = 15
        Me._cmdCheckNumero_8.Text = "8"
        Me._cmdCheckNumero_8.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_9
        '
        Me._cmdCheckNumero_9.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_9.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_9.Location = New System.Drawing.Point(432, 134)
        Me._cmdCheckNumero_9.Name = "_cmdCheckNumero_9"
        Me._cmdCheckNumero_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_9.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_9.TabIndex = 16
        Me._cmdCheckNumero_9.Text = "9"
        Me._cmdCheckNumero_9.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_10
        '
        Me._cmdCheckNumero_10.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_10.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_10.Location = New System.Drawing.Point(376, 178)
        Me._cmdCheckNumero_10.Name = "_cmdCheckNumero_10"
        Me._cmdCheckNumero_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_10.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_10.TabIndex = 18
        Me._cmdCheckNumero_10.Text = "0"
        Me._cmdCheckNumero_10.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_12
        '
        Me._cmdCheckNumero_12.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_12.Location = New System.Drawing.Point(320, 178)
        Me._cmdCheckNumero_12.Name = "_cmdCheckNumero_12"
        Me._cmdCheckNumero_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_12.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_12.TabIndex = 17
        Me._cmdCheckNumero_12.Text = ","
        Me._cmdCheckNumero_12.UseVisualStyleBackColor = True
        '
        '_cmdCheckNumero_11
        '
        Me._cmdCheckNumero_11.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCheckNumero_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCheckNumero_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdCheckNumero_11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCheckNumero_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCheckNumero_11.Location = New System.Drawing.Point(432, 178)
        Me._cmdCheckNumero_11.Name = "_cmdCheckNumero_11"
        Me._cmdCheckNumero_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCheckNumero_11.Size = New System.Drawing.Size(57, 45)
        Me._cmdCheckNumero_11.TabIndex = 19
        Me._cmdCheckNumero_11.Text = "canc"
        Me._cmdCheckNumero_11.UseVisualStyleBackColor = True
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = True
        Me.lblTitolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitolo.ForeColor = System.Drawing.Color.Red
        Me.lblTitolo.Location = New System.Drawing.Point(3, 7)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitolo.Size = New System.Drawing.Size(139, 15)
        Me.lblTitolo.TabIndex = 15
        Me.lblTitolo.Text = "Inserisci o seleziona"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraSconto
        '
        Me.fraSconto.BackColor = System.Drawing.Color.Transparent
        Me.fraSconto.Controls.Add(Me.txtSconto)
        Me.fraSconto.Controls.Add(Me.fraSSconto)
        Me.fraSconto.Controls.Add(Me.fraPSconto)
        Me.fraSconto.Controls.Add(Me.Label15)
        Me.fraSconto.Controls.Add(Me.Label43)
        Me.fraSconto.Controls.Add(Me.lblScontato)
        Me.fraSconto.Controls.Add(Me.Label11)
        Me.fraSconto.Controls.Add(Me.lblTotale)
        Me.fraSconto.Controls.Add(Me.Label10)
        Me.fraSconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraSconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSconto.Location = New System.Drawing.Point(11, 26)
        Me.fraSconto.Name = "fraSconto"
        Me.fraSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSconto.Size = New System.Drawing.Size(276, 223)
        Me.fraSconto.TabIndex = 31
        Me.fraSconto.Text = "Frame1"
        '
        'txtSconto
        '
        Me.txtSconto.AcceptsReturn = True
        Me.txtSconto.BackColor = System.Drawing.Color.White
        Me.txtSconto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSconto.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSconto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSconto.Location = New System.Drawing.Point(126, 100)
        Me.txtSconto.MaxLength = 0
        Me.txtSconto.Name = "txtSconto"
        Me.txtSconto.ReadOnly = True
        Me.txtSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSconto.Size = New System.Drawing.Size(75, 34)
        Me.txtSconto.TabIndex = 23
        Me.txtSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraSSconto
        '
        Me.fraSSconto.BackColor = System.Drawing.Color.Transparent
        Me.fraSSconto.Controls.Add(Me._optSSconto_0)
        Me.fraSSconto.Controls.Add(Me._optSSconto_1)
        Me.fraSSconto.Controls.Add(Me._imgSSconto_0)
        Me.fraSSconto.Controls.Add(Me._imgSSconto_1)
        Me.fraSSconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraSSconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSSconto.Location = New System.Drawing.Point(0, 84)
        Me.fraSSconto.Name = "fraSSconto"
        Me.fraSSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSSconto.Size = New System.Drawing.Size(123, 63)
        Me.fraSSconto.TabIndex = 49
        '
        '_optSSconto_0
        '
        Me._optSSconto_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSSconto_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSSconto_0.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSSconto_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSSconto_0.Location = New System.Drawing.Point(28, 0)
        Me._optSSconto_0.Name = "_optSSconto_0"
        Me._optSSconto_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSSconto_0.Size = New System.Drawing.Size(90, 27)
        Me._optSSconto_0.TabIndex = 21
        Me._optSSconto_0.TabStop = True
        Me._optSSconto_0.Text = "Sconto"
        Me._optSSconto_0.UseVisualStyleBackColor = False
        '
        '_optSSconto_1
        '
        Me._optSSconto_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSSconto_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSSconto_1.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSSconto_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSSconto_1.Location = New System.Drawing.Point(28, 30)
        Me._optSSconto_1.Name = "_optSSconto_1"
        Me._optSSconto_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSSconto_1.Size = New System.Drawing.Size(90, 27)
        Me._optSSconto_1.TabIndex = 22
        Me._optSSconto_1.TabStop = True
        Me._optSSconto_1.Text = "Ricarico"
        Me._optSSconto_1.UseVisualStyleBackColor = False
        '
        '_imgSSconto_0
        '
        Me._imgSSconto_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSSconto_0.Location = New System.Drawing.Point(0, 2)
        Me._imgSSconto_0.Name = "_imgSSconto_0"
        Me._imgSSconto_0.Size = New System.Drawing.Size(25, 25)
        Me._imgSSconto_0.TabIndex = 52
        Me._imgSSconto_0.TabStop = False
        Me._imgSSconto_0.Visible = False
        '
        '_imgSSconto_1
        '
        Me._imgSSconto_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgSSconto_1.Location = New System.Drawing.Point(0, 32)
        Me._imgSSconto_1.Name = "_imgSSconto_1"
        Me._imgSSconto_1.Size = New System.Drawing.Size(25, 25)
        Me._imgSSconto_1.TabIndex = 53
        Me._imgSSconto_1.TabStop = False
        Me._imgSSconto_1.Visible = False
        '
        'fraPSconto
        '
        Me.fraPSconto.BackColor = System.Drawing.Color.Transparent
        Me.fraPSconto.Controls.Add(Me._optPSconto_0)
        Me.fraPSconto.Controls.Add(Me._optPSconto_1)
        Me.fraPSconto.Controls.Add(Me._imgPSconto_0)
        Me.fraPSconto.Controls.Add(Me._imgPSconto_1)
        Me.fraPSconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraPSconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPSconto.Location = New System.Drawing.Point(207, 84)
        Me.fraPSconto.Name = "fraPSconto"
        Me.fraPSconto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPSconto.Size = New System.Drawing.Size(69, 63)
        Me.fraPSconto.TabIndex = 46
        '
        '_optPSconto_0
        '
        Me._optPSconto_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPSconto_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPSconto_0.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPSconto_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPSconto_0.Location = New System.Drawing.Point(27, 0)
        Me._optPSconto_0.Name = "_optPSconto_0"
        Me._optPSconto_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPSconto_0.Size = New System.Drawing.Size(39, 27)
        Me._optPSconto_0.TabIndex = 19
        Me._optPSconto_0.TabStop = True
        Me._optPSconto_0.Text = "%"
        Me._optPSconto_0.UseVisualStyleBackColor = False
        '
        '_optPSconto_1
        '
        Me._optPSconto_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPSconto_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPSconto_1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPSconto_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPSconto_1.Location = New System.Drawing.Point(27, 29)
        Me._optPSconto_1.Name = "_optPSconto_1"
        Me._optPSconto_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPSconto_1.Size = New System.Drawing.Size(39, 27)
        Me._optPSconto_1.TabIndex = 20
        Me._optPSconto_1.TabStop = True
        Me._optPSconto_1.Text = "€"
        Me._optPSconto_1.UseVisualStyleBackColor = False
        '
        '_imgPSconto_0
        '
        Me._imgPSconto_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPSconto_0.Location = New System.Drawing.Point(0, 2)
        Me._imgPSconto_0.Name = "_imgPSconto_0"
        Me._imgPSconto_0.Size = New System.Drawing.Size(25, 25)
        Me._imgPSconto_0.TabIndex = 49
        Me._imgPSconto_0.TabStop = False
        Me._imgPSconto_0.Visible = False
        '
        '_imgPSconto_1
        '
        Me._imgPSconto_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgPSconto_1.Location = New System.Drawing.Point(0, 32)
        Me._imgPSconto_1.Name = "_imgPSconto_1"
        Me._imgPSconto_1.Size = New System.Drawing.Size(25, 25)
        Me._imgPSconto_1.TabIndex = 50
        Me._imgPSconto_1.TabStop = False
        Me._imgPSconto_1.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(238, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(24, 26)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "€"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(238, 27)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(24, 26)
        Me.Label43.TabIndex = 41
        Me.Label43.Text = "€"
        '
        'lblScontato
        '
        Me.lblScontato.BackColor = System.Drawing.Color.Yellow
        Me.lblScontato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblScontato.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScontato.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScontato.ForeColor = System.Drawing.Color.Red
        Me.lblScontato.Location = New System.Drawing.Point(126, 170)
        Me.lblScontato.Name = "lblScontato"
        Me.lblScontato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScontato.Size = New System.Drawing.Size(112, 41)
        Me.lblScontato.TabIndex = 37
        Me.lblScontato.Text = "0,00"
        Me.lblScontato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(3, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(109, 15)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Totale scontato:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.Yellow
        Me.lblTotale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotale.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotale.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.ForeColor = System.Drawing.Color.Red
        Me.lblTotale.Location = New System.Drawing.Point(126, 20)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotale.Size = New System.Drawing.Size(112, 41)
        Me.lblTotale.TabIndex = 36
        Me.lblTotale.Text = "0,00"
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(12, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(94, 15)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Totale listino:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fraOrario
        '
        Me.fraOrario.BackColor = System.Drawing.Color.Transparent
        Me.fraOrario.Controls.Add(Me._cmbFascia_0)
        Me.fraOrario.Controls.Add(Me._cmbFascia_1)
        Me.fraOrario.Controls.Add(Me._cmbFascia_2)
        Me.fraOrario.Controls.Add(Me._cmbFascia_3)
        Me.fraOrario.Controls.Add(Me.Label2)
        Me.fraOrario.Controls.Add(Me.Label1)
        Me.fraOrario.Controls.Add(Me.Label8)
        Me.fraOrario.Controls.Add(Me.Label3)
        Me.fraOrario.Controls.Add(Me.panFasce)
        Me.fraOrario.Controls.Add(Me.panFasciaManuale)
        Me.fraOrario.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraOrario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOrario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOrario.Location = New System.Drawing.Point(22, 28)
        Me.fraOrario.Name = "fraOrario"
        Me.fraOrario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOrario.Size = New System.Drawing.Size(265, 221)
        Me.fraOrario.TabIndex = 18
        '
        '_cmbFascia_0
        '
        Me._cmbFascia_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFascia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFascia_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFascia_0.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFascia_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFascia_0.Location = New System.Drawing.Point(84, 8)
        Me._cmbFascia_0.Name = "_cmbFascia_0"
        Me._cmbFascia_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFascia_0.Size = New System.Drawing.Size(64, 33)
        Me._cmbFascia_0.TabIndex = 1
        '
        '_cmbFascia_1
        '
        Me._cmbFascia_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFascia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFascia_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFascia_1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFascia_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFascia_1.Location = New System.Drawing.Point(175, 7)
        Me._cmbFascia_1.Name = "_cmbFascia_1"
        Me._cmbFascia_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFascia_1.Size = New System.Drawing.Size(64, 33)
        Me._cmbFascia_1.TabIndex = 2
        '
        '_cmbFascia_2
        '
        Me._cmbFascia_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFascia_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFascia_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFascia_2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFascia_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFascia_2.Location = New System.Drawing.Point(84, 52)
        Me._cmbFascia_2.Name = "_cmbFascia_2"
        Me._cmbFascia_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFascia_2.Size = New System.Drawing.Size(64, 33)
        Me._cmbFascia_2.TabIndex = 3
        '
        '_cmbFascia_3
        '
        Me._cmbFascia_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbFascia_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbFascia_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbFascia_3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbFascia_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbFascia_3.Location = New System.Drawing.Point(175, 51)
        Me._cmbFascia_3.Name = "_cmbFascia_3"
        Me._cmbFascia_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbFascia_3.Size = New System.Drawing.Size(64, 33)
        Me._cmbFascia_3.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(154, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(15, 24)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(154, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(15, 24)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(38, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(40, 14)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Dalle:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(45, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(33, 14)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Alle:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panFasce
        '
        Me.panFasce.Controls.Add(Me._cmdSceltaTuttoGiorno_2)
        Me.panFasce.Controls.Add(Me._cmdSceltaTuttoGiorno_0)
        Me.panFasce.Controls.Add(Me._cmdSceltaTuttoGiorno_1)
        Me.panFasce.Location = New System.Drawing.Point(25, 94)
        Me.panFasce.Name = "panFasce"
        Me.panFasce.Size = New System.Drawing.Size(221, 127)
        Me.panFasce.TabIndex = 31
        '
        '_cmdSceltaTuttoGiorno_2
        '
        Me._cmdSceltaTuttoGiorno_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaTuttoGiorno_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaTuttoGiorno_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaTuttoGiorno_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaTuttoGiorno_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaTuttoGiorno_2.Location = New System.Drawing.Point(6, 79)
        Me._cmdSceltaTuttoGiorno_2.Name = "_cmdSceltaTuttoGiorno_2"
        Me._cmdSceltaTuttoGiorno_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaTuttoGiorno_2.Size = New System.Drawing.Size(207, 39)
        Me._cmdSceltaTuttoGiorno_2.TabIndex = 7
        Me._cmdSceltaTuttoGiorno_2.Text = "Sera (14.00-23.59)"
        Me._cmdSceltaTuttoGiorno_2.UseVisualStyleBackColor = True
        '
        '_cmdSceltaTuttoGiorno_0
        '
        Me._cmdSceltaTuttoGiorno_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaTuttoGiorno_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaTuttoGiorno_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaTuttoGiorno_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaTuttoGiorno_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaTuttoGiorno_0.Location = New System.Drawing.Point(6, 3)
        Me._cmdSceltaTuttoGiorno_0.Name = "_cmdSceltaTuttoGiorno_0"
        Me._cmdSceltaTuttoGiorno_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaTuttoGiorno_0.Size = New System.Drawing.Size(207, 39)
        Me._cmdSceltaTuttoGiorno_0.TabIndex = 5
        Me._cmdSceltaTuttoGiorno_0.Text = "Tutto il giorno"
        Me._cmdSceltaTuttoGiorno_0.UseVisualStyleBackColor = True
        '
        '_cmdSceltaTuttoGiorno_1
        '
        Me._cmdSceltaTuttoGiorno_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSceltaTuttoGiorno_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSceltaTuttoGiorno_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdSceltaTuttoGiorno_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdSceltaTuttoGiorno_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSceltaTuttoGiorno_1.Location = New System.Drawing.Point(6, 41)
        Me._cmdSceltaTuttoGiorno_1.Name = "_cmdSceltaTuttoGiorno_1"
        Me._cmdSceltaTuttoGiorno_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSceltaTuttoGiorno_1.Size = New System.Drawing.Size(207, 39)
        Me._cmdSceltaTuttoGiorno_1.TabIndex = 6
        Me._cmdSceltaTuttoGiorno_1.Text = "Mattina (00.00-14.00)"
        Me._cmdSceltaTuttoGiorno_1.UseVisualStyleBackColor = True
        '
        'panFasciaManuale
        '
        Me.panFasciaManuale.Controls.Add(Me.panMessaggioOre)
        Me.panFasciaManuale.Controls.Add(Me.lblFascia)
        Me.panFasciaManuale.Controls.Add(Me.lblMessaggio)
        Me.panFasciaManuale.Location = New System.Drawing.Point(28, 93)
        Me.panFasciaManuale.Name = "panFasciaManuale"
        Me.panFasciaManuale.Size = New System.Drawing.Size(218, 125)
        Me.panFasciaManuale.TabIndex = 56
        '
        'panMessaggioOre
        '
        Me.panMessaggioOre.Controls.Add(Me._lblOre_1)
        Me.panMessaggioOre.Controls.Add(Me._lblOre_0)
        Me.panMessaggioOre.Controls.Add(Me._lblMessaggioOre_1)
        Me.panMessaggioOre.Controls.Add(Me._lblMessaggioOre_0)
        Me.panMessaggioOre.Location = New System.Drawing.Point(3, 68)
        Me.panMessaggioOre.Name = "panMessaggioOre"
        Me.panMessaggioOre.Size = New System.Drawing.Size(211, 56)
        Me.panMessaggioOre.TabIndex = 56
        '
        '_lblOre_1
        '
        Me._lblOre_1.AutoSize = True
        Me._lblOre_1.BackColor = System.Drawing.Color.Transparent
        Me._lblOre_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOre_1.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOre_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblOre_1.Location = New System.Drawing.Point(184, 24)
        Me._lblOre_1.Name = "_lblOre_1"
        Me._lblOre_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOre_1.Size = New System.Drawing.Size(24, 27)
        Me._lblOre_1.TabIndex = 55
        Me._lblOre_1.Text = "0"
        '
        '_lblOre_0
        '
        Me._lblOre_0.AutoSize = True
        Me._lblOre_0.BackColor = System.Drawing.Color.Transparent
        Me._lblOre_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOre_0.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOre_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblOre_0.Location = New System.Drawing.Point(184, 0)
        Me._lblOre_0.Name = "_lblOre_0"
        Me._lblOre_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOre_0.Size = New System.Drawing.Size(24, 27)
        Me._lblOre_0.TabIndex = 52
        Me._lblOre_0.Text = "0"
        '
        '_lblMessaggioOre_1
        '
        Me._lblMessaggioOre_1.AutoSize = True
        Me._lblMessaggioOre_1.BackColor = System.Drawing.Color.Transparent
        Me._lblMessaggioOre_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMessaggioOre_1.ForeColor = System.Drawing.Color.Red
        Me._lblMessaggioOre_1.Location = New System.Drawing.Point(27, 32)
        Me._lblMessaggioOre_1.Name = "_lblMessaggioOre_1"
        Me._lblMessaggioOre_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMessaggioOre_1.Size = New System.Drawing.Size(104, 15)
        Me._lblMessaggioOre_1.TabIndex = 54
        Me._lblMessaggioOre_1.Text = "n° ore previste:"
        '
        '_lblMessaggioOre_0
        '
        Me._lblMessaggioOre_0.AutoSize = True
        Me._lblMessaggioOre_0.BackColor = System.Drawing.Color.Transparent
        Me._lblMessaggioOre_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMessaggioOre_0.ForeColor = System.Drawing.Color.Red
        Me._lblMessaggioOre_0.Location = New System.Drawing.Point(3, 8)
        Me._lblMessaggioOre_0.Name = "_lblMessaggioOre_0"
        Me._lblMessaggioOre_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMessaggioOre_0.Size = New System.Drawing.Size(128, 15)
        Me._lblMessaggioOre_0.TabIndex = 53
        Me._lblMessaggioOre_0.Text = "n° ore selezionate:"
        '
        'lblFascia
        '
        Me.lblFascia.AutoSize = True
        Me.lblFascia.BackColor = System.Drawing.Color.Transparent
        Me.lblFascia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFascia.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFascia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFascia.Location = New System.Drawing.Point(34, 39)
        Me.lblFascia.Name = "lblFascia"
        Me.lblFascia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFascia.Size = New System.Drawing.Size(152, 27)
        Me.lblFascia.TabIndex = 23
        Me.lblFascia.Text = "08.30 - 14.00"
        Me.lblFascia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMessaggio
        '
        Me.lblMessaggio.BackColor = System.Drawing.Color.Transparent
        Me.lblMessaggio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessaggio.ForeColor = System.Drawing.Color.Red
        Me.lblMessaggio.Location = New System.Drawing.Point(3, 0)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessaggio.Size = New System.Drawing.Size(213, 38)
        Me.lblMessaggio.TabIndex = 24
        Me.lblMessaggio.Text = "l'orario deve essere compreso nella fascia:"
        Me.lblMessaggio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panQuantita
        '
        Me.panQuantita.BackColor = System.Drawing.Color.Transparent
        Me.panQuantita.Controls.Add(Me.txtQuantitaPrecedente)
        Me.panQuantita.Controls.Add(Me.Label4)
        Me.panQuantita.Controls.Add(Me.txtQuantita)
        Me.panQuantita.Controls.Add(Me.Label14)
        Me.panQuantita.Cursor = System.Windows.Forms.Cursors.Default
        Me.panQuantita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panQuantita.Location = New System.Drawing.Point(22, 26)
        Me.panQuantita.Name = "panQuantita"
        Me.panQuantita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.panQuantita.Size = New System.Drawing.Size(265, 223)
        Me.panQuantita.TabIndex = 32
        Me.panQuantita.Text = "Frame1"
        '
        'txtQuantitaPrecedente
        '
        Me.txtQuantitaPrecedente.AcceptsReturn = True
        Me.txtQuantitaPrecedente.BackColor = System.Drawing.Color.White
        Me.txtQuantitaPrecedente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuantitaPrecedente.Font = New System.Drawing.Font("Comic Sans MS", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantitaPrecedente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuantitaPrecedente.Location = New System.Drawing.Point(17, 58)
        Me.txtQuantitaPrecedente.MaxLength = 0
        Me.txtQuantitaPrecedente.Name = "txtQuantitaPrecedente"
        Me.txtQuantitaPrecedente.ReadOnly = True
        Me.txtQuantitaPrecedente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuantitaPrecedente.Size = New System.Drawing.Size(230, 48)
        Me.txtQuantitaPrecedente.TabIndex = 41
        Me.txtQuantitaPrecedente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(75, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(107, 15)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Quantità scelta:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQuantita
        '
        Me.txtQuantita.AcceptsReturn = True
        Me.txtQuantita.BackColor = System.Drawing.Color.White
        Me.txtQuantita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuantita.Font = New System.Drawing.Font("Comic Sans MS", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuantita.Location = New System.Drawing.Point(17, 151)
        Me.txtQuantita.MaxLength = 0
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.ReadOnly = True
        Me.txtQuantita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuantita.Size = New System.Drawing.Size(230, 48)
        Me.txtQuantita.TabIndex = 23
        Me.txtQuantita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(56, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(141, 15)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Quantità precedente:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(357, 282)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(143, 40)
        Me.cmdRicercaConferma.TabIndex = 18
        Me.cmdRicercaConferma.Text = "Conferma"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaAnnulla.Image = CType(resources.GetObject("cmdRicercaAnnulla.Image"), System.Drawing.Image)
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(200, 282)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(158, 40)
        Me.cmdRicercaAnnulla.TabIndex = 19
        Me.cmdRicercaAnnulla.Text = "Annulla / Chiudi"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.cmdRicercaConferma)
        Me.Panel1.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 327)
        Me.Panel1.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTitolo)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_1)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_2)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_3)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_11)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_4)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_12)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_5)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_10)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_6)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_9)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_7)
        Me.Panel2.Controls.Add(Me._cmdCheckNumero_8)
        Me.Panel2.Controls.Add(Me.fraOrario)
        Me.Panel2.Controls.Add(Me.panOrario)
        Me.Panel2.Controls.Add(Me.panQuantita)
        Me.Panel2.Controls.Add(Me.fraSconto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(511, 274)
        Me.Panel2.TabIndex = 20
        '
        'panOrario
        '
        Me.panOrario.Controls.Add(Me.txtOrarioPrecedente)
        Me.panOrario.Controls.Add(Me.cmbOrarioOre)
        Me.panOrario.Controls.Add(Me.Label7)
        Me.panOrario.Controls.Add(Me.cmbOrarioMinuti)
        Me.panOrario.Controls.Add(Me.btnOraCorrente)
        Me.panOrario.Controls.Add(Me.Label6)
        Me.panOrario.Controls.Add(Me.Label5)
        Me.panOrario.Location = New System.Drawing.Point(22, 26)
        Me.panOrario.Name = "panOrario"
        Me.panOrario.Size = New System.Drawing.Size(265, 223)
        Me.panOrario.TabIndex = 33
        '
        'txtOrarioPrecedente
        '
        Me.txtOrarioPrecedente.AcceptsReturn = True
        Me.txtOrarioPrecedente.BackColor = System.Drawing.Color.White
        Me.txtOrarioPrecedente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrarioPrecedente.Font = New System.Drawing.Font("Comic Sans MS", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrarioPrecedente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrarioPrecedente.Location = New System.Drawing.Point(43, 38)
        Me.txtOrarioPrecedente.MaxLength = 0
        Me.txtOrarioPrecedente.Name = "txtOrarioPrecedente"
        Me.txtOrarioPrecedente.ReadOnly = True
        Me.txtOrarioPrecedente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrarioPrecedente.Size = New System.Drawing.Size(179, 48)
        Me.txtOrarioPrecedente.TabIndex = 47
        Me.txtOrarioPrecedente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbOrarioOre
        '
        Me.cmbOrarioOre.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrarioOre.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOrarioOre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrarioOre.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrarioOre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOrarioOre.Location = New System.Drawing.Point(43, 123)
        Me.cmbOrarioOre.Name = "cmbOrarioOre"
        Me.cmbOrarioOre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOrarioOre.Size = New System.Drawing.Size(76, 46)
        Me.cmbOrarioOre.TabIndex = 48
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(63, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(127, 15)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Orario precedente:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbOrarioMinuti
        '
        Me.cmbOrarioMinuti.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrarioMinuti.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOrarioMinuti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrarioMinuti.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrarioMinuti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOrarioMinuti.Location = New System.Drawing.Point(146, 123)
        Me.cmbOrarioMinuti.Name = "cmbOrarioMinuti"
        Me.cmbOrarioMinuti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOrarioMinuti.Size = New System.Drawing.Size(76, 46)
        Me.cmbOrarioMinuti.TabIndex = 49
        '
        'btnOraCorrente
        '
        Me.btnOraCorrente.BackColor = System.Drawing.SystemColors.Control
        Me.btnOraCorrente.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOraCorrente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOraCorrente.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOraCorrente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOraCorrente.Location = New System.Drawing.Point(43, 175)
        Me.btnOraCorrente.Name = "btnOraCorrente"
        Me.btnOraCorrente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOraCorrente.Size = New System.Drawing.Size(179, 39)
        Me.btnOraCorrente.TabIndex = 44
        Me.btnOraCorrente.Text = "Imposta ora corrente"
        Me.btnOraCorrente.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(125, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(17, 29)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(82, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Orario scelto:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSceltaOrario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(513, 327)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaOrario"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "scelta orario"
        Me.fraSconto.ResumeLayout(False)
        Me.fraSconto.PerformLayout()
        Me.fraSSconto.ResumeLayout(False)
        CType(Me._imgSSconto_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSSconto_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPSconto.ResumeLayout(False)
        CType(Me._imgPSconto_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgPSconto_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOrario.ResumeLayout(False)
        Me.fraOrario.PerformLayout()
        Me.panFasce.ResumeLayout(False)
        Me.panFasciaManuale.ResumeLayout(False)
        Me.panFasciaManuale.PerformLayout()
        Me.panMessaggioOre.ResumeLayout(False)
        Me.panMessaggioOre.PerformLayout()
        Me.panQuantita.ResumeLayout(False)
        Me.panQuantita.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panOrario.ResumeLayout(False)
        Me.panOrario.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Public WithEvents panQuantita As System.Windows.Forms.Panel
    Public WithEvents txtQuantita As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents panFasce As System.Windows.Forms.Panel
    Friend WithEvents panFasciaManuale As System.Windows.Forms.Panel
    Friend WithEvents panMessaggioOre As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents txtQuantitaPrecedente As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panOrario As System.Windows.Forms.Panel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents btnOraCorrente As System.Windows.Forms.Button
    Public WithEvents txtOrarioPrecedente As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents cmbOrarioOre As System.Windows.Forms.ComboBox
    Public WithEvents cmbOrarioMinuti As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
End Class
