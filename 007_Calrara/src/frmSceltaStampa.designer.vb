<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaStampa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaStampa))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstMesi = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.optAnnuale = New System.Windows.Forms.RadioButton()
        Me.optMensile = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdSceltaConferma = New System.Windows.Forms.Button()
        Me.cmdSceltaChiudi = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstMesi)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(57, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 247)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seleziona il mese"
        '
        'lstMesi
        '
        Me.lstMesi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstMesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMesi.FullRowSelect = True
        Me.lstMesi.HideSelection = False
        Me.lstMesi.Location = New System.Drawing.Point(3, 17)
        Me.lstMesi.MultiSelect = False
        Me.lstMesi.Name = "lstMesi"
        Me.lstMesi.Size = New System.Drawing.Size(192, 227)
        Me.lstMesi.TabIndex = 1
        Me.lstMesi.TileSize = New System.Drawing.Size(100, 40)
        Me.lstMesi.UseCompatibleStateImageBehavior = False
        Me.lstMesi.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 100
        '
        'optAnnuale
        '
        Me.optAnnuale.AutoSize = True
        Me.optAnnuale.Checked = True
        Me.optAnnuale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAnnuale.Location = New System.Drawing.Point(39, 36)
        Me.optAnnuale.Name = "optAnnuale"
        Me.optAnnuale.Size = New System.Drawing.Size(202, 19)
        Me.optAnnuale.TabIndex = 4
        Me.optAnnuale.TabStop = True
        Me.optAnnuale.Text = "Stampa calendario annuale"
        Me.optAnnuale.UseVisualStyleBackColor = True
        '
        'optMensile
        '
        Me.optMensile.AutoSize = True
        Me.optMensile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMensile.Location = New System.Drawing.Point(39, 87)
        Me.optMensile.Name = "optMensile"
        Me.optMensile.Size = New System.Drawing.Size(201, 19)
        Me.optMensile.TabIndex = 5
        Me.optMensile.Text = "Stampa calendario mensile"
        Me.optMensile.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optMensile)
        Me.GroupBox2.Controls.Add(Me.optAnnuale)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(295, 372)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Seleziona il tipo di stampa"
        '
        'cmdSceltaConferma
        '
        Me.cmdSceltaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaConferma.Image = CType(resources.GetObject("cmdSceltaConferma.Image"), System.Drawing.Image)
        Me.cmdSceltaConferma.Location = New System.Drawing.Point(199, 390)
        Me.cmdSceltaConferma.Name = "cmdSceltaConferma"
        Me.cmdSceltaConferma.Size = New System.Drawing.Size(111, 32)
        Me.cmdSceltaConferma.TabIndex = 7
        Me.cmdSceltaConferma.Text = "Conferma"
        Me.cmdSceltaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaConferma.UseVisualStyleBackColor = True
        '
        'cmdSceltaChiudi
        '
        Me.cmdSceltaChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaChiudi.Image = CType(resources.GetObject("cmdSceltaChiudi.Image"), System.Drawing.Image)
        Me.cmdSceltaChiudi.Location = New System.Drawing.Point(82, 390)
        Me.cmdSceltaChiudi.Name = "cmdSceltaChiudi"
        Me.cmdSceltaChiudi.Size = New System.Drawing.Size(111, 32)
        Me.cmdSceltaChiudi.TabIndex = 8
        Me.cmdSceltaChiudi.Text = "Annulla"
        Me.cmdSceltaChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaChiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaChiudi.UseVisualStyleBackColor = True
        '
        'frmSceltaStampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(324, 433)
        Me.Controls.Add(Me.cmdSceltaConferma)
        Me.Controls.Add(Me.cmdSceltaChiudi)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSceltaStampa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scelta gestione"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstMesi As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents optAnnuale As RadioButton
    Friend WithEvents optMensile As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdSceltaConferma As Button
    Friend WithEvents cmdSceltaChiudi As Button
End Class
