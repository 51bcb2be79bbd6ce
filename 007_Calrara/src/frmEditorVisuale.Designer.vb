<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorVisuale
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditorVisuale))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.panStrumenti = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkSelOggetti = New System.Windows.Forms.CheckBox()
        Me.btnImmagineTutti = New System.Windows.Forms.Button()
        Me.grpCestino = New System.Windows.Forms.GroupBox()
        Me.panCestino = New System.Windows.Forms.Panel()
        Me.grpOggetti = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.picFunzione = New System.Windows.Forms.PictureBox()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.lblModello = New System.Windows.Forms.Label()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.panModello = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picModello = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.dgvModello = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.panImgDefault = New System.Windows.Forms.Panel()
        Me.tlpElenco = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.dgvFunzDefault = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvImgDefault = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCaricaNuovaImg = New System.Windows.Forms.Button()
        Me.btnImgDown = New System.Windows.Forms.Button()
        Me.btnNascondiImg = New System.Windows.Forms.Button()
        Me.btnImgUp = New System.Windows.Forms.Button()
        Me.lblDescrizioneElenco = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.panMain.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.panStrumenti.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grpCestino.SuspendLayout()
        Me.grpOggetti.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picFunzione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel46.SuspendLayout()
        Me.Panel47.SuspendLayout()
        CType(Me.picModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.dgvModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panImgDefault.SuspendLayout()
        Me.tlpElenco.SuspendLayout()
        Me.Panel45.SuspendLayout()
        CType(Me.dgvFunzDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvImgDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.AllowDrop = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(20, 119)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(111, 78)
        Me.Panel5.TabIndex = 7
        '
        'Panel4
        '
        Me.Panel4.AllowDrop = True
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(288, 119)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(97, 71)
        Me.Panel4.TabIndex = 8
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(154, 119)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(106, 65)
        Me.Panel3.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.AllowDrop = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(20, 203)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(113, 69)
        Me.Panel2.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(48, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Label1"
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel39)
        Me.Panel1.Controls.Add(Me.Panel33)
        Me.Panel1.Controls.Add(Me.Panel40)
        Me.Panel1.Controls.Add(Me.Panel34)
        Me.Panel1.Controls.Add(Me.Panel41)
        Me.Panel1.Controls.Add(Me.Panel27)
        Me.Panel1.Controls.Add(Me.Panel42)
        Me.Panel1.Controls.Add(Me.Panel35)
        Me.Panel1.Controls.Add(Me.Panel43)
        Me.Panel1.Controls.Add(Me.Panel28)
        Me.Panel1.Controls.Add(Me.Panel44)
        Me.Panel1.Controls.Add(Me.Panel36)
        Me.Panel1.Controls.Add(Me.Panel29)
        Me.Panel1.Controls.Add(Me.Panel37)
        Me.Panel1.Controls.Add(Me.Panel30)
        Me.Panel1.Controls.Add(Me.Panel38)
        Me.Panel1.Controls.Add(Me.Panel31)
        Me.Panel1.Controls.Add(Me.Panel32)
        Me.Panel1.Controls.Add(Me.Panel26)
        Me.Panel1.Controls.Add(Me.Panel25)
        Me.Panel1.Controls.Add(Me.Panel24)
        Me.Panel1.Controls.Add(Me.Panel23)
        Me.Panel1.Controls.Add(Me.Panel22)
        Me.Panel1.Controls.Add(Me.Panel21)
        Me.Panel1.Controls.Add(Me.Panel20)
        Me.Panel1.Controls.Add(Me.Panel19)
        Me.Panel1.Controls.Add(Me.Panel18)
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.Panel15)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.Panel13)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Location = New System.Drawing.Point(14, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(762, 588)
        Me.Panel1.TabIndex = 5
        '
        'Panel39
        '
        Me.Panel39.AllowDrop = True
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel39.Location = New System.Drawing.Point(674, 503)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(113, 69)
        Me.Panel39.TabIndex = 26
        '
        'Panel33
        '
        Me.Panel33.AllowDrop = True
        Me.Panel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel33.Location = New System.Drawing.Point(674, 428)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(113, 69)
        Me.Panel33.TabIndex = 21
        '
        'Panel40
        '
        Me.Panel40.AllowDrop = True
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel40.Location = New System.Drawing.Point(555, 503)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(113, 69)
        Me.Panel40.TabIndex = 27
        '
        'Panel34
        '
        Me.Panel34.AllowDrop = True
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel34.Location = New System.Drawing.Point(674, 353)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(113, 69)
        Me.Panel34.TabIndex = 22
        '
        'Panel41
        '
        Me.Panel41.AllowDrop = True
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Location = New System.Drawing.Point(436, 503)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(113, 69)
        Me.Panel41.TabIndex = 25
        '
        'Panel27
        '
        Me.Panel27.AllowDrop = True
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Location = New System.Drawing.Point(555, 428)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(113, 69)
        Me.Panel27.TabIndex = 21
        '
        'Panel42
        '
        Me.Panel42.AllowDrop = True
        Me.Panel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel42.Location = New System.Drawing.Point(288, 503)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(113, 69)
        Me.Panel42.TabIndex = 22
        '
        'Panel35
        '
        Me.Panel35.AllowDrop = True
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel35.Location = New System.Drawing.Point(674, 278)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(113, 69)
        Me.Panel35.TabIndex = 20
        '
        'Panel43
        '
        Me.Panel43.AllowDrop = True
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel43.Location = New System.Drawing.Point(154, 503)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(113, 69)
        Me.Panel43.TabIndex = 23
        '
        'Panel28
        '
        Me.Panel28.AllowDrop = True
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Location = New System.Drawing.Point(555, 353)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(113, 69)
        Me.Panel28.TabIndex = 22
        '
        'Panel44
        '
        Me.Panel44.AllowDrop = True
        Me.Panel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel44.Location = New System.Drawing.Point(21, 503)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(113, 69)
        Me.Panel44.TabIndex = 24
        '
        'Panel36
        '
        Me.Panel36.AllowDrop = True
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel36.Location = New System.Drawing.Point(674, 203)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(113, 69)
        Me.Panel36.TabIndex = 18
        '
        'Panel29
        '
        Me.Panel29.AllowDrop = True
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Location = New System.Drawing.Point(555, 278)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(113, 69)
        Me.Panel29.TabIndex = 20
        '
        'Panel37
        '
        Me.Panel37.AllowDrop = True
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel37.Location = New System.Drawing.Point(674, 115)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(113, 69)
        Me.Panel37.TabIndex = 19
        '
        'Panel30
        '
        Me.Panel30.AllowDrop = True
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Location = New System.Drawing.Point(555, 203)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(113, 69)
        Me.Panel30.TabIndex = 18
        '
        'Panel38
        '
        Me.Panel38.AllowDrop = True
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel38.Location = New System.Drawing.Point(674, 35)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(113, 69)
        Me.Panel38.TabIndex = 23
        '
        'Panel31
        '
        Me.Panel31.AllowDrop = True
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Location = New System.Drawing.Point(555, 115)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(113, 69)
        Me.Panel31.TabIndex = 19
        '
        'Panel32
        '
        Me.Panel32.AllowDrop = True
        Me.Panel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel32.Location = New System.Drawing.Point(555, 35)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(113, 69)
        Me.Panel32.TabIndex = 23
        '
        'Panel26
        '
        Me.Panel26.AllowDrop = True
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Location = New System.Drawing.Point(436, 428)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(113, 69)
        Me.Panel26.TabIndex = 7
        '
        'Panel25
        '
        Me.Panel25.AllowDrop = True
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Location = New System.Drawing.Point(436, 353)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(113, 69)
        Me.Panel25.TabIndex = 7
        '
        'Panel24
        '
        Me.Panel24.AllowDrop = True
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Location = New System.Drawing.Point(436, 278)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(113, 69)
        Me.Panel24.TabIndex = 7
        '
        'Panel23
        '
        Me.Panel23.AllowDrop = True
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Location = New System.Drawing.Point(436, 203)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(113, 69)
        Me.Panel23.TabIndex = 7
        '
        'Panel22
        '
        Me.Panel22.AllowDrop = True
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Location = New System.Drawing.Point(436, 115)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(113, 69)
        Me.Panel22.TabIndex = 7
        '
        'Panel21
        '
        Me.Panel21.AllowDrop = True
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Location = New System.Drawing.Point(436, 35)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(113, 69)
        Me.Panel21.TabIndex = 17
        '
        'Panel20
        '
        Me.Panel20.AllowDrop = True
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Location = New System.Drawing.Point(288, 428)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(113, 69)
        Me.Panel20.TabIndex = 7
        '
        'Panel19
        '
        Me.Panel19.AllowDrop = True
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Location = New System.Drawing.Point(154, 428)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(113, 69)
        Me.Panel19.TabIndex = 7
        '
        'Panel18
        '
        Me.Panel18.AllowDrop = True
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Location = New System.Drawing.Point(21, 428)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(113, 69)
        Me.Panel18.TabIndex = 7
        '
        'Panel17
        '
        Me.Panel17.AllowDrop = True
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Location = New System.Drawing.Point(288, 353)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(113, 69)
        Me.Panel17.TabIndex = 7
        '
        'Panel16
        '
        Me.Panel16.AllowDrop = True
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(154, 353)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(113, 69)
        Me.Panel16.TabIndex = 7
        '
        'Panel15
        '
        Me.Panel15.AllowDrop = True
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(21, 353)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(113, 69)
        Me.Panel15.TabIndex = 7
        '
        'Panel14
        '
        Me.Panel14.AllowDrop = True
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(288, 278)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(113, 69)
        Me.Panel14.TabIndex = 7
        '
        'Panel13
        '
        Me.Panel13.AllowDrop = True
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(154, 278)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(113, 69)
        Me.Panel13.TabIndex = 7
        '
        'Panel12
        '
        Me.Panel12.AllowDrop = True
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(20, 278)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(113, 69)
        Me.Panel12.TabIndex = 7
        '
        'Panel11
        '
        Me.Panel11.AllowDrop = True
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(288, 203)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(113, 69)
        Me.Panel11.TabIndex = 7
        '
        'Panel9
        '
        Me.Panel9.AllowDrop = True
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(154, 203)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(113, 69)
        Me.Panel9.TabIndex = 7
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Location = New System.Drawing.Point(288, 35)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(128, 78)
        Me.Panel8.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(44, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Label3"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Location = New System.Drawing.Point(154, 35)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(128, 78)
        Me.Panel7.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(44, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Label2"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Location = New System.Drawing.Point(20, 35)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(128, 78)
        Me.Panel6.TabIndex = 1
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.BackColor = System.Drawing.Color.White
        Me.panMain.Controls.Add(Me.Panel1)
        Me.panMain.Location = New System.Drawing.Point(239, 57)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(728, 874)
        Me.panMain.TabIndex = 17
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(8, 748)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.Size = New System.Drawing.Size(225, 187)
        Me.DataGridView1.TabIndex = 18
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator1, Me.ToolStripButton7, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(959, 54)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(47, 51)
        Me.ToolStripButton1.Text = "Nuovo"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(44, 51)
        Me.ToolStripButton2.Text = "Carica"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(38, 51)
        Me.ToolStripButton3.Text = "Salva"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(67, 51)
        Me.ToolStripButton4.Text = "Anteprima"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(46, 51)
        Me.ToolStripButton5.Text = "Chiudi"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.CheckOnClick = True
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(94, 51)
        Me.ToolStripButton7.Text = "Tastiera virtuale"
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.CheckOnClick = True
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(100, 51)
        Me.ToolStripButton6.Text = "Proprietà oggetti"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'panStrumenti
        '
        Me.panStrumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panStrumenti.BackColor = System.Drawing.Color.White
        Me.panStrumenti.Controls.Add(Me.GroupBox2)
        Me.panStrumenti.Controls.Add(Me.grpCestino)
        Me.panStrumenti.Controls.Add(Me.grpOggetti)
        Me.panStrumenti.Location = New System.Drawing.Point(8, 57)
        Me.panStrumenti.Name = "panStrumenti"
        Me.panStrumenti.Size = New System.Drawing.Size(225, 685)
        Me.panStrumenti.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Controls.Add(Me.btnImmagineTutti)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 438)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(212, 243)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Funzioni avanzate"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.12766!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 72.87234!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkSelOggetti, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(195, 165)
        Me.TableLayoutPanel2.TabIndex = 17
        '
        'chkSelOggetti
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkSelOggetti, 2)
        Me.chkSelOggetti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelOggetti.Location = New System.Drawing.Point(3, 3)
        Me.chkSelOggetti.Name = "chkSelOggetti"
        Me.chkSelOggetti.Size = New System.Drawing.Size(155, 44)
        Me.chkSelOggetti.TabIndex = 18
        Me.chkSelOggetti.Text = "Seleziona oggetti contenuti nel riquadro selezionato"
        Me.chkSelOggetti.UseVisualStyleBackColor = True
        '
        'btnImmagineTutti
        '
        Me.btnImmagineTutti.Location = New System.Drawing.Point(5, 190)
        Me.btnImmagineTutti.Name = "btnImmagineTutti"
        Me.btnImmagineTutti.Size = New System.Drawing.Size(196, 40)
        Me.btnImmagineTutti.TabIndex = 7
        Me.btnImmagineTutti.Text = "Aggiungi immagine a tutti gli oggetti contenuti"
        Me.btnImmagineTutti.UseVisualStyleBackColor = True
        '
        'grpCestino
        '
        Me.grpCestino.Controls.Add(Me.panCestino)
        Me.grpCestino.Location = New System.Drawing.Point(9, 12)
        Me.grpCestino.Name = "grpCestino"
        Me.grpCestino.Size = New System.Drawing.Size(206, 77)
        Me.grpCestino.TabIndex = 17
        Me.grpCestino.TabStop = False
        Me.grpCestino.Text = "Trascina gli oggetti qui per eliminarli"
        '
        'panCestino
        '
        Me.panCestino.AllowDrop = True
        Me.panCestino.BackgroundImage = CType(resources.GetObject("panCestino.BackgroundImage"), System.Drawing.Image)
        Me.panCestino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.panCestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panCestino.Location = New System.Drawing.Point(3, 16)
        Me.panCestino.Name = "panCestino"
        Me.panCestino.Size = New System.Drawing.Size(200, 58)
        Me.panCestino.TabIndex = 1
        '
        'grpOggetti
        '
        Me.grpOggetti.Controls.Add(Me.TableLayoutPanel1)
        Me.grpOggetti.Location = New System.Drawing.Point(8, 95)
        Me.grpOggetti.Name = "grpOggetti"
        Me.grpOggetti.Size = New System.Drawing.Size(207, 314)
        Me.grpOggetti.TabIndex = 16
        Me.grpOggetti.TabStop = False
        Me.grpOggetti.Text = "Trascina gli oggetti per inserirli"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.28205!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.71795!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.picFunzione, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel46, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel47, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.picModello, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 250)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(63, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 39)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Etichetta di testo, per impostabile il titolo ai riquadri"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(63, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 39)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Oggetto utilizzabile come pulsante o contenitore di altri oggetti"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(63, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 26)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Funzione da assegnare agli oggetti"
        '
        'picFunzione
        '
        Me.picFunzione.BackgroundImage = CType(resources.GetObject("picFunzione.BackgroundImage"), System.Drawing.Image)
        Me.picFunzione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFunzione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFunzione.Location = New System.Drawing.Point(3, 203)
        Me.picFunzione.Name = "picFunzione"
        Me.picFunzione.Size = New System.Drawing.Size(54, 44)
        Me.picFunzione.TabIndex = 21
        Me.picFunzione.TabStop = False
        '
        'Panel46
        '
        Me.Panel46.Controls.Add(Me.lblModello)
        Me.Panel46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel46.Location = New System.Drawing.Point(3, 53)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(54, 44)
        Me.Panel46.TabIndex = 22
        '
        'lblModello
        '
        Me.lblModello.AutoSize = True
        Me.lblModello.BackColor = System.Drawing.Color.Transparent
        Me.lblModello.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModello.Location = New System.Drawing.Point(3, 14)
        Me.lblModello.Name = "lblModello"
        Me.lblModello.Size = New System.Drawing.Size(48, 16)
        Me.lblModello.TabIndex = 16
        Me.lblModello.Text = "Testo"
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.panModello)
        Me.Panel47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel47.Location = New System.Drawing.Point(3, 3)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(54, 44)
        Me.Panel47.TabIndex = 23
        '
        'panModello
        '
        Me.panModello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panModello.Location = New System.Drawing.Point(6, 10)
        Me.panModello.Name = "panModello"
        Me.panModello.Size = New System.Drawing.Size(45, 26)
        Me.panModello.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(63, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 26)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Immagine di sfondo per gli oggetti"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(63, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 26)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Oggetto utilizzabile come lista per visualizzare dati"
        '
        'picModello
        '
        Me.picModello.BackgroundImage = CType(resources.GetObject("picModello.BackgroundImage"), System.Drawing.Image)
        Me.picModello.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picModello.Location = New System.Drawing.Point(3, 153)
        Me.picModello.Name = "picModello"
        Me.picModello.Size = New System.Drawing.Size(54, 44)
        Me.picModello.TabIndex = 18
        Me.picModello.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.dgvModello)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 103)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(54, 44)
        Me.Panel10.TabIndex = 25
        '
        'dgvModello
        '
        Me.dgvModello.AllowUserToAddRows = False
        Me.dgvModello.AllowUserToDeleteRows = False
        Me.dgvModello.AllowUserToResizeRows = False
        Me.dgvModello.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvModello.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvModello.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3})
        Me.dgvModello.Location = New System.Drawing.Point(6, 3)
        Me.dgvModello.Name = "dgvModello"
        Me.dgvModello.RowHeadersVisible = False
        Me.dgvModello.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvModello.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvModello.Size = New System.Drawing.Size(45, 38)
        Me.dgvModello.TabIndex = 24
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'panImgDefault
        '
        Me.panImgDefault.BackColor = System.Drawing.Color.DodgerBlue
        Me.panImgDefault.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panImgDefault.Controls.Add(Me.tlpElenco)
        Me.panImgDefault.Location = New System.Drawing.Point(8, 700)
        Me.panImgDefault.Name = "panImgDefault"
        Me.panImgDefault.Size = New System.Drawing.Size(217, 330)
        Me.panImgDefault.TabIndex = 18
        Me.panImgDefault.Visible = False
        '
        'tlpElenco
        '
        Me.tlpElenco.ColumnCount = 2
        Me.tlpElenco.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.tlpElenco.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpElenco.Controls.Add(Me.Panel45, 0, 3)
        Me.tlpElenco.Controls.Add(Me.btnCaricaNuovaImg, 0, 5)
        Me.tlpElenco.Controls.Add(Me.btnImgDown, 1, 4)
        Me.tlpElenco.Controls.Add(Me.btnNascondiImg, 1, 0)
        Me.tlpElenco.Controls.Add(Me.btnImgUp, 1, 3)
        Me.tlpElenco.Controls.Add(Me.lblDescrizioneElenco, 0, 1)
        Me.tlpElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpElenco.Location = New System.Drawing.Point(0, 0)
        Me.tlpElenco.Name = "tlpElenco"
        Me.tlpElenco.RowCount = 6
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.tlpElenco.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpElenco.Size = New System.Drawing.Size(215, 328)
        Me.tlpElenco.TabIndex = 17
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.dgvFunzDefault)
        Me.Panel45.Controls.Add(Me.dgvImgDefault)
        Me.Panel45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel45.Location = New System.Drawing.Point(3, 43)
        Me.Panel45.Name = "Panel45"
        Me.tlpElenco.SetRowSpan(Me.Panel45, 2)
        Me.Panel45.Size = New System.Drawing.Size(167, 224)
        Me.Panel45.TabIndex = 10
        '
        'dgvFunzDefault
        '
        Me.dgvFunzDefault.AllowUserToAddRows = False
        Me.dgvFunzDefault.AllowUserToDeleteRows = False
        Me.dgvFunzDefault.AllowUserToResizeColumns = False
        Me.dgvFunzDefault.AllowUserToResizeRows = False
        Me.dgvFunzDefault.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvFunzDefault.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFunzDefault.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn1})
        Me.dgvFunzDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFunzDefault.EnableHeadersVisualStyles = False
        Me.dgvFunzDefault.Location = New System.Drawing.Point(0, 0)
        Me.dgvFunzDefault.MultiSelect = False
        Me.dgvFunzDefault.Name = "dgvFunzDefault"
        Me.dgvFunzDefault.ReadOnly = True
        Me.dgvFunzDefault.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvFunzDefault.RowHeadersVisible = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFunzDefault.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFunzDefault.RowTemplate.Height = 30
        Me.dgvFunzDefault.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvFunzDefault.Size = New System.Drawing.Size(167, 224)
        Me.dgvFunzDefault.TabIndex = 9
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewImageColumn1.HeaderText = "Funzione"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'dgvImgDefault
        '
        Me.dgvImgDefault.AllowUserToAddRows = False
        Me.dgvImgDefault.AllowUserToDeleteRows = False
        Me.dgvImgDefault.AllowUserToResizeColumns = False
        Me.dgvImgDefault.AllowUserToResizeRows = False
        Me.dgvImgDefault.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvImgDefault.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImgDefault.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.dgvImgDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImgDefault.EnableHeadersVisualStyles = False
        Me.dgvImgDefault.Location = New System.Drawing.Point(0, 0)
        Me.dgvImgDefault.MultiSelect = False
        Me.dgvImgDefault.Name = "dgvImgDefault"
        Me.dgvImgDefault.ReadOnly = True
        Me.dgvImgDefault.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvImgDefault.RowHeadersVisible = False
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImgDefault.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvImgDefault.RowTemplate.Height = 30
        Me.dgvImgDefault.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvImgDefault.Size = New System.Drawing.Size(167, 224)
        Me.dgvImgDefault.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Img"
        Me.Column1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Descrizione"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'btnCaricaNuovaImg
        '
        Me.tlpElenco.SetColumnSpan(Me.btnCaricaNuovaImg, 2)
        Me.btnCaricaNuovaImg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCaricaNuovaImg.Location = New System.Drawing.Point(3, 273)
        Me.btnCaricaNuovaImg.Name = "btnCaricaNuovaImg"
        Me.btnCaricaNuovaImg.Size = New System.Drawing.Size(209, 52)
        Me.btnCaricaNuovaImg.TabIndex = 0
        Me.btnCaricaNuovaImg.Text = "Carica nuova immagine"
        Me.btnCaricaNuovaImg.UseVisualStyleBackColor = True
        '
        'btnImgDown
        '
        Me.btnImgDown.BackColor = System.Drawing.Color.White
        Me.btnImgDown.BackgroundImage = CType(resources.GetObject("btnImgDown.BackgroundImage"), System.Drawing.Image)
        Me.btnImgDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImgDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImgDown.Location = New System.Drawing.Point(176, 162)
        Me.btnImgDown.Name = "btnImgDown"
        Me.btnImgDown.Size = New System.Drawing.Size(36, 105)
        Me.btnImgDown.TabIndex = 9
        Me.btnImgDown.UseVisualStyleBackColor = True
        '
        'btnNascondiImg
        '
        Me.btnNascondiImg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNascondiImg.Location = New System.Drawing.Point(176, 3)
        Me.btnNascondiImg.Name = "btnNascondiImg"
        Me.tlpElenco.SetRowSpan(Me.btnNascondiImg, 3)
        Me.btnNascondiImg.Size = New System.Drawing.Size(36, 34)
        Me.btnNascondiImg.TabIndex = 0
        Me.btnNascondiImg.Text = "X"
        Me.btnNascondiImg.UseVisualStyleBackColor = True
        '
        'btnImgUp
        '
        Me.btnImgUp.BackColor = System.Drawing.Color.White
        Me.btnImgUp.BackgroundImage = CType(resources.GetObject("btnImgUp.BackgroundImage"), System.Drawing.Image)
        Me.btnImgUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImgUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImgUp.Location = New System.Drawing.Point(176, 43)
        Me.btnImgUp.Name = "btnImgUp"
        Me.btnImgUp.Size = New System.Drawing.Size(36, 113)
        Me.btnImgUp.TabIndex = 8
        Me.btnImgUp.UseVisualStyleBackColor = True
        '
        'lblDescrizioneElenco
        '
        Me.lblDescrizioneElenco.AutoSize = True
        Me.lblDescrizioneElenco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizioneElenco.ForeColor = System.Drawing.Color.White
        Me.lblDescrizioneElenco.Location = New System.Drawing.Point(3, 15)
        Me.lblDescrizioneElenco.Name = "lblDescrizioneElenco"
        Me.lblDescrizioneElenco.Size = New System.Drawing.Size(155, 13)
        Me.lblDescrizioneElenco.TabIndex = 10
        Me.lblDescrizioneElenco.Text = "Trascina l'immagine per inserirla"
        '
        'frmEditorVisuale
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(959, 883)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.panStrumenti)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.panImgDefault)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditorVisuale"
        Me.Text = "Editor visuale"
        Me.Panel1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.panMain.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panStrumenti.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.grpCestino.ResumeLayout(False)
        Me.grpOggetti.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picFunzione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.Panel47.ResumeLayout(False)
        CType(Me.picModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.dgvModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panImgDefault.ResumeLayout(False)
        Me.tlpElenco.ResumeLayout(False)
        Me.tlpElenco.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        CType(Me.dgvFunzDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvImgDefault, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panStrumenti As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents btnImmagineTutti As System.Windows.Forms.Button
    Friend WithEvents grpOggetti As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpCestino As System.Windows.Forms.GroupBox
    Friend WithEvents picModello As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents picFunzione As System.Windows.Forms.PictureBox
    Friend WithEvents panImgDefault As System.Windows.Forms.Panel
    Friend WithEvents btnNascondiImg As System.Windows.Forms.Button
    Friend WithEvents dgvImgDefault As System.Windows.Forms.DataGridView
    Friend WithEvents btnCaricaNuovaImg As System.Windows.Forms.Button
    Friend WithEvents btnImgUp As System.Windows.Forms.Button
    Friend WithEvents btnImgDown As System.Windows.Forms.Button
    Friend WithEvents panCestino As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkSelOggetti As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlpElenco As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDescrizioneElenco As System.Windows.Forms.Label
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents dgvFunzDefault As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents lblModello As System.Windows.Forms.Label
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents panModello As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents dgvModello As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewButtonColumn

End Class
