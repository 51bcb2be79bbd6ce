Partial Class frmListinoNuovo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form
        InitializeComponent()

    End Sub
    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdRicercaConferma As System.Windows.Forms.Button
    Public WithEvents _tabNuovo_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _optPFascia_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPFascia_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgPFascia_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgPFascia_0 As System.Windows.Forms.PictureBox
    Public WithEvents fraOptFascia As System.Windows.Forms.Panel
    Public WithEvents _optSFascia_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optSFascia_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgSFascia_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgSFascia_0 As System.Windows.Forms.PictureBox
    Public WithEvents fraOptSfascia As System.Windows.Forms.Panel
    Public WithEvents txtFascia As System.Windows.Forms.TextBox
    Public WithEvents _cmbFasciaA_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFasciaDa_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFasciaDa_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbFasciaA_1 As System.Windows.Forms.ComboBox
    Public WithEvents txtTariffaFascia As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents fraPag2 As System.Windows.Forms.GroupBox
    Public WithEvents _tabNuovo_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _optPComb_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPComb_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgPComb_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgPComb_1 As System.Windows.Forms.PictureBox
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents _optSComb_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optSComb_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgSComb_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgSComb_1 As System.Windows.Forms.PictureBox
    Public WithEvents Frame4 As System.Windows.Forms.Panel
    Public WithEvents _cmdCheckOperazione_3 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_0 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_1 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckOperazione_2 As System.Windows.Forms.Button
    Public WithEvents _chkGiorno_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiorno_7 As System.Windows.Forms.CheckBox
    Public WithEvents txtCombinazione As System.Windows.Forms.TextBox
    Public WithEvents txtTariffaComb As System.Windows.Forms.TextBox
    Public WithEvents _imgMano_7 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_2 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_3 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_4 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_5 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_6 As System.Windows.Forms.PictureBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents fraPag3 As System.Windows.Forms.GroupBox
    Public WithEvents _tabNuovo_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents chkVariazione As System.Windows.Forms.CheckBox
End Class
