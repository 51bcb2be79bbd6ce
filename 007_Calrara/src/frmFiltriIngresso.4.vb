Partial Public Class frmFiltriIngresso

    ' Panel of the rule selected in the list, and that rule's description.
    Private strPanRegolaSelezionata As String
    Private strDescrRegola As String
    ' The member whose rules are edited, as shown in lblNomeUtente.
    Private strDescrizioneUtente As String
    Private bModifica As Boolean

    ' No part of the form held the constructor that builds its controls.
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
