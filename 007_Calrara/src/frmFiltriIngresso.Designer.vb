Partial Class frmFiltriIngresso
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFiltriIngresso))
        Me.cmdRicercaConferma = New System.Windows.Forms.Button()
        Me.cmdRicercaAnnulla = New System.Windows.Forms.Button()
        Me.lblIntestazione = New System.Windows.Forms.Label()
        Me.lblNomeUtente = New System.Windows.Forms.Label()
        Me.lstFiltriUtente = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chkMessaggioPositivo = New System.Windows.Forms.CheckBox()
        Me.txtMessaggioPositivo = New System.Windows.Forms.TextBox()
        Me.cmdAnteprimaPositivo = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSelezionaTutte = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblRegolaSel = New System.Windows.Forms.Label()
        Me.cmdSceltaModifica = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnTagNegativo = New System.Windows.Forms.Button()
        Me.btnTagPositivo = New System.Windows.Forms.Button()
        Me.cmdCopiaMsgSx = New System.Windows.Forms.Button()
        Me.cmdCopiaMsgDx = New System.Windows.Forms.Button()
        Me.cmdPulisciTextNegativo = New System.Windows.Forms.Button()
        Me.cmdPulisciTextPositivo = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkPrivatoNegativo = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkPrivatoPositivo = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIngressoNegativo = New System.Windows.Forms.CheckBox()
        Me.chkUscitaNegativo = New System.Windows.Forms.CheckBox()
        Me.chkIngressoPositivo = New System.Windows.Forms.CheckBox()
        Me.chkUscitaPositivo = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkVideoNegativo = New System.Windows.Forms.CheckBox()
        Me.chkAudioNegativo = New System.Windows.Forms.CheckBox()
        Me.txtMessaggioNegativo = New System.Windows.Forms.TextBox()
        Me.cmdAnteprimaNegativo = New System.Windows.Forms.Button()
        Me.chkMessaggioNegativo = New System.Windows.Forms.CheckBox()
        Me.chkAudioPositivo = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkVideoPositivo = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tabParametri = New System.Windows.Forms.TabPage()
        Me.panScalare = New System.Windows.Forms.Panel()
        Me.chkSecondoIngressoScalare = New System.Windows.Forms.CheckBox()
        Me.cmbCategorieScalare = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lblStrutturaScalare = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dgvCategoriaScalare = New System.Windows.Forms.DataGridView()
        Me.colChkScalare = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTextScalare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTextCategoriaScalare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panScadenza = New System.Windows.Forms.Panel()
        Me.txtAnniScadenza = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtMesiScadenza = New System.Windows.Forms.TextBox()
        Me.cmbCountDownScadenza = New System.Windows.Forms.ComboBox()
        Me.txtGiorniScadenza = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.radioMesiScadenza = New System.Windows.Forms.RadioButton()
        Me.radioAnniScadenza = New System.Windows.Forms.RadioButton()
        Me.radioGiorniScadenza = New System.Windows.Forms.RadioButton()
        Me.panBloccaNegativo = New System.Windows.Forms.Panel()
        Me.chkBloccaNegativo = New System.Windows.Forms.CheckBox()
        Me.panDatiMancanti = New System.Windows.Forms.Panel()
        Me.lstCampiDatiMancanti = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chkSelTuttiDatiMancanti = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.panComunicazioneServizio = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cmbComunicazioneAH = New System.Windows.Forms.ComboBox()
        Me.cmbComunicazioneAM = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbComunicazioneDaH = New System.Windows.Forms.ComboBox()
        Me.cmbComunicazioneDaM = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.dtComunicazioneA = New System.Windows.Forms.DateTimePicker()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.dtComunicazioneDa = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.panMargineIngressoUscita = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbMargineUscita = New System.Windows.Forms.ComboBox()
        Me.cmbMargineIngresso = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.panNessunParametro = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblRegolaSelezionata = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdSceltaConfermaModificaRegola = New System.Windows.Forms.Button()
        Me.cmdSceltaAnnullaModificaRegola = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnTagPersonale = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdPulisciTextPersonale = New System.Windows.Forms.Button()
        Me.cmdSceltaConfermaMessaggio = New System.Windows.Forms.Button()
        Me.cmdSceltaAnnullaMessaggio = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkPrivatoPersonale = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkIngressoPersonale = New System.Windows.Forms.CheckBox()
        Me.chkUscitaPersonale = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdAnteprimaPersonale = New System.Windows.Forms.Button()
        Me.txtMessaggioPersonale = New System.Windows.Forms.TextBox()
        Me.chkAudioPersonale = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkVideoPersonale = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.panIntestazione = New System.Windows.Forms.Panel()
        Me.panTag = New System.Windows.Forms.Panel()
        Me.picChiudiTag = New System.Windows.Forms.PictureBox()
        Me.lblFonte = New System.Windows.Forms.Label()
        Me.btnTagScadenzaIscrizione = New System.Windows.Forms.Button()
        Me.btnTagScadenzaCertificato = New System.Windows.Forms.Button()
        Me.btnTagCliente = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabParametri.SuspendLayout()
        Me.panScalare.SuspendLayout()
        CType(Me.dgvCategoriaScalare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panScadenza.SuspendLayout()
        Me.panBloccaNegativo.SuspendLayout()
        Me.panDatiMancanti.SuspendLayout()
        Me.panComunicazioneServizio.SuspendLayout()
        Me.panMargineIngressoUscita.SuspendLayout()
        Me.panNessunParametro.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.panIntestazione.SuspendLayout()
        Me.panTag.SuspendLayout()
        CType(Me.picChiudiTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRicercaConferma
        '
        Me.cmdRicercaConferma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRicercaConferma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRicercaConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRicercaConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRicercaConferma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRicercaConferma.Image = CType(resources.GetObject("cmdRicercaConferma.Image"), System.Drawing.Image)
        Me.cmdRicercaConferma.Location = New System.Drawing.Point(567, 387)
        Me.cmdRicercaConferma.Name = "cmdRicercaConferma"
        Me.cmdRicercaConferma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaConferma.Size = New System.Drawing.Size(215, 41)
        Me.cmdRicercaConferma.TabIndex = 16
        Me.cmdRicercaConferma.Text = "Conferma regole"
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
        Me.cmdRicercaAnnulla.Location = New System.Drawing.Point(353, 387)
        Me.cmdRicercaAnnulla.Name = "cmdRicercaAnnulla"
        Me.cmdRicercaAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRicercaAnnulla.Size = New System.Drawing.Size(215, 41)
        Me.cmdRicercaAnnulla.TabIndex = 17
        Me.cmdRicercaAnnulla.Text = "Annulla / Chiudi"
        Me.cmdRicercaAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRicercaAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRicercaAnnulla.UseVisualStyleBackColor = True
        '
        'lblIntestazione
        '
        Me.lblIntestazione.AutoSize = True
        Me.lblIntestazione.BackColor = System.Drawing.Color.Transparent
        Me.lblIntestazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntestazione.Location = New System.Drawing.Point(3, 9)
        Me.lblIntestazione.Name = "lblIntestazione"
        Me.lblIntestazione.Size = New System.Drawing.Size(213, 15)
        Me.lblIntestazione.TabIndex = 60
        Me.lblIntestazione.Text = "Modifica regole per l'ingresso / uscita:"
        '
        'lblNomeUtente
        '
        Me.lblNomeUtente.AutoSize = True
        Me.lblNomeUtente.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeUtente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeUtente.ForeColor = System.Drawing.Color.Red
        Me.lblNomeUtente.Location = New System.Drawing.Point(222, 9)
        Me.lblNomeUtente.Name = "lblNomeUtente"
        Me.lblNomeUtente.Size = New System.Drawing.Size(11, 15)
        Me.lblNomeUtente.TabIndex = 61
        Me.lblNomeUtente.Text = "-"
        '
        'lstFiltriUtente
        '
        Me.lstFiltriUtente.CheckBoxes = True
        Me.lstFiltriUtente.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lstFiltriUtente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFiltriUtente.FullRowSelect = True
        Me.lstFiltriUtente.GridLines = True
        Me.lstFiltriUtente.Location = New System.Drawing.Point(6, 21)
        Me.lstFiltriUtente.Name = "lstFiltriUtente"
        Me.lstFiltriUtente.Size = New System.Drawing.Size(761, 243)
        Me.lstFiltriUtente.TabIndex = 70
        Me.lstFiltriUtente.UseCompatibleStateImageBehavior = False
        Me.lstFiltriUtente.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Regole applicabili"
        Me.ColumnHeader1.Width = 556
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Blocca accesso"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 115
        '
        'chkMessaggioPositivo
        '
        Me.chkMessaggioPositivo.AutoSize = True
        Me.chkMessaggioPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMessaggioPositivo.Location = New System.Drawing.Point(160, 46)
        Me.chkMessaggioPositivo.Name = "chkMessaggioPositivo"
        Me.chkMessaggioPositivo.Size = New System.Drawing.Size(69, 19)
        Me.chkMessaggioPositivo.TabIndex = 75
        Me.chkMessaggioPositivo.Tag = "1"
        Me.chkMessaggioPositivo.Text = "Abilitato"
        Me.chkMessaggioPositivo.UseVisualStyleBackColor = True
        '
        'txtMessaggioPositivo
        '
        Me.txtMessaggioPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessaggioPositivo.Location = New System.Drawing.Point(160, 72)
        Me.txtMessaggioPositivo.MaxLength = 255
        Me.txtMessaggioPositivo.Multiline = True
        Me.txtMessaggioPositivo.Name = "txtMessaggioPositivo"
        Me.txtMessaggioPositivo.Size = New System.Drawing.Size(274, 51)
        Me.txtMessaggioPositivo.TabIndex = 7
        '
        'cmdAnteprimaPositivo
        '
        Me.cmdAnteprimaPositivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnteprimaPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnteprimaPositivo.Image = CType(resources.GetObject("cmdAnteprimaPositivo.Image"), System.Drawing.Image)
        Me.cmdAnteprimaPositivo.Location = New System.Drawing.Point(324, 128)
        Me.cmdAnteprimaPositivo.Name = "cmdAnteprimaPositivo"
        Me.cmdAnteprimaPositivo.Size = New System.Drawing.Size(110, 39)
        Me.cmdAnteprimaPositivo.TabIndex = 77
        Me.cmdAnteprimaPositivo.Text = "Anteprima"
        Me.cmdAnteprimaPositivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAnteprimaPositivo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAnteprimaPositivo.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(151, 21)
        Me.TabControl1.Location = New System.Drawing.Point(1, 34)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(817, 442)
        Me.TabControl1.TabIndex = 78
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.cmdRicercaConferma)
        Me.TabPage1.Controls.Add(Me.cmdRicercaAnnulla)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(788, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Applicazione regole"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSelezionaTutte)
        Me.GroupBox3.Controls.Add(Me.lstFiltriUtente)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(773, 301)
        Me.GroupBox3.TabIndex = 78
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seleziona una o più regole da applicare per l'ingresso/uscita:"
        '
        'chkSelezionaTutte
        '
        Me.chkSelezionaTutte.AutoSize = True
        Me.chkSelezionaTutte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelezionaTutte.Location = New System.Drawing.Point(6, 270)
        Me.chkSelezionaTutte.Name = "chkSelezionaTutte"
        Me.chkSelezionaTutte.Size = New System.Drawing.Size(107, 19)
        Me.chkSelezionaTutte.TabIndex = 74
        Me.chkSelezionaTutte.Text = "Seleziona tutte"
        Me.chkSelezionaTutte.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRegolaSel)
        Me.GroupBox1.Controls.Add(Me.cmdSceltaModifica)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 62)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Regola selezionata:"
        '
        'lblRegolaSel
        '
        Me.lblRegolaSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegolaSel.ForeColor = System.Drawing.Color.Red
        Me.lblRegolaSel.Location = New System.Drawing.Point(6, 29)
        Me.lblRegolaSel.Name = "lblRegolaSel"
        Me.lblRegolaSel.Size = New System.Drawing.Size(561, 20)
        Me.lblRegolaSel.TabIndex = 74
        Me.lblRegolaSel.Text = "nessuna regola selezionata"
        '
        'cmdSceltaModifica
        '
        Me.cmdSceltaModifica.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaModifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSceltaModifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaModifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaModifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaModifica.Image = CType(resources.GetObject("cmdSceltaModifica.Image"), System.Drawing.Image)
        Me.cmdSceltaModifica.Location = New System.Drawing.Point(573, 21)
        Me.cmdSceltaModifica.Name = "cmdSceltaModifica"
        Me.cmdSceltaModifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaModifica.Size = New System.Drawing.Size(194, 33)
        Me.cmdSceltaModifica.TabIndex = 73
        Me.cmdSceltaModifica.Text = "Dettagli regola"
        Me.cmdSceltaModifica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaModifica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaModifica.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.lblRegolaSelezionata)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.cmdSceltaConfermaModificaRegola)
        Me.TabPage2.Controls.Add(Me.cmdSceltaAnnullaModificaRegola)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(788, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Modifica regole"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.tabParametri)
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(3, 41)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(782, 340)
        Me.TabControl2.TabIndex = 95
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(774, 312)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Comunicazioni audio / video"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.btnTagNegativo)
        Me.Panel2.Controls.Add(Me.btnTagPositivo)
        Me.Panel2.Controls.Add(Me.cmdCopiaMsgSx)
        Me.Panel2.Controls.Add(Me.cmdCopiaMsgDx)
        Me.Panel2.Controls.Add(Me.cmdPulisciTextNegativo)
        Me.Panel2.Controls.Add(Me.cmdPulisciTextPositivo)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.chkPrivatoNegativo)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.chkPrivatoPositivo)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.chkIngressoNegativo)
        Me.Panel2.Controls.Add(Me.chkUscitaNegativo)
        Me.Panel2.Controls.Add(Me.chkIngressoPositivo)
        Me.Panel2.Controls.Add(Me.chkUscitaPositivo)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.chkVideoNegativo)
        Me.Panel2.Controls.Add(Me.chkMessaggioPositivo)
        Me.Panel2.Controls.Add(Me.chkAudioNegativo)
        Me.Panel2.Controls.Add(Me.cmdAnteprimaPositivo)
        Me.Panel2.Controls.Add(Me.txtMessaggioNegativo)
        Me.Panel2.Controls.Add(Me.txtMessaggioPositivo)
        Me.Panel2.Controls.Add(Me.cmdAnteprimaNegativo)
        Me.Panel2.Controls.Add(Me.chkMessaggioNegativo)
        Me.Panel2.Controls.Add(Me.chkAudioPositivo)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.chkVideoPositivo)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(768, 306)
        Me.Panel2.TabIndex = 93
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(546, 285)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(210, 13)
        Me.Label19.TabIndex = 131
        Me.Label19.Text = "(visibile solo dal videoterminale della cassa)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(546, 259)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(199, 13)
        Me.Label21.TabIndex = 130
        Me.Label21.Text = "(messaggio a videoterminale della cassa)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(229, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(210, 13)
        Me.Label16.TabIndex = 129
        Me.Label16.Text = "(visibile solo dal videoterminale della cassa)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(229, 259)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(199, 13)
        Me.Label18.TabIndex = 128
        Me.Label18.Text = "(messaggio a videoterminale della cassa)"
        '
        'btnTagNegativo
        '
        Me.btnTagNegativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTagNegativo.Location = New System.Drawing.Point(550, 128)
        Me.btnTagNegativo.Name = "btnTagNegativo"
        Me.btnTagNegativo.Size = New System.Drawing.Size(93, 39)
        Me.btnTagNegativo.TabIndex = 125
        Me.btnTagNegativo.Text = "Inserisci tag"
        Me.btnTagNegativo.UseVisualStyleBackColor = True
        '
        'btnTagPositivo
        '
        Me.btnTagPositivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTagPositivo.Location = New System.Drawing.Point(232, 128)
        Me.btnTagPositivo.Name = "btnTagPositivo"
        Me.btnTagPositivo.Size = New System.Drawing.Size(93, 39)
        Me.btnTagPositivo.TabIndex = 124
        Me.btnTagPositivo.Text = "Inserisci tag"
        Me.btnTagPositivo.UseVisualStyleBackColor = True
        '
        'cmdCopiaMsgSx
        '
        Me.cmdCopiaMsgSx.Location = New System.Drawing.Point(440, 97)
        Me.cmdCopiaMsgSx.Name = "cmdCopiaMsgSx"
        Me.cmdCopiaMsgSx.Size = New System.Drawing.Size(32, 26)
        Me.cmdCopiaMsgSx.TabIndex = 123
        Me.cmdCopiaMsgSx.Text = "<<"
        Me.cmdCopiaMsgSx.UseVisualStyleBackColor = True
        '
        'cmdCopiaMsgDx
        '
        Me.cmdCopiaMsgDx.Location = New System.Drawing.Point(440, 72)
        Me.cmdCopiaMsgDx.Name = "cmdCopiaMsgDx"
        Me.cmdCopiaMsgDx.Size = New System.Drawing.Size(32, 26)
        Me.cmdCopiaMsgDx.TabIndex = 122
        Me.cmdCopiaMsgDx.Text = ">>"
        Me.cmdCopiaMsgDx.UseVisualStyleBackColor = True
        '
        'cmdPulisciTextNegativo
        '
        Me.cmdPulisciTextNegativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPulisciTextNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPulisciTextNegativo.Image = CType(resources.GetObject("cmdPulisciTextNegativo.Image"), System.Drawing.Image)
        Me.cmdPulisciTextNegativo.Location = New System.Drawing.Point(478, 128)
        Me.cmdPulisciTextNegativo.Name = "cmdPulisciTextNegativo"
        Me.cmdPulisciTextNegativo.Size = New System.Drawing.Size(73, 39)
        Me.cmdPulisciTextNegativo.TabIndex = 121
        Me.cmdPulisciTextNegativo.Text = "Pulisci"
        Me.cmdPulisciTextNegativo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPulisciTextNegativo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPulisciTextNegativo.UseVisualStyleBackColor = True
        '
        'cmdPulisciTextPositivo
        '
        Me.cmdPulisciTextPositivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPulisciTextPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPulisciTextPositivo.Image = CType(resources.GetObject("cmdPulisciTextPositivo.Image"), System.Drawing.Image)
        Me.cmdPulisciTextPositivo.Location = New System.Drawing.Point(160, 128)
        Me.cmdPulisciTextPositivo.Name = "cmdPulisciTextPositivo"
        Me.cmdPulisciTextPositivo.Size = New System.Drawing.Size(73, 39)
        Me.cmdPulisciTextPositivo.TabIndex = 120
        Me.cmdPulisciTextPositivo.Text = "Pulisci"
        Me.cmdPulisciTextPositivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPulisciTextPositivo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPulisciTextPositivo.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(544, 233)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 13)
        Me.Label22.TabIndex = 116
        Me.Label22.Text = "(messaggio vocale)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(544, 207)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(111, 13)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "(comunicato all'uscita)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(544, 182)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(122, 13)
        Me.Label24.TabIndex = 114
        Me.Label24.Text = "(comunicato all'ingresso)"
        '
        'chkPrivatoNegativo
        '
        Me.chkPrivatoNegativo.AutoSize = True
        Me.chkPrivatoNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrivatoNegativo.Location = New System.Drawing.Point(478, 282)
        Me.chkPrivatoNegativo.Name = "chkPrivatoNegativo"
        Me.chkPrivatoNegativo.Size = New System.Drawing.Size(63, 19)
        Me.chkPrivatoNegativo.TabIndex = 112
        Me.chkPrivatoNegativo.Text = "Privato"
        Me.chkPrivatoNegativo.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(229, 233)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 108
        Me.Label15.Text = "(messaggio vocale)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(229, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 13)
        Me.Label14.TabIndex = 107
        Me.Label14.Text = "(comunicato all'uscita)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(229, 182)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 13)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "(comunicato all'ingresso)"
        '
        'chkPrivatoPositivo
        '
        Me.chkPrivatoPositivo.AutoSize = True
        Me.chkPrivatoPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrivatoPositivo.Location = New System.Drawing.Point(160, 282)
        Me.chkPrivatoPositivo.Name = "chkPrivatoPositivo"
        Me.chkPrivatoPositivo.Size = New System.Drawing.Size(63, 19)
        Me.chkPrivatoPositivo.TabIndex = 104
        Me.chkPrivatoPositivo.Text = "Privato"
        Me.chkPrivatoPositivo.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(21, 283)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 15)
        Me.Label12.TabIndex = 103
        Me.Label12.Text = "Privacy messaggio:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(475, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(195, 15)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Messaggio per esito negativo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(107, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 15)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "Stato:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(157, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(190, 15)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Messaggio per esito positivo"
        '
        'chkIngressoNegativo
        '
        Me.chkIngressoNegativo.AutoSize = True
        Me.chkIngressoNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIngressoNegativo.Location = New System.Drawing.Point(478, 179)
        Me.chkIngressoNegativo.Name = "chkIngressoNegativo"
        Me.chkIngressoNegativo.Size = New System.Drawing.Size(73, 19)
        Me.chkIngressoNegativo.TabIndex = 98
        Me.chkIngressoNegativo.Text = "Ingresso"
        Me.chkIngressoNegativo.UseVisualStyleBackColor = True
        '
        'chkUscitaNegativo
        '
        Me.chkUscitaNegativo.AutoSize = True
        Me.chkUscitaNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUscitaNegativo.Location = New System.Drawing.Point(478, 204)
        Me.chkUscitaNegativo.Name = "chkUscitaNegativo"
        Me.chkUscitaNegativo.Size = New System.Drawing.Size(60, 19)
        Me.chkUscitaNegativo.TabIndex = 99
        Me.chkUscitaNegativo.Text = "Uscita"
        Me.chkUscitaNegativo.UseVisualStyleBackColor = True
        '
        'chkIngressoPositivo
        '
        Me.chkIngressoPositivo.AutoSize = True
        Me.chkIngressoPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIngressoPositivo.Location = New System.Drawing.Point(160, 179)
        Me.chkIngressoPositivo.Name = "chkIngressoPositivo"
        Me.chkIngressoPositivo.Size = New System.Drawing.Size(73, 19)
        Me.chkIngressoPositivo.TabIndex = 96
        Me.chkIngressoPositivo.Text = "Ingresso"
        Me.chkIngressoPositivo.UseVisualStyleBackColor = True
        '
        'chkUscitaPositivo
        '
        Me.chkUscitaPositivo.AutoSize = True
        Me.chkUscitaPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUscitaPositivo.Location = New System.Drawing.Point(160, 205)
        Me.chkUscitaPositivo.Name = "chkUscitaPositivo"
        Me.chkUscitaPositivo.Size = New System.Drawing.Size(60, 19)
        Me.chkUscitaPositivo.TabIndex = 97
        Me.chkUscitaPositivo.Text = "Uscita"
        Me.chkUscitaPositivo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 15)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Comunica in:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(475, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "(comunicato se il controllo sulla regola ha esito negativo)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(157, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 13)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "(comunicato se il controllo sulla regola ha esito positivo)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(22, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 15)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "Tipo di messaggio:"
        '
        'chkVideoNegativo
        '
        Me.chkVideoNegativo.AutoSize = True
        Me.chkVideoNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVideoNegativo.Location = New System.Drawing.Point(478, 256)
        Me.chkVideoNegativo.Name = "chkVideoNegativo"
        Me.chkVideoNegativo.Size = New System.Drawing.Size(57, 19)
        Me.chkVideoNegativo.TabIndex = 92
        Me.chkVideoNegativo.Text = "Video"
        Me.chkVideoNegativo.UseVisualStyleBackColor = True
        '
        'chkAudioNegativo
        '
        Me.chkAudioNegativo.AutoSize = True
        Me.chkAudioNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAudioNegativo.Location = New System.Drawing.Point(478, 229)
        Me.chkAudioNegativo.Name = "chkAudioNegativo"
        Me.chkAudioNegativo.Size = New System.Drawing.Size(57, 19)
        Me.chkAudioNegativo.TabIndex = 91
        Me.chkAudioNegativo.Text = "Audio"
        Me.chkAudioNegativo.UseVisualStyleBackColor = True
        '
        'txtMessaggioNegativo
        '
        Me.txtMessaggioNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessaggioNegativo.Location = New System.Drawing.Point(478, 72)
        Me.txtMessaggioNegativo.MaxLength = 255
        Me.txtMessaggioNegativo.Multiline = True
        Me.txtMessaggioNegativo.Name = "txtMessaggioNegativo"
        Me.txtMessaggioNegativo.Size = New System.Drawing.Size(274, 51)
        Me.txtMessaggioNegativo.TabIndex = 89
        '
        'cmdAnteprimaNegativo
        '
        Me.cmdAnteprimaNegativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnteprimaNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnteprimaNegativo.Image = CType(resources.GetObject("cmdAnteprimaNegativo.Image"), System.Drawing.Image)
        Me.cmdAnteprimaNegativo.Location = New System.Drawing.Point(642, 128)
        Me.cmdAnteprimaNegativo.Name = "cmdAnteprimaNegativo"
        Me.cmdAnteprimaNegativo.Size = New System.Drawing.Size(110, 39)
        Me.cmdAnteprimaNegativo.TabIndex = 90
        Me.cmdAnteprimaNegativo.Text = "Anteprima"
        Me.cmdAnteprimaNegativo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAnteprimaNegativo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAnteprimaNegativo.UseVisualStyleBackColor = True
        '
        'chkMessaggioNegativo
        '
        Me.chkMessaggioNegativo.AutoSize = True
        Me.chkMessaggioNegativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMessaggioNegativo.Location = New System.Drawing.Point(478, 46)
        Me.chkMessaggioNegativo.Name = "chkMessaggioNegativo"
        Me.chkMessaggioNegativo.Size = New System.Drawing.Size(69, 19)
        Me.chkMessaggioNegativo.TabIndex = 82
        Me.chkMessaggioNegativo.Tag = "1"
        Me.chkMessaggioNegativo.Text = "Abilitato"
        Me.chkMessaggioNegativo.UseVisualStyleBackColor = True
        '
        'chkAudioPositivo
        '
        Me.chkAudioPositivo.AutoSize = True
        Me.chkAudioPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAudioPositivo.Location = New System.Drawing.Point(160, 230)
        Me.chkAudioPositivo.Name = "chkAudioPositivo"
        Me.chkAudioPositivo.Size = New System.Drawing.Size(57, 19)
        Me.chkAudioPositivo.TabIndex = 84
        Me.chkAudioPositivo.Text = "Audio"
        Me.chkAudioPositivo.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(53, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 15)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Tipo di avviso:"
        '
        'chkVideoPositivo
        '
        Me.chkVideoPositivo.AutoSize = True
        Me.chkVideoPositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVideoPositivo.Location = New System.Drawing.Point(160, 256)
        Me.chkVideoPositivo.Name = "chkVideoPositivo"
        Me.chkVideoPositivo.Size = New System.Drawing.Size(57, 19)
        Me.chkVideoPositivo.TabIndex = 85
        Me.chkVideoPositivo.Text = "Video"
        Me.chkVideoPositivo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 15)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Testo del messaggio:"
        '
        'tabParametri
        '
        Me.tabParametri.Controls.Add(Me.panScalare)
        Me.tabParametri.Controls.Add(Me.panScadenza)
        Me.tabParametri.Controls.Add(Me.panBloccaNegativo)
        Me.tabParametri.Controls.Add(Me.panDatiMancanti)
        Me.tabParametri.Controls.Add(Me.panComunicazioneServizio)
        Me.tabParametri.Controls.Add(Me.panMargineIngressoUscita)
        Me.tabParametri.Controls.Add(Me.panNessunParametro)
        Me.tabParametri.Location = New System.Drawing.Point(4, 24)
        Me.tabParametri.Name = "tabParametri"
        Me.tabParametri.Padding = New System.Windows.Forms.Padding(3)
        Me.tabParametri.Size = New System.Drawing.Size(774, 312)
        Me.tabParametri.TabIndex = 1
        Me.tabParametri.Text = "Parametri regola"
        Me.tabParametri.UseVisualStyleBackColor = True
        '
        'panScalare
        '
        Me.panScalare.Controls.Add(Me.chkSecondoIngressoScalare)
        Me.panScalare.Controls.Add(Me.cmbCategorieScalare)
        Me.panScalare.Controls.Add(Me.Label54)
        Me.panScalare.Controls.Add(Me.lblStrutturaScalare)
        Me.panScalare.Controls.Add(Me.Label51)
        Me.panScalare.Controls.Add(Me.dgvCategoriaScalare)
        Me.panScalare.Location = New System.Drawing.Point(478, 120)
        Me.panScalare.Name = "panScalare"
        Me.panScalare.Size = New System.Drawing.Size(762, 245)
        Me.panScalare.TabIndex = 97
        Me.panScalare.Visible = False
        '
        'chkSecondoIngressoScalare
        '
        Me.chkSecondoIngressoScalare.AutoSize = True
        Me.chkSecondoIngressoScalare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSecondoIngressoScalare.Location = New System.Drawing.Point(11, 6)
        Me.chkSecondoIngressoScalare.Name = "chkSecondoIngressoScalare"
        Me.chkSecondoIngressoScalare.Size = New System.Drawing.Size(520, 19)
        Me.chkSecondoIngressoScalare.TabIndex = 93
        Me.chkSecondoIngressoScalare.Text = "Blocca l'ingresso/uscita al cliente se risulta già entrato/uscito nell'arco della " &
    "stessa giornata"
        Me.chkSecondoIngressoScalare.UseVisualStyleBackColor = True
        '
        'cmbCategorieScalare
        '
        Me.cmbCategorieScalare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategorieScalare.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategorieScalare.FormattingEnabled = True
        Me.cmbCategorieScalare.Location = New System.Drawing.Point(484, 35)
        Me.cmbCategorieScalare.Name = "cmbCategorieScalare"
        Me.cmbCategorieScalare.Size = New System.Drawing.Size(275, 26)
        Me.cmbCategorieScalare.TabIndex = 92
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(360, 40)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(118, 15)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "Categoria associata:"
        '
        'lblStrutturaScalare
        '
        Me.lblStrutturaScalare.AutoSize = True
        Me.lblStrutturaScalare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrutturaScalare.ForeColor = System.Drawing.Color.Red
        Me.lblStrutturaScalare.Location = New System.Drawing.Point(70, 40)
        Me.lblStrutturaScalare.Name = "lblStrutturaScalare"
        Me.lblStrutturaScalare.Size = New System.Drawing.Size(12, 15)
        Me.lblStrutturaScalare.TabIndex = 2
        Me.lblStrutturaScalare.Text = "-"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(8, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(56, 15)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Struttura:"
        '
        'dgvCategoriaScalare
        '
        Me.dgvCategoriaScalare.AllowUserToAddRows = False
        Me.dgvCategoriaScalare.AllowUserToDeleteRows = False
        Me.dgvCategoriaScalare.AllowUserToOrderColumns = True
        Me.dgvCategoriaScalare.AllowUserToResizeRows = False
        Me.dgvCategoriaScalare.BackgroundColor = System.Drawing.Color.White
        Me.dgvCategoriaScalare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCategoriaScalare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colChkScalare, Me.colTextScalare, Me.colTextCategoriaScalare})
        Me.dgvCategoriaScalare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCategoriaScalare.Location = New System.Drawing.Point(3, 78)
        Me.dgvCategoriaScalare.MultiSelect = False
        Me.dgvCategoriaScalare.Name = "dgvCategoriaScalare"
        Me.dgvCategoriaScalare.RowHeadersVisible = False
        Me.dgvCategoriaScalare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCategoriaScalare.Size = New System.Drawing.Size(756, 164)
        Me.dgvCategoriaScalare.TabIndex = 0
        '
        'colChkScalare
        '
        Me.colChkScalare.HeaderText = "Attiva"
        Me.colChkScalare.Name = "colChkScalare"
        Me.colChkScalare.Width = 50
        '
        'colTextScalare
        '
        Me.colTextScalare.HeaderText = "Struttura"
        Me.colTextScalare.Name = "colTextScalare"
        Me.colTextScalare.Width = 200
        '
        'colTextCategoriaScalare
        '
        Me.colTextCategoriaScalare.HeaderText = "Associato con la categoria di listino"
        Me.colTextCategoriaScalare.Name = "colTextCategoriaScalare"
        Me.colTextCategoriaScalare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colTextCategoriaScalare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTextCategoriaScalare.Width = 250
        '
        'panScadenza
        '
        Me.panScadenza.Controls.Add(Me.txtAnniScadenza)
        Me.panScadenza.Controls.Add(Me.Label39)
        Me.panScadenza.Controls.Add(Me.txtMesiScadenza)
        Me.panScadenza.Controls.Add(Me.cmbCountDownScadenza)
        Me.panScadenza.Controls.Add(Me.txtGiorniScadenza)
        Me.panScadenza.Controls.Add(Me.Label41)
        Me.panScadenza.Controls.Add(Me.Label50)
        Me.panScadenza.Controls.Add(Me.radioMesiScadenza)
        Me.panScadenza.Controls.Add(Me.radioAnniScadenza)
        Me.panScadenza.Controls.Add(Me.radioGiorniScadenza)
        Me.panScadenza.Location = New System.Drawing.Point(6, 120)
        Me.panScadenza.Name = "panScadenza"
        Me.panScadenza.Size = New System.Drawing.Size(467, 115)
        Me.panScadenza.TabIndex = 95
        Me.panScadenza.Visible = False
        '
        'txtAnniScadenza
        '
        Me.txtAnniScadenza.Location = New System.Drawing.Point(223, 86)
        Me.txtAnniScadenza.Name = "txtAnniScadenza"
        Me.txtAnniScadenza.Size = New System.Drawing.Size(39, 21)
        Me.txtAnniScadenza.TabIndex = 6
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(424, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 15)
        Me.Label39.TabIndex = 93
        Me.Label39.Text = "giorni"
        '
        'txtMesiScadenza
        '
        Me.txtMesiScadenza.Location = New System.Drawing.Point(223, 61)
        Me.txtMesiScadenza.Name = "txtMesiScadenza"
        Me.txtMesiScadenza.Size = New System.Drawing.Size(39, 21)
        Me.txtMesiScadenza.TabIndex = 5
        '
        'cmbCountDownScadenza
        '
        Me.cmbCountDownScadenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountDownScadenza.FormattingEnabled = True
        Me.cmbCountDownScadenza.Location = New System.Drawing.Point(355, 4)
        Me.cmbCountDownScadenza.Name = "cmbCountDownScadenza"
        Me.cmbCountDownScadenza.Size = New System.Drawing.Size(63, 26)
        Me.cmbCountDownScadenza.TabIndex = 91
        '
        'txtGiorniScadenza
        '
        Me.txtGiorniScadenza.Location = New System.Drawing.Point(223, 36)
        Me.txtGiorniScadenza.Name = "txtGiorniScadenza"
        Me.txtGiorniScadenza.Size = New System.Drawing.Size(39, 21)
        Me.txtGiorniScadenza.TabIndex = 4
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(10, 9)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(339, 15)
        Me.Label41.TabIndex = 89
        Me.Label41.Text = "Inizia il countdown dell'avviso di scadenza quando mancano:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(10, 39)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(143, 15)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Considera scaduta dopo:"
        '
        'radioMesiScadenza
        '
        Me.radioMesiScadenza.AutoSize = True
        Me.radioMesiScadenza.Location = New System.Drawing.Point(159, 62)
        Me.radioMesiScadenza.Name = "radioMesiScadenza"
        Me.radioMesiScadenza.Size = New System.Drawing.Size(52, 19)
        Me.radioMesiScadenza.TabIndex = 2
        Me.radioMesiScadenza.TabStop = True
        Me.radioMesiScadenza.Text = "Mesi"
        Me.radioMesiScadenza.UseVisualStyleBackColor = True
        '
        'radioAnniScadenza
        '
        Me.radioAnniScadenza.AutoSize = True
        Me.radioAnniScadenza.Location = New System.Drawing.Point(159, 87)
        Me.radioAnniScadenza.Name = "radioAnniScadenza"
        Me.radioAnniScadenza.Size = New System.Drawing.Size(49, 19)
        Me.radioAnniScadenza.TabIndex = 0
        Me.radioAnniScadenza.TabStop = True
        Me.radioAnniScadenza.Text = "Anni"
        Me.radioAnniScadenza.UseVisualStyleBackColor = True
        '
        'radioGiorniScadenza
        '
        Me.radioGiorniScadenza.AutoSize = True
        Me.radioGiorniScadenza.Location = New System.Drawing.Point(159, 37)
        Me.radioGiorniScadenza.Name = "radioGiorniScadenza"
        Me.radioGiorniScadenza.Size = New System.Drawing.Size(58, 19)
        Me.radioGiorniScadenza.TabIndex = 1
        Me.radioGiorniScadenza.TabStop = True
        Me.radioGiorniScadenza.Text = "Giorni"
        Me.radioGiorniScadenza.UseVisualStyleBackColor = True
        '
        'panBloccaNegativo
        '
        Me.panBloccaNegativo.Controls.Add(Me.chkBloccaNegativo)
        Me.panBloccaNegativo.Location = New System.Drawing.Point(317, 6)
        Me.panBloccaNegativo.Name = "panBloccaNegativo"
        Me.panBloccaNegativo.Size = New System.Drawing.Size(431, 29)
        Me.panBloccaNegativo.TabIndex = 1
        Me.panBloccaNegativo.Visible = False
        '
        'chkBloccaNegativo
        '
        Me.chkBloccaNegativo.AutoSize = True
        Me.chkBloccaNegativo.Location = New System.Drawing.Point(10, 5)
        Me.chkBloccaNegativo.Name = "chkBloccaNegativo"
        Me.chkBloccaNegativo.Size = New System.Drawing.Size(401, 19)
        Me.chkBloccaNegativo.TabIndex = 1
        Me.chkBloccaNegativo.Text = "Blocca l'ingresso/uscita se l'esito del controllo sulla regola è negativo"
        Me.chkBloccaNegativo.UseVisualStyleBackColor = True
        '
        'panDatiMancanti
        '
        Me.panDatiMancanti.Controls.Add(Me.lstCampiDatiMancanti)
        Me.panDatiMancanti.Controls.Add(Me.chkSelTuttiDatiMancanti)
        Me.panDatiMancanti.Controls.Add(Me.Label45)
        Me.panDatiMancanti.Location = New System.Drawing.Point(6, 241)
        Me.panDatiMancanti.Name = "panDatiMancanti"
        Me.panDatiMancanti.Size = New System.Drawing.Size(762, 229)
        Me.panDatiMancanti.TabIndex = 95
        Me.panDatiMancanti.Visible = False
        '
        'lstCampiDatiMancanti
        '
        Me.lstCampiDatiMancanti.CheckBoxes = True
        Me.lstCampiDatiMancanti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstCampiDatiMancanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCampiDatiMancanti.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstCampiDatiMancanti.Location = New System.Drawing.Point(13, 27)
        Me.lstCampiDatiMancanti.Name = "lstCampiDatiMancanti"
        Me.lstCampiDatiMancanti.Size = New System.Drawing.Size(729, 158)
        Me.lstCampiDatiMancanti.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstCampiDatiMancanti.TabIndex = 92
        Me.lstCampiDatiMancanti.UseCompatibleStateImageBehavior = False
        Me.lstCampiDatiMancanti.View = System.Windows.Forms.View.List
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Campi controllabili"
        Me.ColumnHeader2.Width = 262
        '
        'chkSelTuttiDatiMancanti
        '
        Me.chkSelTuttiDatiMancanti.AutoSize = True
        Me.chkSelTuttiDatiMancanti.Location = New System.Drawing.Point(13, 191)
        Me.chkSelTuttiDatiMancanti.Name = "chkSelTuttiDatiMancanti"
        Me.chkSelTuttiDatiMancanti.Size = New System.Drawing.Size(103, 19)
        Me.chkSelTuttiDatiMancanti.TabIndex = 91
        Me.chkSelTuttiDatiMancanti.Text = "Seleziona tutti"
        Me.chkSelTuttiDatiMancanti.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(10, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(466, 15)
        Me.Label45.TabIndex = 89
        Me.Label45.Text = "Seleziona i campi del profilo cliente che devono essere obbligatoriamente compilat" &
    "i:"
        '
        'panComunicazioneServizio
        '
        Me.panComunicazioneServizio.Controls.Add(Me.Label49)
        Me.panComunicazioneServizio.Controls.Add(Me.cmbComunicazioneAH)
        Me.panComunicazioneServizio.Controls.Add(Me.cmbComunicazioneAM)
        Me.panComunicazioneServizio.Controls.Add(Me.Label48)
        Me.panComunicazioneServizio.Controls.Add(Me.cmbComunicazioneDaH)
        Me.panComunicazioneServizio.Controls.Add(Me.cmbComunicazioneDaM)
        Me.panComunicazioneServizio.Controls.Add(Me.Label46)
        Me.panComunicazioneServizio.Controls.Add(Me.Label47)
        Me.panComunicazioneServizio.Controls.Add(Me.dtComunicazioneA)
        Me.panComunicazioneServizio.Controls.Add(Me.Label38)
        Me.panComunicazioneServizio.Controls.Add(Me.dtComunicazioneDa)
        Me.panComunicazioneServizio.Controls.Add(Me.Label40)
        Me.panComunicazioneServizio.Location = New System.Drawing.Point(6, 41)
        Me.panComunicazioneServizio.Name = "panComunicazioneServizio"
        Me.panComunicazioneServizio.Size = New System.Drawing.Size(438, 73)
        Me.panComunicazioneServizio.TabIndex = 96
        Me.panComunicazioneServizio.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(370, 39)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(12, 16)
        Me.Label49.TabIndex = 107
        Me.Label49.Text = ":"
        '
        'cmbComunicazioneAH
        '
        Me.cmbComunicazioneAH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComunicazioneAH.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComunicazioneAH.FormattingEnabled = True
        Me.cmbComunicazioneAH.Location = New System.Drawing.Point(321, 34)
        Me.cmbComunicazioneAH.Name = "cmbComunicazioneAH"
        Me.cmbComunicazioneAH.Size = New System.Drawing.Size(47, 26)
        Me.cmbComunicazioneAH.TabIndex = 106
        '
        'cmbComunicazioneAM
        '
        Me.cmbComunicazioneAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComunicazioneAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComunicazioneAM.FormattingEnabled = True
        Me.cmbComunicazioneAM.Location = New System.Drawing.Point(385, 34)
        Me.cmbComunicazioneAM.Name = "cmbComunicazioneAM"
        Me.cmbComunicazioneAM.Size = New System.Drawing.Size(47, 26)
        Me.cmbComunicazioneAM.TabIndex = 105
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(189, 39)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(12, 16)
        Me.Label48.TabIndex = 104
        Me.Label48.Text = ":"
        '
        'cmbComunicazioneDaH
        '
        Me.cmbComunicazioneDaH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComunicazioneDaH.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComunicazioneDaH.FormattingEnabled = True
        Me.cmbComunicazioneDaH.Location = New System.Drawing.Point(140, 34)
        Me.cmbComunicazioneDaH.Name = "cmbComunicazioneDaH"
        Me.cmbComunicazioneDaH.Size = New System.Drawing.Size(47, 26)
        Me.cmbComunicazioneDaH.TabIndex = 101
        '
        'cmbComunicazioneDaM
        '
        Me.cmbComunicazioneDaM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComunicazioneDaM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComunicazioneDaM.FormattingEnabled = True
        Me.cmbComunicazioneDaM.Location = New System.Drawing.Point(204, 34)
        Me.cmbComunicazioneDaM.Name = "cmbComunicazioneDaM"
        Me.cmbComunicazioneDaM.Size = New System.Drawing.Size(47, 26)
        Me.cmbComunicazioneDaM.TabIndex = 100
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(264, 39)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 15)
        Me.Label46.TabIndex = 99
        Me.Label46.Text = "e le ore:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(17, 39)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(117, 15)
        Me.Label47.TabIndex = 97
        Me.Label47.Text = "Comunica tra le ore:"
        '
        'dtComunicazioneA
        '
        Me.dtComunicazioneA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtComunicazioneA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtComunicazioneA.Location = New System.Drawing.Point(321, 4)
        Me.dtComunicazioneA.Name = "dtComunicazioneA"
        Me.dtComunicazioneA.Size = New System.Drawing.Size(111, 24)
        Me.dtComunicazioneA.TabIndex = 96
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(257, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 15)
        Me.Label38.TabIndex = 95
        Me.Label38.Text = "al giorno:"
        '
        'dtComunicazioneDa
        '
        Me.dtComunicazioneDa.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtComunicazioneDa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtComunicazioneDa.Location = New System.Drawing.Point(140, 4)
        Me.dtComunicazioneDa.Name = "dtComunicazioneDa"
        Me.dtComunicazioneDa.Size = New System.Drawing.Size(111, 24)
        Me.dtComunicazioneDa.TabIndex = 94
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(10, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(124, 15)
        Me.Label40.TabIndex = 89
        Me.Label40.Text = "Comunica dal giorno:"
        '
        'panMargineIngressoUscita
        '
        Me.panMargineIngressoUscita.Controls.Add(Me.Label37)
        Me.panMargineIngressoUscita.Controls.Add(Me.Label36)
        Me.panMargineIngressoUscita.Controls.Add(Me.cmbMargineUscita)
        Me.panMargineIngressoUscita.Controls.Add(Me.cmbMargineIngresso)
        Me.panMargineIngressoUscita.Controls.Add(Me.Label35)
        Me.panMargineIngressoUscita.Controls.Add(Me.Label34)
        Me.panMargineIngressoUscita.Location = New System.Drawing.Point(450, 41)
        Me.panMargineIngressoUscita.Name = "panMargineIngressoUscita"
        Me.panMargineIngressoUscita.Size = New System.Drawing.Size(318, 73)
        Me.panMargineIngressoUscita.TabIndex = 1
        Me.panMargineIngressoUscita.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(269, 37)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 15)
        Me.Label37.TabIndex = 94
        Me.Label37.Text = "minuti"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(269, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 15)
        Me.Label36.TabIndex = 93
        Me.Label36.Text = "minuti"
        '
        'cmbMargineUscita
        '
        Me.cmbMargineUscita.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMargineUscita.FormattingEnabled = True
        Me.cmbMargineUscita.Location = New System.Drawing.Point(200, 34)
        Me.cmbMargineUscita.Name = "cmbMargineUscita"
        Me.cmbMargineUscita.Size = New System.Drawing.Size(63, 26)
        Me.cmbMargineUscita.TabIndex = 92
        '
        'cmbMargineIngresso
        '
        Me.cmbMargineIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMargineIngresso.FormattingEnabled = True
        Me.cmbMargineIngresso.Location = New System.Drawing.Point(200, 4)
        Me.cmbMargineIngresso.Name = "cmbMargineIngresso"
        Me.cmbMargineIngresso.Size = New System.Drawing.Size(63, 26)
        Me.cmbMargineIngresso.TabIndex = 91
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(25, 37)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(169, 15)
        Me.Label35.TabIndex = 90
        Me.Label35.Text = "Margine di tempo per l'uscita:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(10, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(184, 15)
        Me.Label34.TabIndex = 89
        Me.Label34.Text = "Margine di tempo per l'ingresso:"
        '
        'panNessunParametro
        '
        Me.panNessunParametro.Controls.Add(Me.Label33)
        Me.panNessunParametro.Location = New System.Drawing.Point(6, 6)
        Me.panNessunParametro.Name = "panNessunParametro"
        Me.panNessunParametro.Size = New System.Drawing.Size(305, 29)
        Me.panNessunParametro.TabIndex = 0
        Me.panNessunParametro.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(283, 15)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Nessun parametro da impostare per questa regola"
        '
        'lblRegolaSelezionata
        '
        Me.lblRegolaSelezionata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegolaSelezionata.ForeColor = System.Drawing.Color.Red
        Me.lblRegolaSelezionata.Location = New System.Drawing.Point(112, 3)
        Me.lblRegolaSelezionata.Name = "lblRegolaSelezionata"
        Me.lblRegolaSelezionata.Size = New System.Drawing.Size(670, 36)
        Me.lblRegolaSelezionata.TabIndex = 81
        Me.lblRegolaSelezionata.Text = "-"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "Dettagli regola:"
        '
        'cmdSceltaConfermaModificaRegola
        '
        Me.cmdSceltaConfermaModificaRegola.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaConfermaModificaRegola.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaConfermaModificaRegola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaConfermaModificaRegola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaConfermaModificaRegola.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaConfermaModificaRegola.Image = CType(resources.GetObject("cmdSceltaConfermaModificaRegola.Image"), System.Drawing.Image)
        Me.cmdSceltaConfermaModificaRegola.Location = New System.Drawing.Point(567, 387)
        Me.cmdSceltaConfermaModificaRegola.Name = "cmdSceltaConfermaModificaRegola"
        Me.cmdSceltaConfermaModificaRegola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaConfermaModificaRegola.Size = New System.Drawing.Size(215, 41)
        Me.cmdSceltaConfermaModificaRegola.TabIndex = 78
        Me.cmdSceltaConfermaModificaRegola.Text = "Conferma modifiche"
        Me.cmdSceltaConfermaModificaRegola.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaConfermaModificaRegola.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaConfermaModificaRegola.UseVisualStyleBackColor = True
        '
        'cmdSceltaAnnullaModificaRegola
        '
        Me.cmdSceltaAnnullaModificaRegola.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaAnnullaModificaRegola.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaAnnullaModificaRegola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaAnnullaModificaRegola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaAnnullaModificaRegola.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaAnnullaModificaRegola.Image = CType(resources.GetObject("cmdSceltaAnnullaModificaRegola.Image"), System.Drawing.Image)
        Me.cmdSceltaAnnullaModificaRegola.Location = New System.Drawing.Point(353, 387)
        Me.cmdSceltaAnnullaModificaRegola.Name = "cmdSceltaAnnullaModificaRegola"
        Me.cmdSceltaAnnullaModificaRegola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaAnnullaModificaRegola.Size = New System.Drawing.Size(215, 41)
        Me.cmdSceltaAnnullaModificaRegola.TabIndex = 79
        Me.cmdSceltaAnnullaModificaRegola.Text = "Annulla modifiche"
        Me.cmdSceltaAnnullaModificaRegola.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaAnnullaModificaRegola.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaAnnullaModificaRegola.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnTagPersonale)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.cmdPulisciTextPersonale)
        Me.TabPage3.Controls.Add(Me.cmdSceltaConfermaMessaggio)
        Me.TabPage3.Controls.Add(Me.cmdSceltaAnnullaMessaggio)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.chkPrivatoPersonale)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.chkIngressoPersonale)
        Me.TabPage3.Controls.Add(Me.chkUscitaPersonale)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.cmdAnteprimaPersonale)
        Me.TabPage3.Controls.Add(Me.txtMessaggioPersonale)
        Me.TabPage3.Controls.Add(Me.chkAudioPersonale)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.chkVideoPersonale)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(788, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnTagPersonale
        '
        Me.btnTagPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTagPersonale.Location = New System.Drawing.Point(390, 138)
        Me.btnTagPersonale.Name = "btnTagPersonale"
        Me.btnTagPersonale.Size = New System.Drawing.Size(152, 37)
        Me.btnTagPersonale.TabIndex = 132
        Me.btnTagPersonale.Text = "Inserisci tag"
        Me.btnTagPersonale.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(31, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(149, 56)
        Me.Label32.TabIndex = 131
        Me.Label32.Text = "Esempio di tag utilizzabili nel messaggio:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[cliente] = nome cliente"
        '
        'cmdPulisciTextPersonale
        '
        Me.cmdPulisciTextPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPulisciTextPersonale.Image = CType(resources.GetObject("cmdPulisciTextPersonale.Image"), System.Drawing.Image)
        Me.cmdPulisciTextPersonale.Location = New System.Drawing.Point(186, 138)
        Me.cmdPulisciTextPersonale.Name = "cmdPulisciTextPersonale"
        Me.cmdPulisciTextPersonale.Size = New System.Drawing.Size(104, 36)
        Me.cmdPulisciTextPersonale.TabIndex = 130
        Me.cmdPulisciTextPersonale.Text = "Pulisci"
        Me.cmdPulisciTextPersonale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPulisciTextPersonale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPulisciTextPersonale.UseVisualStyleBackColor = True
        '
        'cmdSceltaConfermaMessaggio
        '
        Me.cmdSceltaConfermaMessaggio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaConfermaMessaggio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaConfermaMessaggio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaConfermaMessaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaConfermaMessaggio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaConfermaMessaggio.Image = CType(resources.GetObject("cmdSceltaConfermaMessaggio.Image"), System.Drawing.Image)
        Me.cmdSceltaConfermaMessaggio.Location = New System.Drawing.Point(567, 387)
        Me.cmdSceltaConfermaMessaggio.Name = "cmdSceltaConfermaMessaggio"
        Me.cmdSceltaConfermaMessaggio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaConfermaMessaggio.Size = New System.Drawing.Size(215, 41)
        Me.cmdSceltaConfermaMessaggio.TabIndex = 128
        Me.cmdSceltaConfermaMessaggio.Text = "Conferma messaggio"
        Me.cmdSceltaConfermaMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaConfermaMessaggio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaConfermaMessaggio.UseVisualStyleBackColor = True
        '
        'cmdSceltaAnnullaMessaggio
        '
        Me.cmdSceltaAnnullaMessaggio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSceltaAnnullaMessaggio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceltaAnnullaMessaggio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSceltaAnnullaMessaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceltaAnnullaMessaggio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceltaAnnullaMessaggio.Image = CType(resources.GetObject("cmdSceltaAnnullaMessaggio.Image"), System.Drawing.Image)
        Me.cmdSceltaAnnullaMessaggio.Location = New System.Drawing.Point(353, 387)
        Me.cmdSceltaAnnullaMessaggio.Name = "cmdSceltaAnnullaMessaggio"
        Me.cmdSceltaAnnullaMessaggio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceltaAnnullaMessaggio.Size = New System.Drawing.Size(215, 41)
        Me.cmdSceltaAnnullaMessaggio.TabIndex = 129
        Me.cmdSceltaAnnullaMessaggio.Text = "Annulla / Chiudi"
        Me.cmdSceltaAnnullaMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSceltaAnnullaMessaggio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSceltaAnnullaMessaggio.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(267, 336)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(263, 13)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "(messaggio visibile solo dal videoterminale della cassa)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(267, 290)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(199, 13)
        Me.Label17.TabIndex = 126
        Me.Label17.Text = "(messaggio a videoterminale della cassa)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(267, 264)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 13)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "(messaggio vocale)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(267, 220)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 13)
        Me.Label25.TabIndex = 124
        Me.Label25.Text = "(comunicato all'uscita)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(267, 195)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(122, 13)
        Me.Label26.TabIndex = 123
        Me.Label26.Text = "(comunicato all'ingresso)"
        '
        'chkPrivatoPersonale
        '
        Me.chkPrivatoPersonale.AutoSize = True
        Me.chkPrivatoPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrivatoPersonale.Location = New System.Drawing.Point(186, 333)
        Me.chkPrivatoPersonale.Name = "chkPrivatoPersonale"
        Me.chkPrivatoPersonale.Size = New System.Drawing.Size(63, 19)
        Me.chkPrivatoPersonale.TabIndex = 122
        Me.chkPrivatoPersonale.Text = "Privato"
        Me.chkPrivatoPersonale.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(45, 333)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 15)
        Me.Label27.TabIndex = 121
        Me.Label27.Text = "Privacy messaggio:"
        '
        'chkIngressoPersonale
        '
        Me.chkIngressoPersonale.AutoSize = True
        Me.chkIngressoPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIngressoPersonale.Location = New System.Drawing.Point(186, 192)
        Me.chkIngressoPersonale.Name = "chkIngressoPersonale"
        Me.chkIngressoPersonale.Size = New System.Drawing.Size(73, 19)
        Me.chkIngressoPersonale.TabIndex = 119
        Me.chkIngressoPersonale.Text = "Ingresso"
        Me.chkIngressoPersonale.UseVisualStyleBackColor = True
        '
        'chkUscitaPersonale
        '
        Me.chkUscitaPersonale.AutoSize = True
        Me.chkUscitaPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUscitaPersonale.Location = New System.Drawing.Point(186, 218)
        Me.chkUscitaPersonale.Name = "chkUscitaPersonale"
        Me.chkUscitaPersonale.Size = New System.Drawing.Size(60, 19)
        Me.chkUscitaPersonale.TabIndex = 120
        Me.chkUscitaPersonale.Text = "Uscita"
        Me.chkUscitaPersonale.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(84, 193)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 15)
        Me.Label28.TabIndex = 118
        Me.Label28.Text = "Comunica in:"
        '
        'cmdAnteprimaPersonale
        '
        Me.cmdAnteprimaPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnteprimaPersonale.Image = CType(resources.GetObject("cmdAnteprimaPersonale.Image"), System.Drawing.Image)
        Me.cmdAnteprimaPersonale.Location = New System.Drawing.Point(609, 138)
        Me.cmdAnteprimaPersonale.Name = "cmdAnteprimaPersonale"
        Me.cmdAnteprimaPersonale.Size = New System.Drawing.Size(142, 36)
        Me.cmdAnteprimaPersonale.TabIndex = 113
        Me.cmdAnteprimaPersonale.Text = "Anteprima vocale"
        Me.cmdAnteprimaPersonale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAnteprimaPersonale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAnteprimaPersonale.UseVisualStyleBackColor = True
        '
        'txtMessaggioPersonale
        '
        Me.txtMessaggioPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessaggioPersonale.Location = New System.Drawing.Point(186, 46)
        Me.txtMessaggioPersonale.MaxLength = 255
        Me.txtMessaggioPersonale.Multiline = True
        Me.txtMessaggioPersonale.Name = "txtMessaggioPersonale"
        Me.txtMessaggioPersonale.Size = New System.Drawing.Size(565, 86)
        Me.txtMessaggioPersonale.TabIndex = 112
        '
        'chkAudioPersonale
        '
        Me.chkAudioPersonale.AutoSize = True
        Me.chkAudioPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAudioPersonale.Location = New System.Drawing.Point(186, 261)
        Me.chkAudioPersonale.Name = "chkAudioPersonale"
        Me.chkAudioPersonale.Size = New System.Drawing.Size(57, 19)
        Me.chkAudioPersonale.TabIndex = 114
        Me.chkAudioPersonale.Text = "Audio"
        Me.chkAudioPersonale.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(77, 262)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(98, 15)
        Me.Label29.TabIndex = 117
        Me.Label29.Text = "Tipo di avviso:"
        '
        'chkVideoPersonale
        '
        Me.chkVideoPersonale.AutoSize = True
        Me.chkVideoPersonale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVideoPersonale.Location = New System.Drawing.Point(186, 287)
        Me.chkVideoPersonale.Name = "chkVideoPersonale"
        Me.chkVideoPersonale.Size = New System.Drawing.Size(57, 19)
        Me.chkVideoPersonale.TabIndex = 115
        Me.chkVideoPersonale.Text = "Video"
        Me.chkVideoPersonale.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(31, 49)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 15)
        Me.Label30.TabIndex = 116
        Me.Label30.Text = "Testo del messaggio:"
        '
        'panIntestazione
        '
        Me.panIntestazione.BackColor = System.Drawing.Color.Transparent
        Me.panIntestazione.Controls.Add(Me.lblIntestazione)
        Me.panIntestazione.Controls.Add(Me.lblNomeUtente)
        Me.panIntestazione.Dock = System.Windows.Forms.DockStyle.Top
        Me.panIntestazione.Location = New System.Drawing.Point(0, 0)
        Me.panIntestazione.Name = "panIntestazione"
        Me.panIntestazione.Size = New System.Drawing.Size(845, 32)
        Me.panIntestazione.TabIndex = 79
        '
        'panTag
        '
        Me.panTag.AutoScroll = True
        Me.panTag.BackColor = System.Drawing.Color.AliceBlue
        Me.panTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTag.Controls.Add(Me.picChiudiTag)
        Me.panTag.Controls.Add(Me.lblFonte)
        Me.panTag.Controls.Add(Me.btnTagScadenzaIscrizione)
        Me.panTag.Controls.Add(Me.btnTagScadenzaCertificato)
        Me.panTag.Controls.Add(Me.btnTagCliente)
        Me.panTag.Controls.Add(Me.Label31)
        Me.panTag.Controls.Add(Me.Label44)
        Me.panTag.Controls.Add(Me.Label43)
        Me.panTag.Controls.Add(Me.Label42)
        Me.panTag.Location = New System.Drawing.Point(824, 342)
        Me.panTag.Name = "panTag"
        Me.panTag.Size = New System.Drawing.Size(401, 124)
        Me.panTag.TabIndex = 96
        Me.panTag.Visible = False
        '
        'picChiudiTag
        '
        Me.picChiudiTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picChiudiTag.BackgroundImage = CType(resources.GetObject("picChiudiTag.BackgroundImage"), System.Drawing.Image)
        Me.picChiudiTag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picChiudiTag.Location = New System.Drawing.Point(372, 3)
        Me.picChiudiTag.Name = "picChiudiTag"
        Me.picChiudiTag.Size = New System.Drawing.Size(24, 24)
        Me.picChiudiTag.TabIndex = 134
        Me.picChiudiTag.TabStop = False
        '
        'lblFonte
        '
        Me.lblFonte.AutoSize = True
        Me.lblFonte.Location = New System.Drawing.Point(222, 8)
        Me.lblFonte.Name = "lblFonte"
        Me.lblFonte.Size = New System.Drawing.Size(45, 13)
        Me.lblFonte.TabIndex = 133
        Me.lblFonte.Text = "Label46"
        Me.lblFonte.Visible = False
        '
        'btnTagScadenzaIscrizione
        '
        Me.btnTagScadenzaIscrizione.Location = New System.Drawing.Point(8, 59)
        Me.btnTagScadenzaIscrizione.Name = "btnTagScadenzaIscrizione"
        Me.btnTagScadenzaIscrizione.Size = New System.Drawing.Size(71, 26)
        Me.btnTagScadenzaIscrizione.TabIndex = 132
        Me.btnTagScadenzaIscrizione.Text = "Inserisci"
        Me.btnTagScadenzaIscrizione.UseVisualStyleBackColor = True
        '
        'btnTagScadenzaCertificato
        '
        Me.btnTagScadenzaCertificato.Location = New System.Drawing.Point(8, 84)
        Me.btnTagScadenzaCertificato.Name = "btnTagScadenzaCertificato"
        Me.btnTagScadenzaCertificato.Size = New System.Drawing.Size(71, 26)
        Me.btnTagScadenzaCertificato.TabIndex = 131
        Me.btnTagScadenzaCertificato.Text = "Inserisci"
        Me.btnTagScadenzaCertificato.UseVisualStyleBackColor = True
        '
        'btnTagCliente
        '
        Me.btnTagCliente.Location = New System.Drawing.Point(8, 34)
        Me.btnTagCliente.Name = "btnTagCliente"
        Me.btnTagCliente.Size = New System.Drawing.Size(71, 26)
        Me.btnTagCliente.TabIndex = 130
        Me.btnTagCliente.Text = "Inserisci"
        Me.btnTagCliente.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(193, 15)
        Me.Label31.TabIndex = 128
        Me.Label31.Text = "Tag inseribili nel messaggio:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(85, 90)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(298, 13)
        Me.Label44.TabIndex = 127
        Me.Label44.Text = "[scadenza certificato] = giorni mancanti a scadenza certificato"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(85, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(292, 13)
        Me.Label43.TabIndex = 126
        Me.Label43.Text = "[scadenza iscrizione] = giorni mancanti a scadenza iscrizione"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(85, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(213, 13)
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "[cliente] = sostituisce con il nome del cliente"
        '
        'frmFiltriIngresso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 476)
        Me.Controls.Add(Me.panIntestazione)
        Me.Controls.Add(Me.panTag)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmFiltriIngresso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione regole per l'ingresso"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabParametri.ResumeLayout(False)
        Me.panScalare.ResumeLayout(False)
        Me.panScalare.PerformLayout()
        CType(Me.dgvCategoriaScalare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panScadenza.ResumeLayout(False)
        Me.panScadenza.PerformLayout()
        Me.panBloccaNegativo.ResumeLayout(False)
        Me.panBloccaNegativo.PerformLayout()
        Me.panDatiMancanti.ResumeLayout(False)
        Me.panDatiMancanti.PerformLayout()
        Me.panComunicazioneServizio.ResumeLayout(False)
        Me.panComunicazioneServizio.PerformLayout()
        Me.panMargineIngressoUscita.ResumeLayout(False)
        Me.panMargineIngressoUscita.PerformLayout()
        Me.panNessunParametro.ResumeLayout(False)
        Me.panNessunParametro.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.panIntestazione.ResumeLayout(False)
        Me.panIntestazione.PerformLayout()
        Me.panTag.ResumeLayout(False)
        Me.panTag.PerformLayout()
        CType(Me.picChiudiTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
