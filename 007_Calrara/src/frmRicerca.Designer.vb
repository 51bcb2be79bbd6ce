<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicerca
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicerca))
        Me.txtRicerca = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstRicerca = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.lblRicerca = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotRicerca = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtRicerca
        '
        Me.txtRicerca.Location = New System.Drawing.Point(14, 28)
        Me.txtRicerca.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.Size = New System.Drawing.Size(239, 21)
        Me.txtRicerca.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ricerca:"
        '
        'lstRicerca
        '
        Me.lstRicerca.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstRicerca.FullRowSelect = True
        Me.lstRicerca.GridLines = True
        Me.lstRicerca.Location = New System.Drawing.Point(14, 57)
        Me.lstRicerca.Margin = New System.Windows.Forms.Padding(4)
        Me.lstRicerca.Name = "lstRicerca"
        Me.lstRicerca.Size = New System.Drawing.Size(430, 246)
        Me.lstRicerca.TabIndex = 2
        Me.lstRicerca.UseCompatibleStateImageBehavior = False
        Me.lstRicerca.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Codice"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Valore"
        Me.ColumnHeader2.Width = 268
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(222, 311)
        Me.cmdRicercaConferma.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(222, 52)
        Me.cmdRicercaConferma.TabIndex = 16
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
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(14, 311)
        Me.cmdRicercaAnnulla.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(209, 52)
        Me.cmdRicercaAnnulla.TabIndex = 17
        Me.cmdRicercaAnnulla.Text = "Annulla / Chiudi"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'lblRicerca
        '
        Me.lblRicerca.AutoSize = True
        Me.lblRicerca.BackColor = System.Drawing.Color.Transparent
        Me.lblRicerca.ForeColor = System.Drawing.Color.Red
        Me.lblRicerca.Location = New System.Drawing.Point(81, 9)
        Me.lblRicerca.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRicerca.Name = "lblRicerca"
        Me.lblRicerca.Size = New System.Drawing.Size(87, 15)
        Me.lblRicerca.TabIndex = 18
        Me.lblRicerca.Text = "Cittadinanza"
        Me.lblRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(308, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Risultati:"
        '
        'lblTotRicerca
        '
        Me.lblTotRicerca.BackColor = System.Drawing.Color.Transparent
        Me.lblTotRicerca.ForeColor = System.Drawing.Color.Red
        Me.lblTotRicerca.Location = New System.Drawing.Point(378, 31)
        Me.lblTotRicerca.Name = "lblTotRicerca"
        Me.lblTotRicerca.Size = New System.Drawing.Size(67, 15)
        Me.lblTotRicerca.TabIndex = 20
        Me.lblTotRicerca.Text = "0"
        Me.lblTotRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmRicerca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 376)
        Me.Controls.Add(Me.lblTotRicerca)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblRicerca)
        Me.Controls.Add(Me.cmdRicercaConferma)
        Me.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Controls.Add(Me.lstRicerca)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRicerca)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmRicerca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtRicerca As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstRicerca As System.Windows.Forms.ListView
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblRicerca As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotRicerca As System.Windows.Forms.Label
End Class
