<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As Panel
    Friend WithEvents panButtonDettagli As Panel
    Friend WithEvents cmbTipoPrenotazioneRiepilogo As ComboBox
    Friend WithEvents Label34 As Label
    Friend WithEvents cmbListino As fgen.clsMyCombo
    Friend WithEvents chkOmaggio As CheckBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents cmbPeriodo As ComboBox
    Friend WithEvents msMappaArticoli As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents tlpRicerca As TableLayoutPanel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents panRicerca As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents rtbArticoloSel As RichTextBox
    Friend WithEvents panFase1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents panFase3 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents panFase4 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents btnAggiungi As Button
    Friend WithEvents btnTogli As Button
    Friend WithEvents panSelezioneMappa As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents lblLegendaSelezionato As Label
    Friend WithEvents lblLegendaOccupato As Label
    Friend WithEvents lblLegendaLibero As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents lblLabelCodPren As Label
    Friend WithEvents lblCodPren As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnRicercaAvanzataGiorni As Button
    Friend WithEvents panSelezioneGiorni As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents radioGiorniSelezionati As RadioButton
    Friend WithEvents radioTuttiGiorni As RadioButton
    Friend WithEvents chkLimitaIngressi As CheckBox
    Friend WithEvents grpLimitaIngressi As GroupBox
    Friend WithEvents chkAzzeraConteggioIngressi As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtNIngressiConsentiti As TextBox
    Friend WithEvents cmbPeriodoAzzeramentoIngressi As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblGiorniSelezionati As Label
    Friend WithEvents dgvCalendario As DataGridView
    Friend WithEvents Label18 As Label
    Friend WithEvents txtNIngressiRimanenti As TextBox
    Friend WithEvents txtQuantita As TextBox
    Friend WithEvents treeCat As clsTreeCategorie
    Friend WithEvents msListino As DataGridView
    Friend WithEvents msRiepilogo As DataGridView
    Friend WithEvents msSelezionePosti As DataGridView
    Friend WithEvents panElencoOccupantiArticolo As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents gridOccupantiArticolo As DataGridView
    Friend WithEvents gridOccupanti As DataGridView
    Friend WithEvents Label22 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ObjCercaCliente1 As objCercaCliente
    Friend WithEvents btnRicercaCambioPeriodo As Button

    Private idprenotazione As Integer
    Private idlistinoattivo As Short
    Private tipoPren As mdlStruttureEnumerazioni.tipoPrenotazione
    Private indexPeriodoCorrente As mdlStruttureEnumerazioni.periodoPrenotazione
    Public lblBassa As Integer
    Public lblMedia As Integer
    Public lblAlta As Integer
End Class
