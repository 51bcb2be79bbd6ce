''' <summary>
''' Two grids list the customers whose registration or medical certificate expires. Each grid is
''' filled by getListaScadenzeIscrizione, using its own rule key, the days counter and the
''' expired-only option. visualizza formats both grids, fills them through caricaScadenze and only
''' then shows the form. After that, the refresh button, the days counter and the option each reload
''' both lists, and a double-click on a row opens that customer's card.
''' </summary>
Friend Class frmScadenze
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the customers whose registration or medical certificate expires, by the expiry
    ''' settings of the entry rules ([ISCRIZ_SCADENZA] and [CERT_SCADENZA] in the INI file).
    ''' </summary>
    Public Sub visualizza()
        VisualizzaFormAttesa(tipoAttesa.Caricamento)
        For Each grid As DataGridView In {msIscrizioni, msCertificati}
            ImpostaPermessiUtenteGriglia(grid, False, False, False, True, False, False, True)
            ' The columns are formatted before anything is loaded, so each grid must already hold
            ' at least three columns when visualizza runs.
            grid.Columns(0).Visible = False
            grid.Columns(1).HeaderText = "Cliente"
            grid.Columns(1).Width = 200
            grid.Columns(2).HeaderText = "Scadenza"
            grid.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Next
        caricaScadenze()
        ChiudiFormAttesa()
        Me.Show()
    End Sub

    Friend Sub caricaScadenze()
        caricaLista(msIscrizioni, "ISCRIZ_SCADENZA", lblIscrizioni)
        caricaLista(msCertificati, "CERT_SCADENZA", lblCertificati)
    End Sub

    Private Sub caricaLista(ByVal grid As DataGridView, ByVal strFiltro As String, ByVal lbl As Label)
        ' Clearing first means that a reload never shows the previous rows, even one that finds no
        ' expiry setting.
        grid.Rows.Clear()
        ' Without an expiry setting the list function leaves the grid and the caption alone.
        If getListaScadenzeIscrizione(grid, strFiltro, CInt(nudGiorni.Value), optScaduti.Checked, lbl, "") = "" Then
            lbl.Text = "Scadenza non impostata nelle regole di ingresso"
        End If
    End Sub

    Private Sub frmScadenze_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "aggiorna"
                caricaScadenze()
            Case "chiudi"
                Close()
        End Select
    End Sub

    Private Sub filtri_Changed(sender As Object, e As EventArgs) Handles optScaduti.CheckedChanged, nudGiorni.ValueChanged
        ' Changes made while the form is still hidden don't query the database, because visualizza
        ' loads the lists itself before showing the form.
        If Visible Then caricaScadenze()
    End Sub

    Private Sub griglia_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles msIscrizioni.CellDoubleClick, msCertificati.CellDoubleClick
        If e.RowIndex = -1 Then Return
        ' The row's Tag, as text, selects the customer shown on the card; header double-clicks
        ' report row -1 and are ignored above.
        frmSchedaCliente.visualizza(CStr(CType(sender, DataGridView).Rows(e.RowIndex).Tag))
    End Sub
End Class
