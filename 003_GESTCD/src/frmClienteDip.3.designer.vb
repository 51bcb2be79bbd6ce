Partial Class frmClienteDip
    Inherits System.Windows.Forms.Form

    Public WithEvents txtDocumento As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtPIva As System.Windows.Forms.TextBox
    Public WithEvents txtIDImpronta As System.Windows.Forms.TextBox
    Public WithEvents txtnote As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents btnAggiornaLista As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
End Class
