<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogIn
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
	Public WithEvents txtUtente As System.Windows.Forms.TextBox
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents lblUtente As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblErroreLogin As System.Windows.Forms.Label
    Public WithEvents fraSplash As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogIn))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCopyright = New System.Windows.Forms.LinkLabel()
        Me.cmdChiudi = New System.Windows.Forms.PictureBox()
        Me.fraSplash = New System.Windows.Forms.Panel()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblAccessoDemo = New System.Windows.Forms.Label()
        Me.txtUtente = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblUtente = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblErroreLogin = New System.Windows.Forms.Label()
        CType(Me.cmdChiudi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSplash.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(124, 428)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(251, 14)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.TabStop = True
        Me.lblCopyright.Text = "SOLMEMEX S.n.c. © Copyright 2009 - Tutti i diritti riservati"
        Me.ToolTip1.SetToolTip(Me.lblCopyright, "Visita il sito web della SOLMEMEX https://www.oblenex.net")
        '
        'cmdChiudi
        '
        Me.cmdChiudi.BackColor = System.Drawing.Color.Transparent
        Me.cmdChiudi.BackgroundImage = CType(resources.GetObject("cmdChiudi.BackgroundImage"), System.Drawing.Image)
        Me.cmdChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdChiudi.Location = New System.Drawing.Point(462, 3)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(36, 35)
        Me.cmdChiudi.TabIndex = 19
        Me.cmdChiudi.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdChiudi, "Chiudi il programma")
        '
        'fraSplash
        '
        Me.fraSplash.BackColor = System.Drawing.SystemColors.Control
        Me.fraSplash.BackgroundImage = CType(resources.GetObject("fraSplash.BackgroundImage"), System.Drawing.Image)
        Me.fraSplash.Controls.Add(Me.btnLogin)
        Me.fraSplash.Controls.Add(Me.lblAccessoDemo)
        Me.fraSplash.Controls.Add(Me.lblCopyright)
        Me.fraSplash.Controls.Add(Me.cmdChiudi)
        Me.fraSplash.Controls.Add(Me.txtUtente)
        Me.fraSplash.Controls.Add(Me.txtPassword)
        Me.fraSplash.Controls.Add(Me.lblUtente)
        Me.fraSplash.Controls.Add(Me.Label6)
        Me.fraSplash.Controls.Add(Me.lblErroreLogin)
        Me.fraSplash.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraSplash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSplash.Location = New System.Drawing.Point(5, 4)
        Me.fraSplash.Margin = New System.Windows.Forms.Padding(0)
        Me.fraSplash.Name = "fraSplash"
        Me.fraSplash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSplash.Size = New System.Drawing.Size(499, 449)
        Me.fraSplash.TabIndex = 0
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnLogin.FlatAppearance.BorderSize = 0
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.Black
        Me.btnLogin.Location = New System.Drawing.Point(320, 348)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(157, 49)
        Me.btnLogin.TabIndex = 22
        Me.btnLogin.Text = "Entra"
        Me.btnLogin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'lblAccessoDemo
        '
        Me.lblAccessoDemo.AutoSize = True
        Me.lblAccessoDemo.BackColor = System.Drawing.Color.Transparent
        Me.lblAccessoDemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccessoDemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessoDemo.ForeColor = System.Drawing.Color.Red
        Me.lblAccessoDemo.Location = New System.Drawing.Point(25, 267)
        Me.lblAccessoDemo.Name = "lblAccessoDemo"
        Me.lblAccessoDemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAccessoDemo.Size = New System.Drawing.Size(451, 32)
        Me.lblAccessoDemo.TabIndex = 20
        Me.lblAccessoDemo.Text = "Stai utilizzando una versione Demo. Per accedere:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "inserire in nome utente: ""Amministratore""" &
    "  e cliccare su ""ENTRA"""
        Me.lblAccessoDemo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAccessoDemo.Visible = False
        '
        'txtUtente
        '
        Me.txtUtente.AcceptsReturn = True
        Me.txtUtente.BackColor = System.Drawing.SystemColors.Window
        Me.txtUtente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUtente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUtente.Location = New System.Drawing.Point(134, 348)
        Me.txtUtente.MaxLength = 0
        Me.txtUtente.Name = "txtUtente"
        Me.txtUtente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUtente.Size = New System.Drawing.Size(169, 22)
        Me.txtUtente.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(134, 374)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(169, 22)
        Me.txtPassword.TabIndex = 2
        '
        'lblUtente
        '
        Me.lblUtente.BackColor = System.Drawing.Color.Transparent
        Me.lblUtente.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUtente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUtente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUtente.Location = New System.Drawing.Point(24, 351)
        Me.lblUtente.Name = "lblUtente"
        Me.lblUtente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUtente.Size = New System.Drawing.Size(105, 24)
        Me.lblUtente.TabIndex = 6
        Me.lblUtente.Text = "Nome utente: "
        Me.lblUtente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(24, 374)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(105, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Password: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblErroreLogin
        '
        Me.lblErroreLogin.BackColor = System.Drawing.Color.Transparent
        Me.lblErroreLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErroreLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErroreLogin.ForeColor = System.Drawing.Color.Red
        Me.lblErroreLogin.Location = New System.Drawing.Point(26, 316)
        Me.lblErroreLogin.Name = "lblErroreLogin"
        Me.lblErroreLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErroreLogin.Size = New System.Drawing.Size(448, 16)
        Me.lblErroreLogin.TabIndex = 4
        Me.lblErroreLogin.Text = "label errore"
        Me.lblErroreLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErroreLogin.Visible = False
        '
        'frmLogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(508, 457)
        Me.Controls.Add(Me.fraSplash)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogIn"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        CType(Me.cmdChiudi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSplash.ResumeLayout(False)
        Me.fraSplash.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdChiudi As System.Windows.Forms.PictureBox
    Friend WithEvents lblCopyright As System.Windows.Forms.LinkLabel
    Public WithEvents lblAccessoDemo As System.Windows.Forms.Label
    Friend WithEvents btnLogin As System.Windows.Forms.Button
#End Region
End Class
