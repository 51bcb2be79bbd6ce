<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicercaCliente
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicercaCliente))
        Me.txtRicerca = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdRicercaConferma = New System.Windows.Forms.Button
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTotRicerca = New System.Windows.Forms.Label
        Me.dgvRicerca = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblClienteSelezionato = New System.Windows.Forms.Label
        Me.btnSchedaCliente = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnRicercaArchivio = New System.Windows.Forms.Button
        Me.btnAggiornaClienti = New System.Windows.Forms.Button
        CType(Me.dgvRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRicerca
        '
        Me.txtRicerca.Location = New System.Drawing.Point(14, 126)
        Me.txtRicerca.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.Size = New System.Drawing.Size(239, 21)
        Me.txtRicerca.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 107)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ricerca cliente:"
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(517, 13)
        Me.cmdRicercaConferma.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(214, 41)
        Me.cmdRicercaConferma.TabIndex = 16
        Me.cmdRicercaConferma.Text = " Conferma selezionato"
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
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(517, 53)
        Me.cmdRicercaAnnulla.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(214, 41)
        Me.cmdRicercaAnnulla.TabIndex = 17
        Me.cmdRicercaAnnulla.Text = " Annulla selezione"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(594, 402)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Risultati:"
        '
        'lblTotRicerca
        '
        Me.lblTotRicerca.BackColor = System.Drawing.Color.Transparent
        Me.lblTotRicerca.ForeColor = System.Drawing.Color.Red
        Me.lblTotRicerca.Location = New System.Drawing.Point(664, 402)
        Me.lblTotRicerca.Name = "lblTotRicerca"
        Me.lblTotRicerca.Size = New System.Drawing.Size(67, 15)
        Me.lblTotRicerca.TabIndex = 20
        Me.lblTotRicerca.Text = "0"
        Me.lblTotRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvRicerca
        '
        Me.dgvRicerca.AllowUserToAddRows = False
        Me.dgvRicerca.AllowUserToDeleteRows = False
        Me.dgvRicerca.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRicerca.Location = New System.Drawing.Point(14, 154)
        Me.dgvRicerca.Name = "dgvRicerca"
        Me.dgvRicerca.ReadOnly = True
        Me.dgvRicerca.Size = New System.Drawing.Size(717, 244)
        Me.dgvRicerca.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Cliente selezionato:"
        '
        'lblClienteSelezionato
        '
        Me.lblClienteSelezionato.AutoSize = True
        Me.lblClienteSelezionato.BackColor = System.Drawing.Color.Transparent
        Me.lblClienteSelezionato.ForeColor = System.Drawing.Color.Red
        Me.lblClienteSelezionato.Location = New System.Drawing.Point(153, 26)
        Me.lblClienteSelezionato.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClienteSelezionato.Name = "lblClienteSelezionato"
        Me.lblClienteSelezionato.Size = New System.Drawing.Size(71, 15)
        Me.lblClienteSelezionato.TabIndex = 23
        Me.lblClienteSelezionato.Text = "(nessuno)"
        '
        'btnSchedaCliente
        '
        Me.btnSchedaCliente.BackColor = System.Drawing.SystemColors.Control
        Me.btnSchedaCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSchedaCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchedaCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchedaCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSchedaCliente.Image = CType(resources.GetObject("btnSchedaCliente.Image"), System.Drawing.Image)
        Me.btnSchedaCliente.Location = New System.Drawing.Point(156, 53)
        Me.btnSchedaCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchedaCliente.Name = "btnSchedaCliente"
        Me.btnSchedaCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSchedaCliente.Size = New System.Drawing.Size(152, 41)
        Me.btnSchedaCliente.TabIndex = 24
        Me.btnSchedaCliente.Text = " Scheda cliente"
        Me.btnSchedaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSchedaCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSchedaCliente.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(13, 404)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(434, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "(puoi selezionare il cliente anche con le frecce della tastiera e confermare con " & _
            "il tasto invio)"
        '
        'btnRicercaArchivio
        '
        Me.btnRicercaArchivio.BackColor = System.Drawing.SystemColors.Control
        Me.btnRicercaArchivio.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicercaArchivio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaArchivio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaArchivio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRicercaArchivio.Image = CType(resources.GetObject("btnRicercaArchivio.Image"), System.Drawing.Image)
        Me.btnRicercaArchivio.Location = New System.Drawing.Point(307, 53)
        Me.btnRicercaArchivio.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRicercaArchivio.Name = "btnRicercaArchivio"
        Me.btnRicercaArchivio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRicercaArchivio.Size = New System.Drawing.Size(120, 41)
        Me.btnRicercaArchivio.TabIndex = 26
        Me.btnRicercaArchivio.Text = " Archivio"
        Me.btnRicercaArchivio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaArchivio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaArchivio.UseVisualStyleBackColor = True
        '
        'btnAggiornaClienti
        '
        Me.btnAggiornaClienti.BackColor = System.Drawing.SystemColors.Control
        Me.btnAggiornaClienti.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiornaClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiornaClienti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiornaClienti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAggiornaClienti.Image = CType(resources.GetObject("btnAggiornaClienti.Image"), System.Drawing.Image)
        Me.btnAggiornaClienti.Location = New System.Drawing.Point(517, 107)
        Me.btnAggiornaClienti.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAggiornaClienti.Name = "btnAggiornaClienti"
        Me.btnAggiornaClienti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAggiornaClienti.Size = New System.Drawing.Size(214, 41)
        Me.btnAggiornaClienti.TabIndex = 27
        Me.btnAggiornaClienti.Text = " Aggiorna lista"
        Me.btnAggiornaClienti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiornaClienti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAggiornaClienti.UseVisualStyleBackColor = True
        '
        'frmRicercaCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 426)
        Me.Controls.Add(Me.btnAggiornaClienti)
        Me.Controls.Add(Me.btnRicercaArchivio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdRicercaConferma)
        Me.Controls.Add(Me.btnSchedaCliente)
        Me.Controls.Add(Me.lblClienteSelezionato)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvRicerca)
        Me.Controls.Add(Me.lblTotRicerca)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRicerca)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmRicercaCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ricerca cliente:"
        CType(Me.dgvRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRicerca As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotRicerca As System.Windows.Forms.Label
    Friend WithEvents dgvRicerca As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblClienteSelezionato As System.Windows.Forms.Label
    Public WithEvents btnSchedaCliente As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents btnRicercaArchivio As System.Windows.Forms.Button
    Public WithEvents btnAggiornaClienti As System.Windows.Forms.Button
End Class
