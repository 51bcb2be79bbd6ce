<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPopup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPopup))
        Me.panPopup = New System.Windows.Forms.Panel()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.picChiudi = New System.Windows.Forms.PictureBox()
        Me.picIcona = New System.Windows.Forms.PictureBox()
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.timerVisibilita = New System.Windows.Forms.Timer(Me.components)
        Me.imgIcone = New System.Windows.Forms.ImageList(Me.components)
        Me.panPopup.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.picChiudi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcona, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panPopup
        '
        Me.panPopup.BackColor = System.Drawing.Color.LightBlue
        Me.panPopup.Controls.Add(Me.panel1)
        Me.panPopup.Controls.Add(Me.picIcona)
        Me.panPopup.Controls.Add(Me.lblMessaggio)
        Me.panPopup.Controls.Add(Me.lblNome)
        Me.panPopup.Location = New System.Drawing.Point(2, 2)
        Me.panPopup.Name = "panPopup"
        Me.panPopup.Size = New System.Drawing.Size(258, 126)
        Me.panPopup.TabIndex = 1
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.picChiudi)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(258, 20)
        Me.panel1.TabIndex = 5
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(3, 4)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(102, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Notifica ingresso"
        '
        'picChiudi
        '
        Me.picChiudi.BackgroundImage = CType(resources.GetObject("picChiudi.BackgroundImage"), System.Drawing.Image)
        Me.picChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picChiudi.Location = New System.Drawing.Point(236, 1)
        Me.picChiudi.Name = "picChiudi"
        Me.picChiudi.Size = New System.Drawing.Size(19, 19)
        Me.picChiudi.TabIndex = 3
        Me.picChiudi.TabStop = False
        '
        'picIcona
        '
        Me.picIcona.Location = New System.Drawing.Point(115, 22)
        Me.picIcona.Name = "picIcona"
        Me.picIcona.Size = New System.Drawing.Size(32, 32)
        Me.picIcona.TabIndex = 2
        Me.picIcona.TabStop = False
        '
        'lblMessaggio
        '
        Me.lblMessaggio.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio.Location = New System.Drawing.Point(3, 53)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(252, 32)
        Me.lblMessaggio.TabIndex = 1
        Me.lblMessaggio.Text = "messaggio"
        Me.lblMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessaggio.UseCompatibleTextRendering = True
        '
        'lblNome
        '
        Me.lblNome.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.Location = New System.Drawing.Point(3, 85)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(252, 34)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "nome"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNome.UseCompatibleTextRendering = True
        '
        'timerVisibilita
        '
        '
        'imgIcone
        '
        Me.imgIcone.ImageStream = CType(resources.GetObject("imgIcone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcone.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcone.Images.SetKeyName(0, "ok")
        Me.imgIcone.Images.SetKeyName(1, "notok")
        '
        'frmPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(262, 130)
        Me.Controls.Add(Me.panPopup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPopup"
        Me.Text = "frmPopup"
        Me.panPopup.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        CType(Me.picChiudi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcona, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panPopup As Panel
    Private WithEvents panel1 As Panel
    Private WithEvents label1 As Label
    Private WithEvents picChiudi As PictureBox
    Private WithEvents picIcona As PictureBox
    Private WithEvents lblMessaggio As Label
    Private WithEvents lblNome As Label
    Private WithEvents timerVisibilita As Timer
    Private WithEvents imgIcone As ImageList
End Class
