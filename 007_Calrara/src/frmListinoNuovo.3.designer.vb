Partial Class frmListinoNuovo
    Inherits System.Windows.Forms.Form

    Public WithEvents _optCopiaIn_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optCopiaIn_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgCopiaIn_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgCopiaIn_1 As System.Windows.Forms.PictureBox
    Public WithEvents fraCopiaIn As System.Windows.Forms.Panel
    Public WithEvents cmbListinoOrigine As System.Windows.Forms.ComboBox
    Public WithEvents txtNuovoListino As System.Windows.Forms.TextBox
    Public WithEvents cmbListinoEsistente As System.Windows.Forms.ComboBox
    Public WithEvents _optTipoVariazione_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optTipoVariazione_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgTipoVariazione_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgTipoVariazione_0 As System.Windows.Forms.PictureBox
    Public WithEvents fraTipoVariazione As System.Windows.Forms.Panel
    Public WithEvents txtVariazione As System.Windows.Forms.TextBox
    Public WithEvents _optPercEuro_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPercEuro_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgPercEuro_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgPercEuro_0 As System.Windows.Forms.PictureBox
    Public WithEvents fraPercEuro As System.Windows.Forms.Panel
    Public WithEvents _lblVar_2 As System.Windows.Forms.Label
    Public WithEvents _lblVar_1 As System.Windows.Forms.Label
    Public WithEvents _lblVar_0 As System.Windows.Forms.Label
    Public WithEvents fraVariazioniListino As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents fraPag4 As System.Windows.Forms.GroupBox
    Public WithEvents _tabNuovo_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents tabNuovo As System.Windows.Forms.TabControl
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents cmdRicercaElimina As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAnnulla As System.Windows.Forms.Button
End Class
