<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.btnCondividiDatabase = New System.Windows.Forms.Button()
        Me.btnRipristino = New System.Windows.Forms.Button()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCondividiDatabase
        '
        Me.btnCondividiDatabase.BackColor = System.Drawing.Color.White
        Me.btnCondividiDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCondividiDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCondividiDatabase.Image = CType(resources.GetObject("btnCondividiDatabase.Image"), System.Drawing.Image)
        Me.btnCondividiDatabase.Location = New System.Drawing.Point(12, 159)
        Me.btnCondividiDatabase.Name = "btnCondividiDatabase"
        Me.btnCondividiDatabase.Size = New System.Drawing.Size(215, 124)
        Me.btnCondividiDatabase.TabIndex = 166
        Me.btnCondividiDatabase.Text = vbCrLf & "Condividi i database di questo computer in rete locale"
        Me.btnCondividiDatabase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCondividiDatabase.UseVisualStyleBackColor = False
        '
        'btnRipristino
        '
        Me.btnRipristino.BackColor = System.Drawing.Color.White
        Me.btnRipristino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRipristino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRipristino.Image = CType(resources.GetObject("btnRipristino.Image"), System.Drawing.Image)
        Me.btnRipristino.Location = New System.Drawing.Point(226, 36)
        Me.btnRipristino.Name = "btnRipristino"
        Me.btnRipristino.Size = New System.Drawing.Size(215, 124)
        Me.btnRipristino.TabIndex = 165
        Me.btnRipristino.Text = vbCrLf & "Ripristina i database su questo computer da un backup"
        Me.btnRipristino.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRipristino.UseVisualStyleBackColor = False
        '
        'btnBackup
        '
        Me.btnBackup.BackColor = System.Drawing.Color.White
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.Image = CType(resources.GetObject("btnBackup.Image"), System.Drawing.Image)
        Me.btnBackup.Location = New System.Drawing.Point(12, 36)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(215, 124)
        Me.btnBackup.TabIndex = 164
        Me.btnBackup.Text = vbCrLf & "Crea un backup dei database di questo computer"
        Me.btnBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.BackColor = System.Drawing.Color.White
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Location = New System.Drawing.Point(226, 159)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(215, 124)
        Me.btnEsci.TabIndex = 167
        Me.btnEsci.Text = vbCrLf & "Esci"
        Me.btnEsci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.Location = New System.Drawing.Point(12, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(429, 28)
        Me.lblTitolo.TabIndex = 168
        Me.lblTitolo.Text = "Backup Calrara"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 295)
        Me.Controls.Add(Me.lblTitolo)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnCondividiDatabase)
        Me.Controls.Add(Me.btnRipristino)
        Me.Controls.Add(Me.btnBackup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup Calrara"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCondividiDatabase As System.Windows.Forms.Button
    Friend WithEvents btnRipristino As System.Windows.Forms.Button
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents lblTitolo As System.Windows.Forms.Label

End Class
