Partial Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdRicercaStampa As System.Windows.Forms.Button
    Public WithEvents _cmdRicercaSpostamento_1 As System.Windows.Forms.Button
    Public WithEvents _cmdRicercaSpostamento_0 As System.Windows.Forms.Button
    Public WithEvents cmdRicercaEsci As System.Windows.Forms.Button
    Public WithEvents cmdSceltaNuovaPrenotazione As System.Windows.Forms.Button
    Public WithEvents cmdRicercaAcconto As System.Windows.Forms.Button
    Public WithEvents txtNote As System.Windows.Forms.TextBox
    Public WithEvents cmdRicercaElimina As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents lblTotGiorni As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _imgRegole_2 As System.Windows.Forms.PictureBox
    Public WithEvents _chkRegole_2 As System.Windows.Forms.CheckBox
    Public WithEvents _imgG_1 As System.Windows.Forms.PictureBox
    Public WithEvents cmbGiorno As System.Windows.Forms.ComboBox
    Public WithEvents _imgG_0 As System.Windows.Forms.PictureBox
    Public WithEvents _optG_0 As System.Windows.Forms.RadioButton
    Public WithEvents cmbFormule As fgen.clsMyCombo
    Public WithEvents _optG_1 As System.Windows.Forms.RadioButton
    Public WithEvents lblConto As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnTornaSelezionePosti As System.Windows.Forms.Button
    Public WithEvents btnRicaricaMappa As System.Windows.Forms.Button
    Public WithEvents btnAdattaMappa As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblTipoVariazione As System.Windows.Forms.Label
End Class
