<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMappaMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMappaMain))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panNotifiche = New System.Windows.Forms.Panel()
        Me.cmbNotifica = New fgen.clsMyCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdRicercaArchivioNotifiche = New System.Windows.Forms.Button()
        Me.cmdRicercaSchedaClienteNotifica = New System.Windows.Forms.Button()
        Me.dtPeriodo_1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTipoPrenotazione = New System.Windows.Forms.ComboBox()
        Me.dtPeriodo_0 = New System.Windows.Forms.Label()
        Me.btnRicercaCambioPeriodo = New System.Windows.Forms.Button()
        Me.cmbStagionale = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDalle = New System.Windows.Forms.Label()
        Me.lblAlle = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fraPrenotazioni = New System.Windows.Forms.GroupBox()
        Me.dgvCalendario = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.fraStato = New System.Windows.Forms.Panel()
        Me.txtStatoAccessorio = New System.Windows.Forms.Label()
        Me.picImgSel = New System.Windows.Forms.PictureBox()
        Me.msSelezionePosti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnChiudiStato = New System.Windows.Forms.Button()
        Me.cmdRicercaOpRapida_3 = New System.Windows.Forms.Button()
        Me.cmdRicercaOpRapida_1 = New System.Windows.Forms.Button()
        Me.cmdRicercaOpRapida_2 = New System.Windows.Forms.Button()
        Me.btnRiduciStato = New System.Windows.Forms.Button()
        Me.btnIngrandisciStato = New System.Windows.Forms.Button()
        Me.cmdRicercaOpRapida_0 = New System.Windows.Forms.Button()
        Me.cmdRicercaOpRapida_4 = New System.Windows.Forms.Button()
        Me.lblMappaNonCreata = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panOggettiMappa = New System.Windows.Forms.Panel()
        Me.fraLegenda = New System.Windows.Forms.GroupBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvSettori = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lstLegendaArticoli = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lstOccupazioni = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblChiudiLegenda = New System.Windows.Forms.Button()
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.ObjCercaCliente1 = New Calrara.objCercaCliente()
        Me.panNotifiche.SuspendLayout()
        Me.fraPrenotazioni.SuspendLayout()
        CType(Me.dgvCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.fraStato.SuspendLayout()
        CType(Me.picImgSel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msSelezionePosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.fraLegenda.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvSettori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panNotifiche
        '
        Me.panNotifiche.Controls.Add(Me.cmbNotifica)
        Me.panNotifiche.Controls.Add(Me.Label5)
        Me.panNotifiche.Controls.Add(Me.cmdRicercaArchivioNotifiche)
        Me.panNotifiche.Controls.Add(Me.cmdRicercaSchedaClienteNotifica)
        Me.panNotifiche.Location = New System.Drawing.Point(490, 101)
        Me.panNotifiche.Name = "panNotifiche"
        Me.panNotifiche.Size = New System.Drawing.Size(473, 32)
        Me.panNotifiche.TabIndex = 97
        '
        'cmbNotifica
        '
        Me.cmbNotifica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNotifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotifica.FormattingEnabled = True
        Me.cmbNotifica.Location = New System.Drawing.Point(80, 5)
        Me.cmbNotifica.Name = "cmbNotifica"
        Me.cmbNotifica.Size = New System.Drawing.Size(255, 23)
        Me.cmbNotifica.TabIndex = 90
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Notifiche:"
        '
        'cmdRicercaArchivioNotifiche
        '
        Me.cmdRicercaArchivioNotifiche.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaArchivioNotifiche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdRicercaArchivioNotifiche.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaArchivioNotifiche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaArchivioNotifiche.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaArchivioNotifiche.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaArchivioNotifiche.Location = New System.Drawing.Point(404, 2)
        Me.cmdRicercaArchivioNotifiche.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaArchivioNotifiche.Name = "cmdRicercaArchivioNotifiche"
        Me.cmdRicercaArchivioNotifiche.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaArchivioNotifiche.Size = New System.Drawing.Size(64, 28)
        Me.cmdRicercaArchivioNotifiche.TabIndex = 12
        Me.cmdRicercaArchivioNotifiche.Text = "Notifiche"
        Me.cmdRicercaArchivioNotifiche.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaArchivioNotifiche.UseVisualStyleBackColor = True
        '
        'cmdRicercaSchedaClienteNotifica
        '
        Me.cmdRicercaSchedaClienteNotifica.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaSchedaClienteNotifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdRicercaSchedaClienteNotifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaSchedaClienteNotifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaSchedaClienteNotifica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaSchedaClienteNotifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaSchedaClienteNotifica.Location = New System.Drawing.Point(341, 2)
        Me.cmdRicercaSchedaClienteNotifica.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaSchedaClienteNotifica.Name = "cmdRicercaSchedaClienteNotifica"
        Me.cmdRicercaSchedaClienteNotifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaSchedaClienteNotifica.Size = New System.Drawing.Size(64, 28)
        Me.cmdRicercaSchedaClienteNotifica.TabIndex = 11
        Me.cmdRicercaSchedaClienteNotifica.Text = "Scheda"
        Me.cmdRicercaSchedaClienteNotifica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaSchedaClienteNotifica.UseVisualStyleBackColor = True
        '
        'dtPeriodo_1
        '
        Me.dtPeriodo_1.AutoSize = True
        Me.dtPeriodo_1.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_1.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_1.Location = New System.Drawing.Point(241, 57)
        Me.dtPeriodo_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_1.Name = "dtPeriodo_1"
        Me.dtPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_1.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_1.TabIndex = 96
        Me.dtPeriodo_1.Text = "01/01/2000"
        Me.dtPeriodo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(446, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "Stato prenotazione:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipoPrenotazione
        '
        Me.cmbTipoPrenotazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPrenotazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPrenotazione.FormattingEnabled = True
        Me.cmbTipoPrenotazione.Items.AddRange(New Object() {"TUTTE", "SOLO OFFERTE", "SOLO PRENOTAZIONI"})
        Me.cmbTipoPrenotazione.Location = New System.Drawing.Point(570, 75)
        Me.cmbTipoPrenotazione.Name = "cmbTipoPrenotazione"
        Me.cmbTipoPrenotazione.Size = New System.Drawing.Size(167, 23)
        Me.cmbTipoPrenotazione.TabIndex = 91
        '
        'dtPeriodo_0
        '
        Me.dtPeriodo_0.AutoSize = True
        Me.dtPeriodo_0.BackColor = System.Drawing.Color.Transparent
        Me.dtPeriodo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtPeriodo_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPeriodo_0.ForeColor = System.Drawing.Color.Red
        Me.dtPeriodo_0.Location = New System.Drawing.Point(118, 57)
        Me.dtPeriodo_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dtPeriodo_0.Name = "dtPeriodo_0"
        Me.dtPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtPeriodo_0.Size = New System.Drawing.Size(88, 16)
        Me.dtPeriodo_0.TabIndex = 95
        Me.dtPeriodo_0.Text = "01/01/2000"
        Me.dtPeriodo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRicercaCambioPeriodo
        '
        Me.btnRicercaCambioPeriodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaCambioPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicercaCambioPeriodo.Location = New System.Drawing.Point(336, 51)
        Me.btnRicercaCambioPeriodo.Name = "btnRicercaCambioPeriodo"
        Me.btnRicercaCambioPeriodo.Size = New System.Drawing.Size(91, 43)
        Me.btnRicercaCambioPeriodo.TabIndex = 94
        Me.btnRicercaCambioPeriodo.Text = "Cambia periodo"
        Me.btnRicercaCambioPeriodo.UseVisualStyleBackColor = True
        '
        'cmbStagionale
        '
        Me.cmbStagionale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStagionale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStagionale.FormattingEnabled = True
        Me.cmbStagionale.Items.AddRange(New Object() {"TUTTE LE PRENOTAZIONI", "SOLO GIORNALIERE", "SOLO PERIODICHE", "SOLO STAGIONALI"})
        Me.cmbStagionale.Location = New System.Drawing.Point(570, 48)
        Me.cmbStagionale.Name = "cmbStagionale"
        Me.cmbStagionale.Size = New System.Drawing.Size(167, 23)
        Me.cmbStagionale.TabIndex = 89
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(451, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Tipo prenotazione:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Cerca cliente:"
        '
        'lblDalle
        '
        Me.lblDalle.AutoSize = True
        Me.lblDalle.BackColor = System.Drawing.Color.Transparent
        Me.lblDalle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDalle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDalle.ForeColor = System.Drawing.Color.Red
        Me.lblDalle.Location = New System.Drawing.Point(118, 78)
        Me.lblDalle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDalle.Name = "lblDalle"
        Me.lblDalle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDalle.Size = New System.Drawing.Size(44, 16)
        Me.lblDalle.TabIndex = 61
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
        Me.lblAlle.Location = New System.Drawing.Point(241, 78)
        Me.lblAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlle.Name = "lblAlle"
        Me.lblAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlle.Size = New System.Drawing.Size(36, 16)
        Me.lblAlle.TabIndex = 62
        Me.lblAlle.Text = "8.30"
        Me.lblAlle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(12, 59)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Prenotazioni dal"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(206, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "alle"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(216, 58)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(17, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "al"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(74, 80)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Dalle"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fraPrenotazioni
        '
        Me.fraPrenotazioni.Controls.Add(Me.dgvCalendario)
        Me.fraPrenotazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPrenotazioni.Location = New System.Drawing.Point(12, 140)
        Me.fraPrenotazioni.Name = "fraPrenotazioni"
        Me.fraPrenotazioni.Size = New System.Drawing.Size(966, 127)
        Me.fraPrenotazioni.TabIndex = 107
        Me.fraPrenotazioni.TabStop = False
        Me.fraPrenotazioni.Text = "Calendario annuale delle prenotazioni per l'articolo selezionato:"
        Me.fraPrenotazioni.Visible = False
        '
        'dgvCalendario
        '
        Me.dgvCalendario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalendario.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvCalendario.Location = New System.Drawing.Point(3, 20)
        Me.dgvCalendario.Name = "dgvCalendario"
        Me.dgvCalendario.Size = New System.Drawing.Size(960, 104)
        Me.dgvCalendario.TabIndex = 105
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.fraStato)
        Me.Panel1.Controls.Add(Me.lblMappaNonCreata)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(0, 270)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(937, 465)
        Me.Panel1.TabIndex = 107
        '
        'fraStato
        '
        Me.fraStato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fraStato.Controls.Add(Me.txtStatoAccessorio)
        Me.fraStato.Controls.Add(Me.picImgSel)
        Me.fraStato.Controls.Add(Me.msSelezionePosti)
        Me.fraStato.Controls.Add(Me.btnChiudiStato)
        Me.fraStato.Controls.Add(Me.cmdRicercaOpRapida_3)
        Me.fraStato.Controls.Add(Me.cmdRicercaOpRapida_1)
        Me.fraStato.Controls.Add(Me.cmdRicercaOpRapida_2)
        Me.fraStato.Controls.Add(Me.btnRiduciStato)
        Me.fraStato.Controls.Add(Me.btnIngrandisciStato)
        Me.fraStato.Controls.Add(Me.cmdRicercaOpRapida_0)
        Me.fraStato.Controls.Add(Me.cmdRicercaOpRapida_4)
        Me.fraStato.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStato.Location = New System.Drawing.Point(0, 207)
        Me.fraStato.Name = "fraStato"
        Me.fraStato.Size = New System.Drawing.Size(937, 258)
        Me.fraStato.TabIndex = 106
        Me.fraStato.Visible = False
        '
        'txtStatoAccessorio
        '
        Me.txtStatoAccessorio.AutoSize = True
        Me.txtStatoAccessorio.ForeColor = System.Drawing.Color.Blue
        Me.txtStatoAccessorio.Location = New System.Drawing.Point(59, 3)
        Me.txtStatoAccessorio.Name = "txtStatoAccessorio"
        Me.txtStatoAccessorio.Size = New System.Drawing.Size(81, 13)
        Me.txtStatoAccessorio.TabIndex = 31
        Me.txtStatoAccessorio.Text = "stato articolo"
        '
        'picImgSel
        '
        Me.picImgSel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picImgSel.Location = New System.Drawing.Point(7, 3)
        Me.picImgSel.Name = "picImgSel"
        Me.picImgSel.Size = New System.Drawing.Size(45, 41)
        Me.picImgSel.TabIndex = 29
        Me.picImgSel.TabStop = False
        '
        'msSelezionePosti
        '
        Me.msSelezionePosti.AllowUserToAddRows = False
        Me.msSelezionePosti.AllowUserToDeleteRows = False
        Me.msSelezionePosti.AllowUserToOrderColumns = True
        Me.msSelezionePosti.AllowUserToResizeColumns = False
        Me.msSelezionePosti.AllowUserToResizeRows = False
        Me.msSelezionePosti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msSelezionePosti.BackgroundColor = System.Drawing.Color.White
        Me.msSelezionePosti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.msSelezionePosti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6})
        Me.msSelezionePosti.Location = New System.Drawing.Point(7, 50)
        Me.msSelezionePosti.Name = "msSelezionePosti"
        Me.msSelezionePosti.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.msSelezionePosti.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.msSelezionePosti.RowHeadersVisible = False
        Me.msSelezionePosti.Size = New System.Drawing.Size(773, 187)
        Me.msSelezionePosti.TabIndex = 28
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "selezione posti"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 982
        '
        'btnChiudiStato
        '
        Me.btnChiudiStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudiStato.BackColor = System.Drawing.SystemColors.Control
        Me.btnChiudiStato.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnChiudiStato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudiStato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnChiudiStato.Location = New System.Drawing.Point(868, -1)
        Me.btnChiudiStato.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChiudiStato.Name = "btnChiudiStato"
        Me.btnChiudiStato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnChiudiStato.Size = New System.Drawing.Size(68, 28)
        Me.btnChiudiStato.TabIndex = 24
        Me.btnChiudiStato.Text = "X"
        Me.btnChiudiStato.UseVisualStyleBackColor = True
        '
        'cmdRicercaOpRapida_3
        '
        Me.cmdRicercaOpRapida_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRicercaOpRapida_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOpRapida_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOpRapida_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOpRapida_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOpRapida_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOpRapida_3.Image = CType(resources.GetObject("cmdRicercaOpRapida_3.Image"), System.Drawing.Image)
        Me.cmdRicercaOpRapida_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaOpRapida_3.Location = New System.Drawing.Point(787, 189)
        Me.cmdRicercaOpRapida_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOpRapida_3.Name = "cmdRicercaOpRapida_3"
        Me.cmdRicercaOpRapida_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOpRapida_3.Size = New System.Drawing.Size(144, 48)
        Me.cmdRicercaOpRapida_3.TabIndex = 22
        Me.cmdRicercaOpRapida_3.Text = "Anagrafica"
        Me.cmdRicercaOpRapida_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaOpRapida_3.UseVisualStyleBackColor = True
        '
        'cmdRicercaOpRapida_1
        '
        Me.cmdRicercaOpRapida_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRicercaOpRapida_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOpRapida_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOpRapida_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOpRapida_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOpRapida_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOpRapida_1.Image = CType(resources.GetObject("cmdRicercaOpRapida_1.Image"), System.Drawing.Image)
        Me.cmdRicercaOpRapida_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaOpRapida_1.Location = New System.Drawing.Point(787, 95)
        Me.cmdRicercaOpRapida_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOpRapida_1.Name = "cmdRicercaOpRapida_1"
        Me.cmdRicercaOpRapida_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOpRapida_1.Size = New System.Drawing.Size(144, 48)
        Me.cmdRicercaOpRapida_1.TabIndex = 20
        Me.cmdRicercaOpRapida_1.Text = "Pagamento"
        Me.cmdRicercaOpRapida_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaOpRapida_1.UseVisualStyleBackColor = True
        '
        'cmdRicercaOpRapida_2
        '
        Me.cmdRicercaOpRapida_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRicercaOpRapida_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOpRapida_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOpRapida_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOpRapida_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOpRapida_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOpRapida_2.Image = CType(resources.GetObject("cmdRicercaOpRapida_2.Image"), System.Drawing.Image)
        Me.cmdRicercaOpRapida_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaOpRapida_2.Location = New System.Drawing.Point(787, 142)
        Me.cmdRicercaOpRapida_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOpRapida_2.Name = "cmdRicercaOpRapida_2"
        Me.cmdRicercaOpRapida_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOpRapida_2.Size = New System.Drawing.Size(144, 48)
        Me.cmdRicercaOpRapida_2.TabIndex = 21
        Me.cmdRicercaOpRapida_2.Text = "Ricevuta"
        Me.cmdRicercaOpRapida_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaOpRapida_2.UseVisualStyleBackColor = True
        '
        'btnRiduciStato
        '
        Me.btnRiduciStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRiduciStato.BackColor = System.Drawing.SystemColors.Control
        Me.btnRiduciStato.BackgroundImage = CType(resources.GetObject("btnRiduciStato.BackgroundImage"), System.Drawing.Image)
        Me.btnRiduciStato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRiduciStato.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRiduciStato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRiduciStato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRiduciStato.Location = New System.Drawing.Point(801, -1)
        Me.btnRiduciStato.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRiduciStato.Name = "btnRiduciStato"
        Me.btnRiduciStato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRiduciStato.Size = New System.Drawing.Size(68, 28)
        Me.btnRiduciStato.TabIndex = 32
        Me.btnRiduciStato.UseVisualStyleBackColor = True
        '
        'btnIngrandisciStato
        '
        Me.btnIngrandisciStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIngrandisciStato.BackColor = System.Drawing.SystemColors.Control
        Me.btnIngrandisciStato.BackgroundImage = CType(resources.GetObject("btnIngrandisciStato.BackgroundImage"), System.Drawing.Image)
        Me.btnIngrandisciStato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnIngrandisciStato.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIngrandisciStato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIngrandisciStato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIngrandisciStato.Location = New System.Drawing.Point(801, -1)
        Me.btnIngrandisciStato.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIngrandisciStato.Name = "btnIngrandisciStato"
        Me.btnIngrandisciStato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIngrandisciStato.Size = New System.Drawing.Size(68, 28)
        Me.btnIngrandisciStato.TabIndex = 33
        Me.btnIngrandisciStato.UseVisualStyleBackColor = True
        Me.btnIngrandisciStato.Visible = False
        '
        'cmdRicercaOpRapida_0
        '
        Me.cmdRicercaOpRapida_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRicercaOpRapida_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOpRapida_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOpRapida_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOpRapida_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOpRapida_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOpRapida_0.Image = CType(resources.GetObject("cmdRicercaOpRapida_0.Image"), System.Drawing.Image)
        Me.cmdRicercaOpRapida_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRicercaOpRapida_0.Location = New System.Drawing.Point(787, 50)
        Me.cmdRicercaOpRapida_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOpRapida_0.Name = "cmdRicercaOpRapida_0"
        Me.cmdRicercaOpRapida_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOpRapida_0.Size = New System.Drawing.Size(144, 46)
        Me.cmdRicercaOpRapida_0.TabIndex = 19
        Me.cmdRicercaOpRapida_0.Text = "Dettagli"
        Me.cmdRicercaOpRapida_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaOpRapida_0.UseVisualStyleBackColor = True
        '
        'cmdRicercaOpRapida_4
        '
        Me.cmdRicercaOpRapida_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRicercaOpRapida_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaOpRapida_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaOpRapida_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaOpRapida_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaOpRapida_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaOpRapida_4.Image = CType(resources.GetObject("cmdRicercaOpRapida_4.Image"), System.Drawing.Image)
        Me.cmdRicercaOpRapida_4.Location = New System.Drawing.Point(787, 50)
        Me.cmdRicercaOpRapida_4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRicercaOpRapida_4.Name = "cmdRicercaOpRapida_4"
        Me.cmdRicercaOpRapida_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaOpRapida_4.Size = New System.Drawing.Size(144, 187)
        Me.cmdRicercaOpRapida_4.TabIndex = 23
        Me.cmdRicercaOpRapida_4.Text = "Prenota"
        Me.cmdRicercaOpRapida_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaOpRapida_4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaOpRapida_4.UseVisualStyleBackColor = True
        '
        'lblMappaNonCreata
        '
        Me.lblMappaNonCreata.AutoSize = True
        Me.lblMappaNonCreata.BackColor = System.Drawing.Color.Transparent
        Me.lblMappaNonCreata.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMappaNonCreata.ForeColor = System.Drawing.Color.Red
        Me.lblMappaNonCreata.Location = New System.Drawing.Point(78, 8)
        Me.lblMappaNonCreata.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMappaNonCreata.Name = "lblMappaNonCreata"
        Me.lblMappaNonCreata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMappaNonCreata.Size = New System.Drawing.Size(202, 13)
        Me.lblMappaNonCreata.TabIndex = 103
        Me.lblMappaNonCreata.Text = "LA MAPPA NON E' STATA DISEGNATA"
        Me.lblMappaNonCreata.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.panOggettiMappa)
        Me.Panel2.Controls.Add(Me.fraLegenda)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(937, 465)
        Me.Panel2.TabIndex = 107
        '
        'panOggettiMappa
        '
        Me.panOggettiMappa.BackColor = System.Drawing.Color.Transparent
        Me.panOggettiMappa.Location = New System.Drawing.Point(51, 45)
        Me.panOggettiMappa.Name = "panOggettiMappa"
        Me.panOggettiMappa.Size = New System.Drawing.Size(262, 122)
        Me.panOggettiMappa.TabIndex = 111
        '
        'fraLegenda
        '
        Me.fraLegenda.BackColor = System.Drawing.SystemColors.Window
        Me.fraLegenda.Controls.Add(Me.TabControl2)
        Me.fraLegenda.Controls.Add(Me.lblChiudiLegenda)
        Me.fraLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLegenda.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraLegenda.Location = New System.Drawing.Point(364, 29)
        Me.fraLegenda.Margin = New System.Windows.Forms.Padding(4)
        Me.fraLegenda.Name = "fraLegenda"
        Me.fraLegenda.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLegenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLegenda.Size = New System.Drawing.Size(461, 286)
        Me.fraLegenda.TabIndex = 35
        Me.fraLegenda.TabStop = False
        Me.fraLegenda.Text = "Legenda:"
        Me.fraLegenda.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.ItemSize = New System.Drawing.Size(110, 30)
        Me.TabControl2.Location = New System.Drawing.Point(3, 35)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Padding = New System.Drawing.Point(15, 3)
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(455, 248)
        Me.TabControl2.TabIndex = 108
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvSettori)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(447, 210)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Legenda settori"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvSettori
        '
        Me.dgvSettori.AllowUserToAddRows = False
        Me.dgvSettori.AllowUserToDeleteRows = False
        Me.dgvSettori.AllowUserToOrderColumns = True
        Me.dgvSettori.AllowUserToResizeColumns = False
        Me.dgvSettori.AllowUserToResizeRows = False
        Me.dgvSettori.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSettori.BackgroundColor = System.Drawing.Color.White
        Me.dgvSettori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSettori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.dgvSettori.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSettori.Location = New System.Drawing.Point(3, 3)
        Me.dgvSettori.Name = "dgvSettori"
        Me.dgvSettori.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSettori.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSettori.RowHeadersVisible = False
        Me.dgvSettori.Size = New System.Drawing.Size(441, 204)
        Me.dgvSettori.TabIndex = 13
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lstLegendaArticoli)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(447, 210)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Legenda articoli"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lstLegendaArticoli
        '
        Me.lstLegendaArticoli.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstLegendaArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLegendaArticoli.FullRowSelect = True
        Me.lstLegendaArticoli.Location = New System.Drawing.Point(3, 3)
        Me.lstLegendaArticoli.Name = "lstLegendaArticoli"
        Me.lstLegendaArticoli.Size = New System.Drawing.Size(441, 204)
        Me.lstLegendaArticoli.TabIndex = 108
        Me.lstLegendaArticoli.UseCompatibleStateImageBehavior = False
        Me.lstLegendaArticoli.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Icona"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Articolo"
        Me.ColumnHeader7.Width = 215
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Stato"
        Me.ColumnHeader8.Width = 133
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lstOccupazioni)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(447, 210)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Situazione articoli"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lstOccupazioni
        '
        Me.lstOccupazioni.AllowColumnReorder = True
        Me.lstOccupazioni.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstOccupazioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstOccupazioni.FullRowSelect = True
        Me.lstOccupazioni.Location = New System.Drawing.Point(3, 3)
        Me.lstOccupazioni.Name = "lstOccupazioni"
        Me.lstOccupazioni.Size = New System.Drawing.Size(441, 204)
        Me.lstOccupazioni.TabIndex = 108
        Me.lstOccupazioni.UseCompatibleStateImageBehavior = False
        Me.lstOccupazioni.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Articoli"
        Me.ColumnHeader1.Width = 307
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Occupazioni"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 107
        '
        'lblChiudiLegenda
        '
        Me.lblChiudiLegenda.BackColor = System.Drawing.SystemColors.Control
        Me.lblChiudiLegenda.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChiudiLegenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblChiudiLegenda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChiudiLegenda.Location = New System.Drawing.Point(388, 0)
        Me.lblChiudiLegenda.Margin = New System.Windows.Forms.Padding(4)
        Me.lblChiudiLegenda.Name = "lblChiudiLegenda"
        Me.lblChiudiLegenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChiudiLegenda.Size = New System.Drawing.Size(68, 28)
        Me.lblChiudiLegenda.TabIndex = 38
        Me.lblChiudiLegenda.Text = "X"
        Me.lblChiudiLegenda.UseVisualStyleBackColor = True
        '
        'imgTool
        '
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgTool.Images.SetKeyName(0, "")
        Me.imgTool.Images.SetKeyName(1, "")
        Me.imgTool.Images.SetKeyName(2, "")
        Me.imgTool.Images.SetKeyName(3, "")
        Me.imgTool.Images.SetKeyName(4, "")
        Me.imgTool.Images.SetKeyName(5, "")
        Me.imgTool.Images.SetKeyName(6, "")
        '
        'Toolbar1
        '
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.ImageList = Me.imgTool
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator3, Me._Toolbar1_Button1, Me.ToolStripSeparator1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me.ToolStripSeparator2, Me._Toolbar1_Button5, Me._Toolbar1_Button6})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(990, 39)
        Me.Toolbar1.TabIndex = 108
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(92, 36)
        Me.ToolStripButton1.Tag = "aggiorna"
        Me.ToolStripButton1.Text = "Aggiorna"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(150, 36)
        Me._Toolbar1_Button1.Tag = "nuovo"
        Me._Toolbar1_Button1.Text = "Nuova prenotazione"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.CheckOnClick = True
        Me._Toolbar1_Button2.Image = CType(resources.GetObject("_Toolbar1_Button2.Image"), System.Drawing.Image)
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(153, 36)
        Me._Toolbar1_Button2.Tag = "numerazione"
        Me._Toolbar1_Button2.Text = "Numerazione articoli"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.CheckOnClick = True
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(148, 36)
        Me._Toolbar1_Button3.Tag = "occupazioni"
        Me._Toolbar1_Button3.Text = "Occupazioni articoli"
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.CheckOnClick = True
        Me._Toolbar1_Button4.Image = CType(resources.GetObject("_Toolbar1_Button4.Image"), System.Drawing.Image)
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(108, 36)
        Me._Toolbar1_Button4.Tag = "zone"
        Me._Toolbar1_Button4.Text = "Mappa zone"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.CheckOnClick = True
        Me._Toolbar1_Button5.Image = CType(resources.GetObject("_Toolbar1_Button5.Image"), System.Drawing.Image)
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(149, 36)
        Me._Toolbar1_Button5.Tag = "legenda"
        Me._Toolbar1_Button5.Text = "Legenda / Riepilogo"
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.CheckOnClick = True
        Me._Toolbar1_Button6.Image = CType(resources.GetObject("_Toolbar1_Button6.Image"), System.Drawing.Image)
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(214, 36)
        Me._Toolbar1_Button6.Tag = "calendario"
        Me._Toolbar1_Button6.Text = "Calendario annuale prenotazioni"
        '
        'ObjCercaCliente1
        '
        Me.ObjCercaCliente1.AutoSize = True
        Me.ObjCercaCliente1.Location = New System.Drawing.Point(116, 100)
        Me.ObjCercaCliente1.Name = "ObjCercaCliente1"
        Me.ObjCercaCliente1.Size = New System.Drawing.Size(126, 32)
        Me.ObjCercaCliente1.TabIndex = 188
        '
        'frmMappaMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(990, 550)
        Me.Controls.Add(Me.ObjCercaCliente1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.panNotifiche)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.fraPrenotazioni)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtPeriodo_1)
        Me.Controls.Add(Me.lblDalle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbStagionale)
        Me.Controls.Add(Me.lblAlle)
        Me.Controls.Add(Me.btnRicercaCambioPeriodo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtPeriodo_0)
        Me.Controls.Add(Me.cmbTipoPrenotazione)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMappaMain"
        Me.Text = "Mappa prenotazioni articoli"
        Me.panNotifiche.ResumeLayout(False)
        Me.panNotifiche.PerformLayout()
        Me.fraPrenotazioni.ResumeLayout(False)
        CType(Me.dgvCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.fraStato.ResumeLayout(False)
        Me.fraStato.PerformLayout()
        CType(Me.picImgSel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msSelezionePosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.fraLegenda.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvSettori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panNotifiche As System.Windows.Forms.Panel
    Friend WithEvents cmbNotifica As fgen.clsMyCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cmdRicercaArchivioNotifiche As System.Windows.Forms.Button
    Public WithEvents cmdRicercaSchedaClienteNotifica As System.Windows.Forms.Button
    Public WithEvents dtPeriodo_1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoPrenotazione As System.Windows.Forms.ComboBox
    Public WithEvents dtPeriodo_0 As System.Windows.Forms.Label
    Friend WithEvents btnRicercaCambioPeriodo As System.Windows.Forms.Button
    Friend WithEvents cmbStagionale As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblDalle As System.Windows.Forms.Label
    Public WithEvents lblAlle As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fraPrenotazioni As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCalendario As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fraStato As System.Windows.Forms.Panel
    Friend WithEvents txtStatoAccessorio As System.Windows.Forms.Label
    Friend WithEvents picImgSel As System.Windows.Forms.PictureBox
    Friend WithEvents msSelezionePosti As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents btnChiudiStato As System.Windows.Forms.Button
    Public WithEvents cmdRicercaOpRapida_3 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaOpRapida_1 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaOpRapida_2 As System.Windows.Forms.Button
    Public WithEvents btnRiduciStato As System.Windows.Forms.Button
    Public WithEvents btnIngrandisciStato As System.Windows.Forms.Button
    Public WithEvents cmdRicercaOpRapida_0 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaOpRapida_4 As System.Windows.Forms.Button
    Public WithEvents lblMappaNonCreata As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents fraLegenda As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvSettori As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lstLegendaArticoli As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lstOccupazioni As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lblChiudiLegenda As System.Windows.Forms.Button
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents panOggettiMappa As System.Windows.Forms.Panel
    Friend WithEvents ObjCercaCliente1 As Calrara.objCercaCliente
#End Region
End Class
