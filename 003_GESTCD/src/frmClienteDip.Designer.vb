Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClienteDip
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer


    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblTotClienti As System.Windows.Forms.Label
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents chkAdatta As System.Windows.Forms.CheckBox
    Public WithEvents imgFoto As System.Windows.Forms.PictureBox
    Public WithEvents Frame2 As System.Windows.Forms.Panel
    Public WithEvents txttel As System.Windows.Forms.TextBox
    Public WithEvents dtIscrizione As System.Windows.Forms.DateTimePicker
    Public WithEvents dtDataCert As System.Windows.Forms.DateTimePicker
    Public WithEvents cmbQualifica As fgen.clsMyCombo
    Public WithEvents cmbNome As System.Windows.Forms.TextBox
    Public WithEvents cmbCognome As System.Windows.Forms.TextBox
    Public WithEvents txtCodFisc As System.Windows.Forms.TextBox
    Public WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Public WithEvents txtcell As System.Windows.Forms.TextBox
    Public WithEvents txtemail As System.Windows.Forms.TextBox
    Public WithEvents txtfax As System.Windows.Forms.TextBox
    Public WithEvents txtcitta As System.Windows.Forms.TextBox
    Public WithEvents txtprov As System.Windows.Forms.TextBox
    Public WithEvents txtcap As System.Windows.Forms.TextBox
    Public WithEvents txtCodice As System.Windows.Forms.TextBox
    Public WithEvents lblCodice As System.Windows.Forms.Label
    Public WithEvents lblData As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblDataCert As System.Windows.Forms.Label
    Public WithEvents lblQualifica As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents lblEliminato As System.Windows.Forms.Label
    Public WithEvents lblPiva As System.Windows.Forms.Label
    Public WithEvents lblIDImpronta As System.Windows.Forms.Label
    Friend WithEvents timerNotifiche As System.Windows.Forms.Timer
    Friend WithEvents cmdAssegnaNuovoIDImpronta As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents panNuovaImpronta As System.Windows.Forms.Panel
    Public WithEvents cmbIDRicevuti As fgen.clsMyCombo
    Public WithEvents cmdPrev As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPulisciCodImpronta As System.Windows.Forms.Button
    Public WithEvents dtPrimaIscrizione As System.Windows.Forms.DateTimePicker
    Public WithEvents lblIscrizione As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents imgUltimaFoto As System.Windows.Forms.PictureBox
    Public WithEvents lblUltimaAcquisita As System.Windows.Forms.Label
    Friend WithEvents chkEliminaFoto As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroRicerca As System.Windows.Forms.ComboBox
    Public WithEvents gridElenco As System.Windows.Forms.DataGridView
    Public WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Public WithEvents toolWebcam As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Public WithEvents _cmdRicercaNuovo_1 As System.Windows.Forms.Button
    Public WithEvents _cmdRicercaModifica_1 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaAggiorna_1 As System.Windows.Forms.Button
    Public WithEvents panQualifica As System.Windows.Forms.Panel
    Public WithEvents btnRicercaSelezionaCliente As System.Windows.Forms.Button
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents panIngresso As System.Windows.Forms.Panel
    Public WithEvents TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents StampaEsportaClientiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents StampaSchedaClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents txtRicerca As System.Windows.Forms.TextBox
    Public WithEvents fraRicerca As System.Windows.Forms.GroupBox
    Public WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents txtCampoPersonale As System.Windows.Forms.TextBox
    Friend WithEvents txtValoreCampoPersonale As System.Windows.Forms.TextBox
    Public WithEvents lstCampiPersonali As System.Windows.Forms.ListView
    Public WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents grpGestioneCampiPersonali As System.Windows.Forms.GroupBox
    Public WithEvents txtNuovoCampoPersonale As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents panCampiPersonali As System.Windows.Forms.Panel
    Public WithEvents btnConfermaCampoPersonale As System.Windows.Forms.Button
    Public WithEvents btnApriGestioneCampi As System.Windows.Forms.Button
    Public WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Public WithEvents cmbFiltroCampi As fgen.clsMyCombo

    Private bNew As Boolean
    Private bMod As Boolean
    Private tblApertura As String
    Private nIdSelezionato As String
    Private bControllaUltimaImmagine As Boolean
    Private strPathUltimaFoto As String
    Private dtUltima As Date
    Private bInModifica As Boolean
    Private hFoto As String = ""
    Private wFoto As String = ""
    Private lblPathFoto As String = ""
    Private lblID As String = ""
    Private lblNuovoIDImpronta As String = ""
    Private lblIDNotifica As String = ""
    Private txtPathFoto As String = ""
End Class
