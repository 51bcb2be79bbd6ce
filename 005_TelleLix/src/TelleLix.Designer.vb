<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelleLix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Friend WithEvents buttonSave As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents grpDevice As System.Windows.Forms.GroupBox
    Friend WithEvents buttonStart As System.Windows.Forms.Button
    Friend WithEvents buttonStop As System.Windows.Forms.Button
    Friend WithEvents objPreview As System.Windows.Forms.PictureBox
    Friend WithEvents sfdImage As System.Windows.Forms.SaveFileDialog
    Friend WithEvents radioCustomPath As System.Windows.Forms.RadioButton
    Friend WithEvents radioDefaultPath As System.Windows.Forms.RadioButton
    Friend WithEvents panPathCustom As System.Windows.Forms.Panel
    Friend WithEvents cmbDevices As System.Windows.Forms.ComboBox
    Friend WithEvents buttonOptions As System.Windows.Forms.Button
    Friend WithEvents panOpzioni As System.Windows.Forms.Panel
    Friend WithEvents buttonCloseOptions As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents buttonGrab As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelleLix))
        Me.objPreview = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.buttonOptions = New System.Windows.Forms.Button()
        Me.buttonGrab = New System.Windows.Forms.Button()
        Me.buttonStart = New System.Windows.Forms.Button()
        Me.buttonStop = New System.Windows.Forms.Button()
        Me.grpFile = New System.Windows.Forms.GroupBox()
        Me.panPathCustom = New System.Windows.Forms.Panel()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.buttonSave = New System.Windows.Forms.Button()
        Me.radioCustomPath = New System.Windows.Forms.RadioButton()
        Me.radioDefaultPath = New System.Windows.Forms.RadioButton()
        Me.grpDevice = New System.Windows.Forms.GroupBox()
        Me.cmbDevices = New System.Windows.Forms.ComboBox()
        Me.sfdImage = New System.Windows.Forms.SaveFileDialog()
        Me.panOpzioni = New System.Windows.Forms.Panel()
        Me.buttonCloseOptions = New System.Windows.Forms.Button()
        CType(Me.objPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpFile.SuspendLayout()
        Me.panPathCustom.SuspendLayout()
        Me.grpDevice.SuspendLayout()
        Me.panOpzioni.SuspendLayout()
        Me.SuspendLayout()
        '
        'objPreview
        '
        Me.objPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.objPreview.Location = New System.Drawing.Point(13, 20)
        Me.objPreview.Name = "objPreview"
        Me.objPreview.Size = New System.Drawing.Size(352, 288)
        Me.objPreview.TabIndex = 0
        Me.objPreview.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.buttonOptions)
        Me.GroupBox1.Controls.Add(Me.buttonGrab)
        Me.GroupBox1.Controls.Add(Me.buttonStart)
        Me.GroupBox1.Controls.Add(Me.buttonStop)
        Me.GroupBox1.Controls.Add(Me.objPreview)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(529, 316)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "WebCam"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(371, 254)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 54)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Chiudi finestra"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'buttonOptions
        '
        Me.buttonOptions.Enabled = False
        Me.buttonOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonOptions.Image = CType(resources.GetObject("buttonOptions.Image"), System.Drawing.Image)
        Me.buttonOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonOptions.Location = New System.Drawing.Point(371, 179)
        Me.buttonOptions.Name = "buttonOptions"
        Me.buttonOptions.Size = New System.Drawing.Size(145, 54)
        Me.buttonOptions.TabIndex = 9
        Me.buttonOptions.Text = " Opzioni"
        Me.buttonOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'buttonGrab
        '
        Me.buttonGrab.Enabled = False
        Me.buttonGrab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonGrab.Image = CType(resources.GetObject("buttonGrab.Image"), System.Drawing.Image)
        Me.buttonGrab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonGrab.Location = New System.Drawing.Point(371, 126)
        Me.buttonGrab.Name = "buttonGrab"
        Me.buttonGrab.Size = New System.Drawing.Size(145, 54)
        Me.buttonGrab.TabIndex = 8
        Me.buttonGrab.Text = " Scatta foto"
        Me.buttonGrab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonGrab.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'buttonStart
        '
        Me.buttonStart.Enabled = False
        Me.buttonStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonStart.Image = CType(resources.GetObject("buttonStart.Image"), System.Drawing.Image)
        Me.buttonStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonStart.Location = New System.Drawing.Point(371, 20)
        Me.buttonStart.Name = "buttonStart"
        Me.buttonStart.Size = New System.Drawing.Size(145, 54)
        Me.buttonStart.TabIndex = 5
        Me.buttonStart.Text = " Avvia Webcam"
        Me.buttonStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'buttonStop
        '
        Me.buttonStop.Enabled = False
        Me.buttonStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonStop.Image = CType(resources.GetObject("buttonStop.Image"), System.Drawing.Image)
        Me.buttonStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonStop.Location = New System.Drawing.Point(371, 73)
        Me.buttonStop.Name = "buttonStop"
        Me.buttonStop.Size = New System.Drawing.Size(145, 54)
        Me.buttonStop.TabIndex = 7
        Me.buttonStop.Text = " Ferma Webcam"
        Me.buttonStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.panPathCustom)
        Me.grpFile.Controls.Add(Me.radioCustomPath)
        Me.grpFile.Controls.Add(Me.radioDefaultPath)
        Me.grpFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFile.Location = New System.Drawing.Point(20, 88)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(487, 133)
        Me.grpFile.TabIndex = 9
        Me.grpFile.TabStop = False
        Me.grpFile.Text = "Percorso salvataggio immagini"
        '
        'panPathCustom
        '
        Me.panPathCustom.Controls.Add(Me.txtFileName)
        Me.panPathCustom.Controls.Add(Me.buttonSave)
        Me.panPathCustom.Location = New System.Drawing.Point(6, 70)
        Me.panPathCustom.Name = "panPathCustom"
        Me.panPathCustom.Size = New System.Drawing.Size(475, 58)
        Me.panPathCustom.TabIndex = 4
        '
        'txtFileName
        '
        Me.txtFileName.Enabled = False
        Me.txtFileName.Location = New System.Drawing.Point(7, 0)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(465, 21)
        Me.txtFileName.TabIndex = 0
        '
        'buttonSave
        '
        Me.buttonSave.Enabled = False
        Me.buttonSave.Image = CType(resources.GetObject("buttonSave.Image"), System.Drawing.Image)
        Me.buttonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonSave.Location = New System.Drawing.Point(393, 25)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Size = New System.Drawing.Size(79, 33)
        Me.buttonSave.TabIndex = 1
        Me.buttonSave.Text = "Sfoglia"
        Me.buttonSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'radioCustomPath
        '
        Me.radioCustomPath.AutoSize = True
        Me.radioCustomPath.Location = New System.Drawing.Point(13, 45)
        Me.radioCustomPath.Name = "radioCustomPath"
        Me.radioCustomPath.Size = New System.Drawing.Size(157, 19)
        Me.radioCustomPath.TabIndex = 3
        Me.radioCustomPath.TabStop = True
        Me.radioCustomPath.Text = "Percorso personalizzato"
        Me.radioCustomPath.UseVisualStyleBackColor = True
        '
        'radioDefaultPath
        '
        Me.radioDefaultPath.AutoSize = True
        Me.radioDefaultPath.Location = New System.Drawing.Point(13, 20)
        Me.radioDefaultPath.Name = "radioDefaultPath"
        Me.radioDefaultPath.Size = New System.Drawing.Size(135, 19)
        Me.radioDefaultPath.TabIndex = 2
        Me.radioDefaultPath.TabStop = True
        Me.radioDefaultPath.Text = "Percorso predefinito"
        Me.radioDefaultPath.UseVisualStyleBackColor = True
        '
        'grpDevice
        '
        Me.grpDevice.Controls.Add(Me.cmbDevices)
        Me.grpDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDevice.Location = New System.Drawing.Point(20, 32)
        Me.grpDevice.Name = "grpDevice"
        Me.grpDevice.Size = New System.Drawing.Size(487, 50)
        Me.grpDevice.TabIndex = 10
        Me.grpDevice.TabStop = False
        Me.grpDevice.Text = "Periferiche disponibili"
        '
        'cmbDevices
        '
        Me.cmbDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevices.FormattingEnabled = True
        Me.cmbDevices.Location = New System.Drawing.Point(13, 19)
        Me.cmbDevices.Name = "cmbDevices"
        Me.cmbDevices.Size = New System.Drawing.Size(465, 23)
        Me.cmbDevices.TabIndex = 0
        '
        'sfdImage
        '
        Me.sfdImage.Filter = "Immagine Bitmap (*.bmp)|*.bmp"
        Me.sfdImage.Title = "Scegli il percorso in cui salvare l'immagine"
        '
        'panOpzioni
        '
        Me.panOpzioni.BackColor = System.Drawing.Color.White
        Me.panOpzioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOpzioni.Controls.Add(Me.buttonCloseOptions)
        Me.panOpzioni.Controls.Add(Me.grpDevice)
        Me.panOpzioni.Controls.Add(Me.grpFile)
        Me.panOpzioni.Location = New System.Drawing.Point(8, 342)
        Me.panOpzioni.Name = "panOpzioni"
        Me.panOpzioni.Size = New System.Drawing.Size(529, 226)
        Me.panOpzioni.TabIndex = 11
        '
        'buttonCloseOptions
        '
        Me.buttonCloseOptions.Image = CType(resources.GetObject("buttonCloseOptions.Image"), System.Drawing.Image)
        Me.buttonCloseOptions.Location = New System.Drawing.Point(480, 3)
        Me.buttonCloseOptions.Name = "buttonCloseOptions"
        Me.buttonCloseOptions.Size = New System.Drawing.Size(44, 28)
        Me.buttonCloseOptions.TabIndex = 11
        Me.buttonCloseOptions.UseVisualStyleBackColor = True
        '
        'TelleLix
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(547, 580)
        Me.Controls.Add(Me.panOpzioni)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TelleLix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelleLix"
        CType(Me.objPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        Me.panPathCustom.ResumeLayout(False)
        Me.panPathCustom.PerformLayout()
        Me.grpDevice.ResumeLayout(False)
        Me.panOpzioni.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
