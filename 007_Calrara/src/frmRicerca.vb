''' <summary>
''' A modal search dialog that lists at most 20 matching rows and returns the text of the chosen
''' row, or an empty string when cancelled. Each visualizza overload stores its mode and parameters
''' in the form fields, loads the first list, then blocks in ShowDialog until a button handler sets
''' strSelezionato and closes the form. Typing in the search box reloads the list through the loader
''' picked by bAperturaSpecifica. One mode builds its query from location search types; the other
''' wraps a caller-supplied query with a filter on comma-separated fields.
''' </summary>
Public Class frmRicerca
    Dim strRicerca As mdlAlloggiato.tipoRicerca
    Dim strLuogo As mdlAlloggiato.tipoLuogo
    Dim strSelezionato As String = ""
    Dim bAperturaSpecifica As Boolean
    Dim strQuery As String = ""
    Dim vtCampiGenerici() As String
    Dim nCampoVoluto As Integer = -1
    Public Function visualizza(ByVal strTipoRicerca As mdlAlloggiato.tipoRicerca, Optional ByVal strTipoLuogo As mdlAlloggiato.tipoLuogo = mdlAlloggiato.tipoLuogo.ITALIA) As String
        ' usata per ricerca comune, provincia e stato
        strRicerca = strTipoRicerca
        strLuogo = strTipoLuogo
        lblRicerca.Text = strRicerca.ToString

        strConn = objConnessioni.strConnGenerale

        Call CaricaListView()
        ' Set before ShowDialog so that text typed afterwards reloads through CaricaListView
        ' rather than the generic loader.
        bAperturaSpecifica = True
        strSelezionato = ""
        ShowDialog()

        visualizza = strSelezionato

    End Function
    Public Function visualizza(ByVal strTitoloRicerca As String, ByVal strQueryRicerca As String,
                               ByVal vtStrCampi As String, ByVal nSubItemCampoVoluto As Integer) As String
        ' usata per ricerca generica
        lblRicerca.Text = strTitoloRicerca
        ' The replacement is case-sensitive, so only a query containing exactly "Select " gets the
        ' 20-row limit, e.g. "Select cod, nome from T" becomes "Select top 20 cod, nome from T".
        strQuery = Replace(strQueryRicerca, "Select ", "Select top 20 ")
        vtCampiGenerici = Split(vtStrCampi, ",")
        nCampoVoluto = nSubItemCampoVoluto

        bAperturaSpecifica = False
        Call CaricaListViewGenerica()

        strSelezionato = ""
        ShowDialog()

        visualizza = strSelezionato

    End Function
    Private Sub cmdRicercaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaAnnulla.Click
        strSelezionato = ""
        Me.Close()
    End Sub
    Private Sub cmdRicercaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaConferma.Click, lstRicerca.DoubleClick
        If Not Me.lstRicerca.FocusedItem Is Nothing Then
            ' Any value other than -1, 0 or 1 matches no case, so the dialog closes and returns an
            ' empty string.
            Select Case nCampoVoluto
                Case -1, 1
                    strSelezionato = lstRicerca.FocusedItem.SubItems(1).Text
                Case 0
                    strSelezionato = lstRicerca.FocusedItem.Text
            End Select
            Me.Close()
        Else
            MsgBox("Nessun elemento selezionato", MsgBoxStyle.Exclamation, "")
        End If
    End Sub
    Private Sub txtRicerca_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRicerca.TextChanged
        ' Clearing the box does not reload, so the list keeps the last filtered results.
        If txtRicerca.Text <> "" Then
            If bAperturaSpecifica Then
                Call CaricaListView(txtRicerca.Text)
            Else
                Call CaricaListViewGenerica(txtRicerca.Text)
            End If
        End If
    End Sub
    Private Sub CaricaListView(Optional ByVal strWhere As String = "")
        Dim strSql As String = ""

        strSql = mdlAlloggiato.getQueryRicerca(strWhere, strRicerca, strLuogo, mdlAlloggiato.tipoConfronto.OR_)
        strSql = Replace(strSql, "Select ", "Select top 20 ")

        Call CaricaRecordsetInListView(strSql, Me.lstRicerca, True, "")
        Me.lblTotRicerca.Text = Me.lstRicerca.Items.Count
    End Sub
    Private Sub CaricaListViewGenerica(Optional ByVal strWhere As String = "")
        Dim strSql As String = ""

        strSql = strQuery
        If strWhere <> "" Then
            Dim i As Integer

            strSql &= " WHERE "
            For i = 0 To vtCampiGenerici.Length - 1
                ' With fields "cod,nome" and input "Ro", this yields " WHERE  LEFT(cod,2)='Ro' OR
                ' LEFT(nome,2)='Ro' OR ", a prefix match on each field.
                strSql = strSql & " LEFT(" & Me.vtCampiGenerici(i) & "," & Len(strWhere) & ")='" & getStringaXSql(strWhere) & "'"
                strSql = strSql & " OR "
            Next
            ' Called with 4, the length of the trailing " OR ".
            strSql = getStringaSenzaFinale(strSql, 4)
            ' Sorting by the second field needs at least two names in the list passed to
            ' visualizza.
            strSql = strSql & " order by " & vtCampiGenerici(1)
        End If

        Call CaricaRecordsetInListView(strSql, Me.lstRicerca, True, "")
        Me.lblTotRicerca.Text = Me.lstRicerca.Items.Count
    End Sub
    Private Sub lstRicerca_BeforeLabelEdit(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstRicerca.BeforeLabelEdit
        ' Cancelling every edit keeps the list rows read-only.
        eventArgs.CancelEdit = True
    End Sub

    Private Sub frmRicerca_Load(sender As Object, e As EventArgs) Handles Me.Load
        fgen.mdlGrafica.impostaSfondo(Me)
    End Sub
End Class
