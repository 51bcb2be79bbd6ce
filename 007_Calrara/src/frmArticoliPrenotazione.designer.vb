Friend Partial Class frmArticoliPrenotazione
    Inherits System.Windows.Forms.Form

    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents imgTool As System.Windows.Forms.ImageList
    Public WithEvents _cmdRicercaSfogliaIcone_0 As System.Windows.Forms.Button
    Public WithEvents _cmdSceltaAnnullaIco_0 As System.Windows.Forms.Button
    Public WithEvents _cmdCheckIconeUsate_0 As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _imgAttuale_0 As System.Windows.Forms.PictureBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _imgSelezionata_0 As System.Windows.Forms.PictureBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents fraIcone As System.Windows.Forms.Panel
    Public WithEvents _optNumero_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optNumero_1 As System.Windows.Forms.RadioButton
    Public WithEvents _imgMano_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgMano_1 As System.Windows.Forms.PictureBox
    Public WithEvents chkUtilizzaIcona As System.Windows.Forms.CheckBox
    Public WithEvents chkDisponibilita As System.Windows.Forms.CheckBox
    Public WithEvents txtQuantita As System.Windows.Forms.TextBox
    Public WithEvents txtcodice As System.Windows.Forms.TextBox
    Public WithEvents cmbCategoria As fgen.clsMyCombo
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblColoreAccessorio As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _freccia_1 As System.Windows.Forms.PictureBox
    Public WithEvents _freccia_0 As System.Windows.Forms.PictureBox
    Public WithEvents lblSettore As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
End Class
