<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioPeriodo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambioPeriodo))
        Me.lblDalle = New System.Windows.Forms.Label()
        Me.lblAlle = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtPeriodo_0 = New System.Windows.Forms.DateTimePicker()
        Me.dtPeriodo_1 = New System.Windows.Forms.DateTimePicker()
        Me.cmdRicercaOrario = New System.Windows.Forms.Button()
        Me.cmdSceltaOra = New System.Windows.Forms.Button()
        Me.cmdSceltaOperazione_1 = New System.Windows.Forms.Button()
        Me.cmdSceltaOperazione_0 = New System.Windows.Forms.Button()
        Me.fraPrenotazione = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmbMese = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panConferma = New System.Windows.Forms.Panel()
        Me.btnRicercaAnnulla = New System.Windows.Forms.Button()
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblChiudiSituazione = New System.Windows.Forms.Button()
        Me.cmdSceltaOperazione_2 = New System.Windows.Forms.Button()
        Me.panOra = New System.Windows.Forms.GroupBox()
        Me.panData = New System.Windows.Forms.GroupBox()
        Me.fraPrenotazione.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panConferma.SuspendLayout()
        Me.panOra.SuspendLayout()
        Me.panData.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDalle
        '
        Me.lblDalle.AutoSize = True
        Me.lblDalle.BackColor = System.Drawing.Color.Transparent
        Me.lblDalle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDalle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDalle.ForeColor = System.Drawing.Color.Red
        Me.lblDalle.Location = New System.Drawing.Point(24, 61)
        Me.lblDalle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDalle.Name = "lblDalle"
        Me.lblDalle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDalle.Size = New System.Drawing.Size(44, 16)
        Me.lblDalle.TabIndex = 77
        Me.lblDalle.Text = "18.30"
        Me.lblDalle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlle
        '
        Me.lblAlle.AutoSize = True
        Me.lblAlle.BackColor = System.Drawing.Color.Transparent
        Me.lblAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlle.ForeColor = System.Drawing.Color.Red
        Me.lblAlle.Location = New System.Drawing.Point(104, 61)
        Me.lblAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlle.Name = "lblAlle"
        Me.lblAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlle.Size = New System.Drawing.Size(44, 16)
        Me.lblAlle.TabIndex = 78
        Me.lblAlle.Text = "18.30"
        Me.lblAlle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(24, 20)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(30, 14)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Dal:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(104, 44)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(33, 14)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Alle:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(24, 73)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(23, 14)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Al:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(24, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(40, 14)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Dalle:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtPeriodo_0
        '
        Me.dtPeriodo_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo_0.Location = New System.Drawing.Point(27, 38)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.Size = New System.Drawing.Size(121, 23)
        Me.dtPeriodo_0.TabIndex = 67
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPeriodo_1.Location = New System.Drawing.Point(27, 91)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.Size = New System.Drawing.Size(121, 23)
        Me.dtPeriodo_1.TabIndex = 69
        '
        'cmdRicercaOrario
        '
        Me.cmdRicercaOrario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOrario.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOrario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOrario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOrario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOrario.Location = New System.Drawing.Point(175, 57)
        Me.cmdRicercaOrario.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOrario.Name = "cmdRicercaOrario"
        Me.cmdRicercaOrario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOrario.Size = New System.Drawing.Size(119, 37)
        Me.cmdRicercaOrario.TabIndex = 74
        Me.cmdRicercaOrario.Text = "Altro orario"
        Me.cmdRicercaOrario.UseVisualStyleBackColor = True
        '
        'cmdSceltaOra
        '
        Me.cmdSceltaOra.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOra.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOra.Location = New System.Drawing.Point(175, 20)
        Me.cmdSceltaOra.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSceltaOra.Name = "cmdSceltaOra"
        Me.cmdSceltaOra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOra.Size = New System.Drawing.Size(119, 38)
        Me.cmdSceltaOra.TabIndex = 73
        Me.cmdSceltaOra.Text = "Ora corrente"
        Me.cmdSceltaOra.UseVisualStyleBackColor = True
        '
        'cmdSceltaOperazione_1
        '
        Me.cmdSceltaOperazione_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOperazione_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOperazione_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOperazione_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOperazione_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOperazione_1.Location = New System.Drawing.Point(175, 116)
        Me.cmdSceltaOperazione_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSceltaOperazione_1.Name = "cmdSceltaOperazione_1"
        Me.cmdSceltaOperazione_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOperazione_1.Size = New System.Drawing.Size(119, 49)
        Me.cmdSceltaOperazione_1.TabIndex = 72
        Me.cmdSceltaOperazione_1.Text = "Tutto l'anno"
        Me.cmdSceltaOperazione_1.UseVisualStyleBackColor = True
        '
        'cmdSceltaOperazione_0
        '
        Me.cmdSceltaOperazione_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOperazione_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOperazione_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOperazione_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOperazione_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOperazione_0.Location = New System.Drawing.Point(175, 20)
        Me.cmdSceltaOperazione_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSceltaOperazione_0.Name = "cmdSceltaOperazione_0"
        Me.cmdSceltaOperazione_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOperazione_0.Size = New System.Drawing.Size(119, 49)
        Me.cmdSceltaOperazione_0.TabIndex = 71
        Me.cmdSceltaOperazione_0.Text = "Oggi"
        Me.cmdSceltaOperazione_0.UseVisualStyleBackColor = True
        '
        'fraPrenotazione
        '
        Me.fraPrenotazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fraPrenotazione.Controls.Add(Me.FlowLayoutPanel1)
        Me.fraPrenotazione.Controls.Add(Me.Label18)
        Me.fraPrenotazione.Controls.Add(Me.lblChiudiSituazione)
        Me.fraPrenotazione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraPrenotazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPrenotazione.Location = New System.Drawing.Point(0, 0)
        Me.fraPrenotazione.Name = "fraPrenotazione"
        Me.fraPrenotazione.Size = New System.Drawing.Size(324, 410)
        Me.fraPrenotazione.TabIndex = 81
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.panData)
        Me.FlowLayoutPanel1.Controls.Add(Me.panOra)
        Me.FlowLayoutPanel1.Controls.Add(Me.panConferma)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 33)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(308, 368)
        Me.FlowLayoutPanel1.TabIndex = 82
        '
        'cmbMese
        '
        Me.cmbMese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMese.FormattingEnabled = True
        Me.cmbMese.Location = New System.Drawing.Point(27, 144)
        Me.cmbMese.Name = "cmbMese"
        Me.cmbMese.Size = New System.Drawing.Size(121, 21)
        Me.cmbMese.TabIndex = 82
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(24, 127)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Mese specifico:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panConferma
        '
        Me.panConferma.Controls.Add(Me.btnRicercaAnnulla)
        Me.panConferma.Controls.Add(Me.cmdRicercaConferma)
        Me.panConferma.Location = New System.Drawing.Point(3, 301)
        Me.panConferma.Name = "panConferma"
        Me.panConferma.Size = New System.Drawing.Size(301, 63)
        Me.panConferma.TabIndex = 83
        '
        'btnRicercaAnnulla
        '
        Me.btnRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaAnnulla.Image = CType(resources.GetObject("btnRicercaAnnulla.Image"), System.Drawing.Image)
        Me.btnRicercaAnnulla.Location = New System.Drawing.Point(3, 9)
        Me.btnRicercaAnnulla.Name = "btnRicercaAnnulla"
        Me.btnRicercaAnnulla.Size = New System.Drawing.Size(133, 45)
        Me.btnRicercaAnnulla.TabIndex = 81
        Me.btnRicercaAnnulla.Tag = "annulla"
        Me.btnRicercaAnnulla.Text = "Annulla"
        Me.btnRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(135, 9)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(159, 45)
        Me.cmdRicercaConferma.TabIndex = 21
        Me.cmdRicercaConferma.Tag = "conferma"
        Me.cmdRicercaConferma.Text = "Conferma periodo"
        Me.cmdRicercaConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaConferma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaConferma.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(7, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(212, 15)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Seleziona il periodo desiderato:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChiudiSituazione
        '
        Me.lblChiudiSituazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChiudiSituazione.BackColor = System.Drawing.SystemColors.Control
        Me.lblChiudiSituazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChiudiSituazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblChiudiSituazione.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChiudiSituazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChiudiSituazione.Location = New System.Drawing.Point(263, -1)
        Me.lblChiudiSituazione.Name = "lblChiudiSituazione"
        Me.lblChiudiSituazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChiudiSituazione.Size = New System.Drawing.Size(60, 28)
        Me.lblChiudiSituazione.TabIndex = 22
        Me.lblChiudiSituazione.Text = "X"
        Me.lblChiudiSituazione.UseVisualStyleBackColor = True
        '
        'cmdSceltaOperazione_2
        '
        Me.cmdSceltaOperazione_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaOperazione_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaOperazione_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaOperazione_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaOperazione_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaOperazione_2.Location = New System.Drawing.Point(175, 68)
        Me.cmdSceltaOperazione_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSceltaOperazione_2.Name = "cmdSceltaOperazione_2"
        Me.cmdSceltaOperazione_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaOperazione_2.Size = New System.Drawing.Size(119, 49)
        Me.cmdSceltaOperazione_2.TabIndex = 83
        Me.cmdSceltaOperazione_2.Text = "Mese corrente"
        Me.cmdSceltaOperazione_2.UseVisualStyleBackColor = True
        '
        'panOra
        '
        Me.panOra.Controls.Add(Me.lblDalle)
        Me.panOra.Controls.Add(Me.Label1)
        Me.panOra.Controls.Add(Me.lblAlle)
        Me.panOra.Controls.Add(Me.cmdRicercaOrario)
        Me.panOra.Controls.Add(Me.Label2)
        Me.panOra.Controls.Add(Me.cmdSceltaOra)
        Me.panOra.Location = New System.Drawing.Point(3, 188)
        Me.panOra.Name = "panOra"
        Me.panOra.Size = New System.Drawing.Size(301, 107)
        Me.panOra.TabIndex = 83
        Me.panOra.TabStop = False
        Me.panOra.Text = "Orario"
        '
        'panData
        '
        Me.panData.Controls.Add(Me.cmdSceltaOperazione_2)
        Me.panData.Controls.Add(Me.cmdSceltaOperazione_0)
        Me.panData.Controls.Add(Me.cmbMese)
        Me.panData.Controls.Add(Me.dtPeriodo_1)
        Me.panData.Controls.Add(Me.Label3)
        Me.panData.Controls.Add(Me.cmdSceltaOperazione_1)
        Me.panData.Controls.Add(Me.Label10)
        Me.panData.Controls.Add(Me.Label12)
        Me.panData.Controls.Add(Me.dtPeriodo_0)
        Me.panData.Location = New System.Drawing.Point(3, 3)
        Me.panData.Name = "panData"
        Me.panData.Size = New System.Drawing.Size(301, 179)
        Me.panData.TabIndex = 83
        Me.panData.TabStop = False
        Me.panData.Text = "Data"
        '
        'frmCambioPeriodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 410)
        Me.Controls.Add(Me.fraPrenotazione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCambioPeriodo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCambioPeriodo"
        Me.fraPrenotazione.ResumeLayout(False)
        Me.fraPrenotazione.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.panConferma.ResumeLayout(False)
        Me.panOra.ResumeLayout(False)
        Me.panOra.PerformLayout()
        Me.panData.ResumeLayout(False)
        Me.panData.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblDalle As System.Windows.Forms.Label
    Public WithEvents lblAlle As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.DateTimePicker
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.DateTimePicker
    Public WithEvents cmdRicercaOrario As System.Windows.Forms.Button
    Public WithEvents cmdSceltaOra As System.Windows.Forms.Button
    Public WithEvents cmdSceltaOperazione_1 As System.Windows.Forms.Button
    Public WithEvents cmdSceltaOperazione_0 As System.Windows.Forms.Button
    Friend WithEvents fraPrenotazione As System.Windows.Forms.Panel
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents lblChiudiSituazione As System.Windows.Forms.Button
    Friend WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Friend WithEvents btnRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents panConferma As System.Windows.Forms.Panel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMese As System.Windows.Forms.ComboBox
    Public WithEvents cmdSceltaOperazione_2 As System.Windows.Forms.Button
    Friend WithEvents panOra As System.Windows.Forms.GroupBox
    Friend WithEvents panData As System.Windows.Forms.GroupBox
End Class
