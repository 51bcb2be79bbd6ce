<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchedaAlloggiato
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchedaAlloggiato))
        Me.panComune = New System.Windows.Forms.Panel()
        Me.cmdRicercaCitt = New System.Windows.Forms.Button()
        Me.cmdCittItalia = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.radioSessoM = New System.Windows.Forms.RadioButton()
        Me.radioSessoF = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.radioLN1 = New System.Windows.Forms.RadioButton()
        Me.radioLN2 = New System.Windows.Forms.RadioButton()
        Me.lblCapo = New System.Windows.Forms.Label()
        Me.lblOspiteDi = New System.Windows.Forms.Label()
        Me.txtProvNascita = New System.Windows.Forms.TextBox()
        Me.cmdRicercaLNascita = New System.Windows.Forms.Button()
        Me.txtLuogoNascita = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipoAlloggiato = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtDataNascita = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCittadinanza = New System.Windows.Forms.TextBox()
        Me.lblPiva = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.panAlloggiati = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.radioLD1 = New System.Windows.Forms.RadioButton()
        Me.radioLD2 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.radioLR1 = New System.Windows.Forms.RadioButton()
        Me.radioLR2 = New System.Windows.Forms.RadioButton()
        Me.txtProvRDoc = New System.Windows.Forms.TextBox()
        Me.cmdRicercaLDoc = New System.Windows.Forms.Button()
        Me.txtLuogoRDoc = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNumeroDoc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdRicercaTipoDoc = New System.Windows.Forms.Button()
        Me.txtTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtProvResidenza = New System.Windows.Forms.TextBox()
        Me.cmdRicercaLResid = New System.Windows.Forms.Button()
        Me.txtLuogoResidenza = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.cmdRicercaInserisci = New System.Windows.Forms.Button()
        Me.cmdSceltaRipristina = New System.Windows.Forms.Button()
        Me.panComune.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panAlloggiati.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'panComune
        '
        Me.panComune.BackColor = System.Drawing.Color.White
        Me.panComune.Controls.Add(Me.cmdRicercaCitt)
        Me.panComune.Controls.Add(Me.cmdCittItalia)
        Me.panComune.Controls.Add(Me.Panel7)
        Me.panComune.Controls.Add(Me.Panel3)
        Me.panComune.Controls.Add(Me.lblCapo)
        Me.panComune.Controls.Add(Me.lblOspiteDi)
        Me.panComune.Controls.Add(Me.txtProvNascita)
        Me.panComune.Controls.Add(Me.cmdRicercaLNascita)
        Me.panComune.Controls.Add(Me.txtLuogoNascita)
        Me.panComune.Controls.Add(Me.Label6)
        Me.panComune.Controls.Add(Me.cmbTipoAlloggiato)
        Me.panComune.Controls.Add(Me.Label5)
        Me.panComune.Controls.Add(Me.dtDataNascita)
        Me.panComune.Controls.Add(Me.Label1)
        Me.panComune.Controls.Add(Me.txtCittadinanza)
        Me.panComune.Controls.Add(Me.lblPiva)
        Me.panComune.Controls.Add(Me.txtNome)
        Me.panComune.Controls.Add(Me.txtCognome)
        Me.panComune.Controls.Add(Me.Label9)
        Me.panComune.Controls.Add(Me.Label3)
        Me.panComune.Controls.Add(Me.Label15)
        Me.panComune.Cursor = System.Windows.Forms.Cursors.Default
        Me.panComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panComune.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panComune.Location = New System.Drawing.Point(9, 12)
        Me.panComune.Name = "panComune"
        Me.panComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.panComune.Size = New System.Drawing.Size(768, 247)
        Me.panComune.TabIndex = 22
        '
        'cmdRicercaCitt
        '
        Me.cmdRicercaCitt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaCitt.Location = New System.Drawing.Point(692, 171)
        Me.cmdRicercaCitt.Name = "cmdRicercaCitt"
        Me.cmdRicercaCitt.Size = New System.Drawing.Size(72, 26)
        Me.cmdRicercaCitt.TabIndex = 111
        Me.cmdRicercaCitt.Text = "Cerca"
        Me.cmdRicercaCitt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaCitt.UseVisualStyleBackColor = True
        '
        'cmdCittItalia
        '
        Me.cmdCittItalia.Location = New System.Drawing.Point(613, 171)
        Me.cmdCittItalia.Name = "cmdCittItalia"
        Me.cmdCittItalia.Size = New System.Drawing.Size(73, 26)
        Me.cmdCittItalia.TabIndex = 110
        Me.cmdCittItalia.Text = "ITALIA"
        Me.cmdCittItalia.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.radioSessoM)
        Me.Panel7.Controls.Add(Me.radioSessoF)
        Me.Panel7.Location = New System.Drawing.Point(185, 137)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(98, 30)
        Me.Panel7.TabIndex = 109
        Me.Panel7.Tag = ""
        '
        'radioSessoM
        '
        Me.radioSessoM.AutoSize = True
        Me.radioSessoM.Checked = True
        Me.radioSessoM.Location = New System.Drawing.Point(3, 4)
        Me.radioSessoM.Name = "radioSessoM"
        Me.radioSessoM.Size = New System.Drawing.Size(37, 19)
        Me.radioSessoM.TabIndex = 66
        Me.radioSessoM.TabStop = True
        Me.radioSessoM.Text = "M"
        Me.radioSessoM.UseVisualStyleBackColor = True
        '
        'radioSessoF
        '
        Me.radioSessoF.AutoSize = True
        Me.radioSessoF.Location = New System.Drawing.Point(47, 4)
        Me.radioSessoF.Name = "radioSessoF"
        Me.radioSessoF.Size = New System.Drawing.Size(33, 19)
        Me.radioSessoF.TabIndex = 67
        Me.radioSessoF.Text = "F"
        Me.radioSessoF.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.radioLN1)
        Me.Panel3.Controls.Add(Me.radioLN2)
        Me.Panel3.Location = New System.Drawing.Point(185, 205)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(167, 30)
        Me.Panel3.TabIndex = 107
        Me.Panel3.Tag = ""
        '
        'radioLN1
        '
        Me.radioLN1.AutoSize = True
        Me.radioLN1.Checked = True
        Me.radioLN1.Location = New System.Drawing.Point(3, 3)
        Me.radioLN1.Name = "radioLN1"
        Me.radioLN1.Size = New System.Drawing.Size(57, 19)
        Me.radioLN1.TabIndex = 66
        Me.radioLN1.TabStop = True
        Me.radioLN1.Text = "Italia"
        Me.radioLN1.UseVisualStyleBackColor = True
        '
        'radioLN2
        '
        Me.radioLN2.AutoSize = True
        Me.radioLN2.Location = New System.Drawing.Point(86, 3)
        Me.radioLN2.Name = "radioLN2"
        Me.radioLN2.Size = New System.Drawing.Size(66, 19)
        Me.radioLN2.TabIndex = 67
        Me.radioLN2.Text = "Estero"
        Me.radioLN2.UseVisualStyleBackColor = True
        '
        'lblCapo
        '
        Me.lblCapo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCapo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCapo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCapo.Location = New System.Drawing.Point(185, 8)
        Me.lblCapo.Name = "lblCapo"
        Me.lblCapo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapo.Size = New System.Drawing.Size(580, 22)
        Me.lblCapo.TabIndex = 70
        Me.lblCapo.Text = "Rossi Mario - 23/04/1973"
        Me.lblCapo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOspiteDi
        '
        Me.lblOspiteDi.AutoSize = True
        Me.lblOspiteDi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOspiteDi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOspiteDi.Location = New System.Drawing.Point(107, 12)
        Me.lblOspiteDi.Name = "lblOspiteDi"
        Me.lblOspiteDi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOspiteDi.Size = New System.Drawing.Size(72, 15)
        Me.lblOspiteDi.TabIndex = 69
        Me.lblOspiteDi.Text = "Ospite di: "
        Me.lblOspiteDi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvNascita
        '
        Me.txtProvNascita.AcceptsReturn = True
        Me.txtProvNascita.BackColor = System.Drawing.SystemColors.Control
        Me.txtProvNascita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProvNascita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProvNascita.Location = New System.Drawing.Point(613, 207)
        Me.txtProvNascita.MaxLength = 0
        Me.txtProvNascita.Name = "txtProvNascita"
        Me.txtProvNascita.ReadOnly = True
        Me.txtProvNascita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvNascita.Size = New System.Drawing.Size(73, 21)
        Me.txtProvNascita.TabIndex = 68
        '
        'cmdRicercaLNascita
        '
        Me.cmdRicercaLNascita.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaLNascita.Location = New System.Drawing.Point(692, 205)
        Me.cmdRicercaLNascita.Name = "cmdRicercaLNascita"
        Me.cmdRicercaLNascita.Size = New System.Drawing.Size(72, 26)
        Me.cmdRicercaLNascita.TabIndex = 65
        Me.cmdRicercaLNascita.Text = "Cerca"
        Me.cmdRicercaLNascita.UseVisualStyleBackColor = True
        '
        'txtLuogoNascita
        '
        Me.txtLuogoNascita.AcceptsReturn = True
        Me.txtLuogoNascita.BackColor = System.Drawing.SystemColors.Control
        Me.txtLuogoNascita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLuogoNascita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLuogoNascita.Location = New System.Drawing.Point(355, 207)
        Me.txtLuogoNascita.MaxLength = 0
        Me.txtLuogoNascita.Name = "txtLuogoNascita"
        Me.txtLuogoNascita.ReadOnly = True
        Me.txtLuogoNascita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLuogoNascita.Size = New System.Drawing.Size(252, 21)
        Me.txtLuogoNascita.TabIndex = 63
        Me.txtLuogoNascita.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(56, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(123, 15)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Luogo di Nascita: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipoAlloggiato
        '
        Me.cmbTipoAlloggiato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoAlloggiato.FormattingEnabled = True
        Me.cmbTipoAlloggiato.Location = New System.Drawing.Point(597, 37)
        Me.cmbTipoAlloggiato.Name = "cmbTipoAlloggiato"
        Me.cmbTipoAlloggiato.Size = New System.Drawing.Size(168, 23)
        Me.cmbTipoAlloggiato.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(480, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(111, 15)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Tipo Alloggiato: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtDataNascita
        '
        Me.dtDataNascita.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDataNascita.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDataNascita.Location = New System.Drawing.Point(597, 137)
        Me.dtDataNascita.Name = "dtDataNascita"
        Me.dtDataNascita.Size = New System.Drawing.Size(168, 26)
        Me.dtDataNascita.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(478, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 15)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Data di Nascita: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCittadinanza
        '
        Me.txtCittadinanza.AcceptsReturn = True
        Me.txtCittadinanza.BackColor = System.Drawing.SystemColors.Control
        Me.txtCittadinanza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCittadinanza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCittadinanza.Location = New System.Drawing.Point(186, 173)
        Me.txtCittadinanza.MaxLength = 0
        Me.txtCittadinanza.Name = "txtCittadinanza"
        Me.txtCittadinanza.ReadOnly = True
        Me.txtCittadinanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCittadinanza.Size = New System.Drawing.Size(421, 21)
        Me.txtCittadinanza.TabIndex = 10
        '
        'lblPiva
        '
        Me.lblPiva.AutoSize = True
        Me.lblPiva.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPiva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPiva.Location = New System.Drawing.Point(84, 177)
        Me.lblPiva.Name = "lblPiva"
        Me.lblPiva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPiva.Size = New System.Drawing.Size(95, 15)
        Me.lblPiva.TabIndex = 51
        Me.lblPiva.Text = "Cittadinanza: "
        Me.lblPiva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNome
        '
        Me.txtNome.AcceptsReturn = True
        Me.txtNome.BackColor = System.Drawing.Color.White
        Me.txtNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNome.Location = New System.Drawing.Point(186, 72)
        Me.txtNome.MaxLength = 30
        Me.txtNome.Name = "txtNome"
        Me.txtNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNome.Size = New System.Drawing.Size(579, 21)
        Me.txtNome.TabIndex = 7
        '
        'txtCognome
        '
        Me.txtCognome.AcceptsReturn = True
        Me.txtCognome.BackColor = System.Drawing.Color.White
        Me.txtCognome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCognome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCognome.Location = New System.Drawing.Point(186, 105)
        Me.txtCognome.MaxLength = 50
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCognome.Size = New System.Drawing.Size(579, 21)
        Me.txtCognome.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(125, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(54, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Sesso: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(103, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 15)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Cognome: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(48, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(131, 15)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Nome o Rag. Soc.: "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panAlloggiati
        '
        Me.panAlloggiati.BackColor = System.Drawing.Color.White
        Me.panAlloggiati.Controls.Add(Me.Panel6)
        Me.panAlloggiati.Controls.Add(Me.Panel5)
        Me.panAlloggiati.Controls.Add(Me.txtProvRDoc)
        Me.panAlloggiati.Controls.Add(Me.cmdRicercaLDoc)
        Me.panAlloggiati.Controls.Add(Me.txtLuogoRDoc)
        Me.panAlloggiati.Controls.Add(Me.Label12)
        Me.panAlloggiati.Controls.Add(Me.txtNumeroDoc)
        Me.panAlloggiati.Controls.Add(Me.Label11)
        Me.panAlloggiati.Controls.Add(Me.cmdRicercaTipoDoc)
        Me.panAlloggiati.Controls.Add(Me.txtTipoDoc)
        Me.panAlloggiati.Controls.Add(Me.Label10)
        Me.panAlloggiati.Controls.Add(Me.txtIndirizzo)
        Me.panAlloggiati.Controls.Add(Me.Label8)
        Me.panAlloggiati.Controls.Add(Me.txtProvResidenza)
        Me.panAlloggiati.Controls.Add(Me.cmdRicercaLResid)
        Me.panAlloggiati.Controls.Add(Me.txtLuogoResidenza)
        Me.panAlloggiati.Controls.Add(Me.Label7)
        Me.panAlloggiati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panAlloggiati.Location = New System.Drawing.Point(9, 265)
        Me.panAlloggiati.Name = "panAlloggiati"
        Me.panAlloggiati.Size = New System.Drawing.Size(768, 188)
        Me.panAlloggiati.TabIndex = 24
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.radioLD1)
        Me.Panel6.Controls.Add(Me.radioLD2)
        Me.Panel6.Location = New System.Drawing.Point(185, 144)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(167, 30)
        Me.Panel6.TabIndex = 109
        '
        'radioLD1
        '
        Me.radioLD1.AutoSize = True
        Me.radioLD1.Checked = True
        Me.radioLD1.Location = New System.Drawing.Point(3, 3)
        Me.radioLD1.Name = "radioLD1"
        Me.radioLD1.Size = New System.Drawing.Size(57, 19)
        Me.radioLD1.TabIndex = 66
        Me.radioLD1.TabStop = True
        Me.radioLD1.Text = "Italia"
        Me.radioLD1.UseVisualStyleBackColor = True
        '
        'radioLD2
        '
        Me.radioLD2.AutoSize = True
        Me.radioLD2.Location = New System.Drawing.Point(86, 3)
        Me.radioLD2.Name = "radioLD2"
        Me.radioLD2.Size = New System.Drawing.Size(66, 19)
        Me.radioLD2.TabIndex = 67
        Me.radioLD2.Text = "Estero"
        Me.radioLD2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.radioLR1)
        Me.Panel5.Controls.Add(Me.radioLR2)
        Me.Panel5.Location = New System.Drawing.Point(185, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(167, 30)
        Me.Panel5.TabIndex = 108
        '
        'radioLR1
        '
        Me.radioLR1.AutoSize = True
        Me.radioLR1.Checked = True
        Me.radioLR1.Location = New System.Drawing.Point(3, 3)
        Me.radioLR1.Name = "radioLR1"
        Me.radioLR1.Size = New System.Drawing.Size(57, 19)
        Me.radioLR1.TabIndex = 66
        Me.radioLR1.TabStop = True
        Me.radioLR1.Text = "Italia"
        Me.radioLR1.UseVisualStyleBackColor = True
        '
        'radioLR2
        '
        Me.radioLR2.AutoSize = True
        Me.radioLR2.Location = New System.Drawing.Point(86, 3)
        Me.radioLR2.Name = "radioLR2"
        Me.radioLR2.Size = New System.Drawing.Size(66, 19)
        Me.radioLR2.TabIndex = 67
        Me.radioLR2.Text = "Estero"
        Me.radioLR2.UseVisualStyleBackColor = True
        '
        'txtProvRDoc
        '
        Me.txtProvRDoc.AcceptsReturn = True
        Me.txtProvRDoc.BackColor = System.Drawing.SystemColors.Control
        Me.txtProvRDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProvRDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProvRDoc.Location = New System.Drawing.Point(613, 146)
        Me.txtProvRDoc.MaxLength = 0
        Me.txtProvRDoc.Name = "txtProvRDoc"
        Me.txtProvRDoc.ReadOnly = True
        Me.txtProvRDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvRDoc.Size = New System.Drawing.Size(73, 21)
        Me.txtProvRDoc.TabIndex = 106
        '
        'cmdRicercaLDoc
        '
        Me.cmdRicercaLDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaLDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaLDoc.Location = New System.Drawing.Point(692, 144)
        Me.cmdRicercaLDoc.Name = "cmdRicercaLDoc"
        Me.cmdRicercaLDoc.Size = New System.Drawing.Size(72, 26)
        Me.cmdRicercaLDoc.TabIndex = 103
        Me.cmdRicercaLDoc.Text = "Cerca"
        Me.cmdRicercaLDoc.UseVisualStyleBackColor = True
        '
        'txtLuogoRDoc
        '
        Me.txtLuogoRDoc.AcceptsReturn = True
        Me.txtLuogoRDoc.BackColor = System.Drawing.SystemColors.Control
        Me.txtLuogoRDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLuogoRDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLuogoRDoc.Location = New System.Drawing.Point(355, 146)
        Me.txtLuogoRDoc.MaxLength = 0
        Me.txtLuogoRDoc.Name = "txtLuogoRDoc"
        Me.txtLuogoRDoc.ReadOnly = True
        Me.txtLuogoRDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLuogoRDoc.Size = New System.Drawing.Size(252, 21)
        Me.txtLuogoRDoc.TabIndex = 101
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(19, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(160, 15)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Luogo di Rilascio Doc.: "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDoc
        '
        Me.txtNumeroDoc.AcceptsReturn = True
        Me.txtNumeroDoc.BackColor = System.Drawing.Color.White
        Me.txtNumeroDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumeroDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumeroDoc.Location = New System.Drawing.Point(186, 107)
        Me.txtNumeroDoc.MaxLength = 20
        Me.txtNumeroDoc.Name = "txtNumeroDoc"
        Me.txtNumeroDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumeroDoc.Size = New System.Drawing.Size(168, 21)
        Me.txtNumeroDoc.TabIndex = 99
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(113, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(66, 15)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "Numero: "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRicercaTipoDoc
        '
        Me.cmdRicercaTipoDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaTipoDoc.Location = New System.Drawing.Point(692, 77)
        Me.cmdRicercaTipoDoc.Name = "cmdRicercaTipoDoc"
        Me.cmdRicercaTipoDoc.Size = New System.Drawing.Size(72, 26)
        Me.cmdRicercaTipoDoc.TabIndex = 98
        Me.cmdRicercaTipoDoc.Text = "Cerca"
        Me.cmdRicercaTipoDoc.UseVisualStyleBackColor = True
        '
        'txtTipoDoc
        '
        Me.txtTipoDoc.AcceptsReturn = True
        Me.txtTipoDoc.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipoDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTipoDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipoDoc.Location = New System.Drawing.Point(186, 79)
        Me.txtTipoDoc.MaxLength = 0
        Me.txtTipoDoc.Name = "txtTipoDoc"
        Me.txtTipoDoc.ReadOnly = True
        Me.txtTipoDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoDoc.Size = New System.Drawing.Size(500, 21)
        Me.txtTipoDoc.TabIndex = 96
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(59, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(120, 15)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "Tipo Documento: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.AcceptsReturn = True
        Me.txtIndirizzo.BackColor = System.Drawing.Color.White
        Me.txtIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIndirizzo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndirizzo.Location = New System.Drawing.Point(186, 39)
        Me.txtIndirizzo.MaxLength = 50
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndirizzo.Size = New System.Drawing.Size(579, 21)
        Me.txtIndirizzo.TabIndex = 94
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(30, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(149, 15)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "Indirizzo (facoltativo): "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvResidenza
        '
        Me.txtProvResidenza.AcceptsReturn = True
        Me.txtProvResidenza.BackColor = System.Drawing.SystemColors.Control
        Me.txtProvResidenza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProvResidenza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProvResidenza.Location = New System.Drawing.Point(613, 5)
        Me.txtProvResidenza.MaxLength = 0
        Me.txtProvResidenza.Name = "txtProvResidenza"
        Me.txtProvResidenza.ReadOnly = True
        Me.txtProvResidenza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvResidenza.Size = New System.Drawing.Size(73, 21)
        Me.txtProvResidenza.TabIndex = 93
        '
        'cmdRicercaLResid
        '
        Me.cmdRicercaLResid.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaLResid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaLResid.Location = New System.Drawing.Point(692, 3)
        Me.cmdRicercaLResid.Name = "cmdRicercaLResid"
        Me.cmdRicercaLResid.Size = New System.Drawing.Size(72, 26)
        Me.cmdRicercaLResid.TabIndex = 90
        Me.cmdRicercaLResid.Text = "Cerca"
        Me.cmdRicercaLResid.UseVisualStyleBackColor = True
        '
        'txtLuogoResidenza
        '
        Me.txtLuogoResidenza.AcceptsReturn = True
        Me.txtLuogoResidenza.BackColor = System.Drawing.SystemColors.Control
        Me.txtLuogoResidenza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLuogoResidenza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLuogoResidenza.Location = New System.Drawing.Point(355, 5)
        Me.txtLuogoResidenza.MaxLength = 0
        Me.txtLuogoResidenza.Name = "txtLuogoResidenza"
        Me.txtLuogoResidenza.ReadOnly = True
        Me.txtLuogoResidenza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLuogoResidenza.Size = New System.Drawing.Size(252, 21)
        Me.txtLuogoResidenza.TabIndex = 88
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(40, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(139, 15)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "Luogo di Residenza:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRicercaAnnulla
        '
        Me.cmdRicercaAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaAnnulla.Image = CType(resources.GetObject("cmdRicercaAnnulla.Image"), System.Drawing.Image)
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(9, 459)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(223, 39)
        Me.cmdRicercaAnnulla.TabIndex = 26
        Me.cmdRicercaAnnulla.Text = "Annulla inserimento"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'cmdRicercaInserisci
        '
        Me.cmdRicercaInserisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaInserisci.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaInserisci.Image = CType(resources.GetObject("cmdRicercaInserisci.Image"), System.Drawing.Image)
        Me.cmdRicercaInserisci.Location = New System.Drawing.Point(554, 459)
        Me.cmdRicercaInserisci.Name = "cmdRicercaInserisci"
        Me.cmdRicercaInserisci.Size = New System.Drawing.Size(223, 39)
        Me.cmdRicercaInserisci.TabIndex = 25
        Me.cmdRicercaInserisci.Text = "Conferma inserimento"
        Me.cmdRicercaInserisci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaInserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaInserisci.UseVisualStyleBackColor = True
        '
        'cmdSceltaRipristina
        '
        Me.cmdSceltaRipristina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaRipristina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaRipristina.Image = CType(resources.GetObject("cmdSceltaRipristina.Image"), System.Drawing.Image)
        Me.cmdSceltaRipristina.Location = New System.Drawing.Point(332, 459)
        Me.cmdSceltaRipristina.Name = "cmdSceltaRipristina"
        Me.cmdSceltaRipristina.Size = New System.Drawing.Size(223, 39)
        Me.cmdSceltaRipristina.TabIndex = 27
        Me.cmdSceltaRipristina.Text = "Ripristina dati iniziali"
        Me.cmdSceltaRipristina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaRipristina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaRipristina.UseVisualStyleBackColor = True
        '
        'frmSchedaAlloggiato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 505)
        Me.Controls.Add(Me.cmdSceltaRipristina)
        Me.Controls.Add(Me.cmdRicercaInserisci)
        Me.Controls.Add(Me.cmdRicercaAnnulla)
        Me.Controls.Add(Me.panComune)
        Me.Controls.Add(Me.panAlloggiati)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmSchedaAlloggiato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheda cliente"
        Me.panComune.ResumeLayout(False)
        Me.panComune.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.panAlloggiati.ResumeLayout(False)
        Me.panAlloggiati.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents panComune As System.Windows.Forms.Panel
    Public WithEvents txtCittadinanza As System.Windows.Forms.TextBox
    Public WithEvents lblPiva As System.Windows.Forms.Label
    Public WithEvents txtNome As System.Windows.Forms.TextBox
    Public WithEvents txtCognome As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtDataNascita As System.Windows.Forms.DateTimePicker
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoAlloggiato As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdRicercaLNascita As System.Windows.Forms.Button
    Public WithEvents txtLuogoNascita As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radioLN2 As System.Windows.Forms.RadioButton
    Friend WithEvents radioLN1 As System.Windows.Forms.RadioButton
    Public WithEvents txtProvNascita As System.Windows.Forms.TextBox
    Friend WithEvents panAlloggiati As System.Windows.Forms.Panel
    Public WithEvents txtProvRDoc As System.Windows.Forms.TextBox
    Friend WithEvents cmdRicercaLDoc As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents txtNumeroDoc As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdRicercaTipoDoc As System.Windows.Forms.Button
    Public WithEvents txtTipoDoc As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtProvResidenza As System.Windows.Forms.TextBox
    Friend WithEvents cmdRicercaLResid As System.Windows.Forms.Button
    Public WithEvents txtLuogoResidenza As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblOspiteDi As System.Windows.Forms.Label
    Public WithEvents lblCapo As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents radioLD1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioLD2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents radioLR1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioLR2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents radioSessoM As System.Windows.Forms.RadioButton
    Friend WithEvents radioSessoF As System.Windows.Forms.RadioButton
    Public WithEvents txtLuogoRDoc As System.Windows.Forms.TextBox
    Friend WithEvents cmdRicercaInserisci As System.Windows.Forms.Button
    Friend WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
    Friend WithEvents cmdSceltaRipristina As System.Windows.Forms.Button
    Friend WithEvents cmdCittItalia As System.Windows.Forms.Button
    Friend WithEvents cmdRicercaCitt As System.Windows.Forms.Button
End Class
