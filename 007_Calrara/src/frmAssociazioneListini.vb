Friend Class frmAssociazioneListini
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No table links a price list to a customer: tblListaListini only marks the list in use
    ''' (bAttivo) for each tab, and a booking keeps the list it was made with (tblPrenotazioni.idrif).
    ''' So this form chooses which list of the tab is in use; the others stay available as special
    ''' lists.
    ''' </summary>
    Public Sub visualizza()
        caricaListini()
        Me.Show()
        Me.BringToFront()
    End Sub

    Private Sub frmAssociazioneListini_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        ImpostaPermessiUtenteGriglia(msListini, False, False, False, True, False, False, True)
    End Sub

    Friend Sub caricaListini()
        CaricaGrigliaListini(msListini)
    End Sub

    ''' <summary>
    ''' Only one list of the tab is in use at a time.
    ''' </summary>
    Friend Sub impostaListinoInUso(ByVal id As Integer)
        EseguiQueryParametri("UPDATE tblListaListini SET bAttivo=(id=@p0) WHERE nTab=@p1", id, nTabSelezionato)
        caricaListini()
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "utilizza"
                If msListini.CurrentRow Is Nothing OrElse Not msListini.CurrentRow.Selected Then
                    MessageBox.Show("Selezionare un listino.", "NESSUNA SELEZIONE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
                impostaListinoInUso(CInt(msListini.CurrentRow.Cells(0).Value))
            Case "chiudi"
                Close()
        End Select
    End Sub
End Class
