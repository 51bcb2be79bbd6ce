Partial Class frmPrenotazione
    Inherits System.Windows.Forms.Form

    Public WithEvents Label15 As Label
    Public WithEvents Label17 As Label
    Public WithEvents btnRicercaAnnulla As System.Windows.Forms.Button
    Public WithEvents btnRicercaConferma As System.Windows.Forms.Button
    Public WithEvents lblDescrGiorniSelezionati As System.Windows.Forms.Label
    Public WithEvents imgLimitaIngressi As System.Windows.Forms.PictureBox
    Public WithEvents imgTuttiGiorni As System.Windows.Forms.PictureBox
    Public WithEvents imgGiorniSelezionati As System.Windows.Forms.PictureBox
    Public WithEvents imgAzzeraConteggioIngressi As System.Windows.Forms.PictureBox
    Public WithEvents imgMostraDettArticolo As System.Windows.Forms.PictureBox
    Public WithEvents chkMostraDettArticolo As CheckBox
    Public WithEvents imgRicerca As System.Windows.Forms.PictureBox
    Public WithEvents chkRicerca As CheckBox
    Public WithEvents btnRicercaConfermaOccupanti As Button
    Public WithEvents btnRicercaAnnullaOccupanti As Button
    Public WithEvents btnAggiungiTutti As Button
    Public WithEvents btnRimuoviTutti As Button
    Public WithEvents btnAggiungiOccupante As Button
    Public WithEvents Button2 As Button
    Public WithEvents dtPren_1 As Label
    Public WithEvents dtPren_0 As Label
End Class
