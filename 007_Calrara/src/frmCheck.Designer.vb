<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheck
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDataArrivo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtOra = New System.Windows.Forms.DateTimePicker()
        Me.cmdCercaCliente = New System.Windows.Forms.Button()
        Me.cmdNuovoCliente = New System.Windows.Forms.Button()
        Me.cmdNuovoOspite = New System.Windows.Forms.Button()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.chkSelTutti = New System.Windows.Forms.CheckBox()
        Me.lstAlloggiati = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.cmdConferma = New System.Windows.Forms.Button()
        Me.cmdChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data:"
        '
        'cmbDataArrivo
        '
        Me.cmbDataArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataArrivo.FormattingEnabled = True
        Me.cmbDataArrivo.Location = New System.Drawing.Point(60, 11)
        Me.cmbDataArrivo.Name = "cmbDataArrivo"
        Me.cmbDataArrivo.Size = New System.Drawing.Size(200, 24)
        Me.cmbDataArrivo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(280, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ora:"
        '
        'dtOra
        '
        Me.dtOra.CustomFormat = "HH:mm"
        Me.dtOra.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtOra.Location = New System.Drawing.Point(320, 11)
        Me.dtOra.Name = "dtOra"
        Me.dtOra.ShowUpDown = True
        Me.dtOra.Size = New System.Drawing.Size(90, 22)
        Me.dtOra.TabIndex = 3
        '
        'cmdCercaCliente
        '
        Me.cmdCercaCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCercaCliente.Location = New System.Drawing.Point(12, 45)
        Me.cmdCercaCliente.Name = "cmdCercaCliente"
        Me.cmdCercaCliente.Size = New System.Drawing.Size(150, 30)
        Me.cmdCercaCliente.TabIndex = 4
        Me.cmdCercaCliente.Text = "Cerca cliente"
        Me.cmdCercaCliente.UseVisualStyleBackColor = True
        '
        'cmdNuovoCliente
        '
        Me.cmdNuovoCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuovoCliente.Location = New System.Drawing.Point(168, 45)
        Me.cmdNuovoCliente.Name = "cmdNuovoCliente"
        Me.cmdNuovoCliente.Size = New System.Drawing.Size(150, 30)
        Me.cmdNuovoCliente.TabIndex = 5
        Me.cmdNuovoCliente.Text = "Nuovo cliente"
        Me.cmdNuovoCliente.UseVisualStyleBackColor = True
        '
        'cmdNuovoOspite
        '
        Me.cmdNuovoOspite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuovoOspite.Location = New System.Drawing.Point(324, 45)
        Me.cmdNuovoOspite.Name = "cmdNuovoOspite"
        Me.cmdNuovoOspite.Size = New System.Drawing.Size(150, 30)
        Me.cmdNuovoOspite.TabIndex = 6
        Me.cmdNuovoOspite.Text = "Aggiungi ospite"
        Me.cmdNuovoOspite.UseVisualStyleBackColor = True
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(486, 52)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(0, 16)
        Me.lblCliente.TabIndex = 7
        '
        'chkSelTutti
        '
        Me.chkSelTutti.AutoSize = True
        Me.chkSelTutti.BackColor = System.Drawing.Color.Transparent
        Me.chkSelTutti.Location = New System.Drawing.Point(12, 85)
        Me.chkSelTutti.Name = "chkSelTutti"
        Me.chkSelTutti.Size = New System.Drawing.Size(118, 20)
        Me.chkSelTutti.TabIndex = 8
        Me.chkSelTutti.Text = "Seleziona tutti"
        Me.chkSelTutti.UseVisualStyleBackColor = False
        '
        'lstAlloggiati
        '
        Me.lstAlloggiati.CheckBoxes = True
        Me.lstAlloggiati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstAlloggiati.FullRowSelect = True
        Me.lstAlloggiati.GridLines = True
        Me.lstAlloggiati.HideSelection = False
        Me.lstAlloggiati.Location = New System.Drawing.Point(12, 110)
        Me.lstAlloggiati.Name = "lstAlloggiati"
        Me.lstAlloggiati.Size = New System.Drawing.Size(736, 310)
        Me.lstAlloggiati.TabIndex = 9
        Me.lstAlloggiati.UseCompatibleStateImageBehavior = False
        Me.lstAlloggiati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tipo alloggiato"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Check IN"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Check OUT"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nome"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Cognome"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Sesso"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Data di nascita"
        '
        'cmdConferma
        '
        Me.cmdConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConferma.Location = New System.Drawing.Point(440, 430)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.Size = New System.Drawing.Size(150, 38)
        Me.cmdConferma.TabIndex = 10
        Me.cmdConferma.Text = "Conferma"
        Me.cmdConferma.UseVisualStyleBackColor = True
        '
        'cmdChiudi
        '
        Me.cmdChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChiudi.Location = New System.Drawing.Point(598, 430)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(150, 38)
        Me.cmdChiudi.TabIndex = 11
        Me.cmdChiudi.Text = "Chiudi"
        Me.cmdChiudi.UseVisualStyleBackColor = True
        '
        'frmCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbDataArrivo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtOra)
        Me.Controls.Add(Me.cmdCercaCliente)
        Me.Controls.Add(Me.cmdNuovoCliente)
        Me.Controls.Add(Me.cmdNuovoOspite)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.chkSelTutti)
        Me.Controls.Add(Me.lstAlloggiati)
        Me.Controls.Add(Me.cmdConferma)
        Me.Controls.Add(Me.cmdChiudi)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmCheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check IN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDataArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtOra As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdCercaCliente As System.Windows.Forms.Button
    Friend WithEvents cmdNuovoCliente As System.Windows.Forms.Button
    Friend WithEvents cmdNuovoOspite As System.Windows.Forms.Button
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents chkSelTutti As System.Windows.Forms.CheckBox
    Friend WithEvents lstAlloggiati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdConferma As System.Windows.Forms.Button
    Friend WithEvents cmdChiudi As System.Windows.Forms.Button
End Class
