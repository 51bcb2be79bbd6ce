' Customer record form. visualizza loads a customer by code, then shows the form. Loading sets the
' name label, reads the customer's idtemplate from tblClienti, and refills two lists: positive
' communications and entry anomalies. Anomalies come from running ControllaFiltriIngresso, which
' leaves a semicolon-separated reason string in strMotiviBloccoIngresso. Toolbar buttons act on
' the shared idcliente, where an empty value means no customer is loaded; several handlers return
' early in that case.
Imports fgen

Public Class frmSchedaCliente
    Dim idcliente As String
    Dim idimpronta As String
    Dim idmessaggio As String = ""
    Dim idanomalia As String = ""

    Public Sub visualizza(cod_cli As String)
        caricaSchedaCliente(cod_cli)
        Me.Show()
        Me.BringToFront()
    End Sub

    Private Sub caricaSchedaCliente(cod_cli As String)
        ' An empty code exits before anything changes, so the previously loaded customer and lists
        ' stay on screen.
        If cod_cli = "" Then Exit Sub
        idcliente = cod_cli
        ObjCercaCliente1.lblNome.Tag = idcliente
        ' CInt throws on a non-numeric code, while the query below uses Val, which turns "12abc"
        ' into 12 and a non-numeric code into 0.
        ObjCercaCliente1.lblNome.Text = getNominativoCliente(CInt(idcliente), Nothing)

        idimpronta = getCampoDaRs("tblClienti", "cod_cli=" & CLng(Val(idcliente)), "idtemplate", Nothing, Nothing)

        CaricaComunicazioni()
        caricaAnomalie()
    End Sub

    Private Sub CaricaComunicazioni()
        Dim strSql As String = "Select idcomunicazione,comunicazione from tblComunicazioniCliente " &
            " where cod_cliente=" & CLng(Val(idcliente)) & " and bPositiva=true"
        VisualizzaElenco(lstComunicazioni, strSql, "comunicazione", "", "", "idcomunicazione", False)
    End Sub

    Private Sub caricaAnomalie()
        Dim motiviBlocco() As String
        Dim superato As Boolean
        ' The global is cleared before the checks, so the split below lists only the reasons from
        ' this run.
        strMotiviBloccoIngresso = ""
        ' If the shared recordset rs is open, the counters from its current row are passed;
        ' otherwise all five values are zero.
        If Not rs Is Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            'esegue nuove verifiche ingressso
            superato = False
            Call ControllaFiltriIngresso(superato, idcliente, idimpronta, True, False, CInt(rs.Fields("nIngressi").Value), CInt(rs.Fields("nIngressiRimanenti").Value), CInt(rs.Fields("nAzzeramento").Value), CInt(rs.Fields("cod_cli").Value), CInt(rs.Fields("idpren").Value))
        Else
            superato = False
            Call ControllaFiltriIngresso(superato, idcliente, idimpronta, True, False, 0, 0, 0, 0, 0)
        End If
        ' For example, "A;B;" splits into "A", "B" and "", and the empty last entry is skipped
        ' below.
        motiviBlocco = Split(strMotiviBloccoIngresso, ";")
        lstAnomalie.Items.Clear()
        For i = 0 To UBound(motiviBlocco)
            If motiviBlocco(i) <> "" Then lstAnomalie.Items.Add(motiviBlocco(i))
        Next
    End Sub

    Private Sub cancellaComunicazione(id As String)
        Dim strsql As String = "DELETE FROM tblComunicazioniCliente WHERE idcomunicazione=" & CLng(Val(id))
        eseguiQuery(strsql)
    End Sub

    Private Sub lstComunicazioni_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lstComunicazioni.ItemSelectionChanged
        ' On deselection, the id falls back to another still-selected item. If nothing is
        ' selected, idmessaggio keeps its old value.
        If e.IsSelected Then
            idmessaggio = CStr(e.Item.Tag)
        ElseIf lstComunicazioni.SelectedItems.Count > 0 Then
            idmessaggio = CStr(lstComunicazioni.SelectedItems(0).Tag)
        End If
    End Sub

    Private Sub lstAnomalie_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lstAnomalie.ItemSelectionChanged
        idanomalia = CStr(e.Item.Tag)
    End Sub

    ''' <summary>
    ''' This handler is attached in the Load event rather than through Handles. A failed search
    ''' clears idcliente but leaves the lists as they were.
    ''' </summary>
    Private Sub cmdRicercaCliente_Click(sender As Object, e As EventArgs)
        If ObjCercaCliente1.RicercaCliente() Then
            idcliente = CStr(ObjCercaCliente1.lblNome.Tag)
            caricaSchedaCliente(idcliente)
        Else
            idcliente = ""
        End If
    End Sub

    Private Sub frmSchedaCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me, "")
        ToolStripButton2.Visible = objInstallazioni.IMPRONTE
        ' Without this AddHandler, the search button inside the control would not reload the form.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cmdRicercaCliente_Click
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' This handler has no empty-customer check, so an empty idcliente is passed on unchanged.
        frmIngressi.visualizzaPerIngressoManuale(idcliente, 0)
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        If idcliente <> "" Then
            frmFiltriIngresso.visualizza(idcliente, ObjCercaCliente1.lblNome.Text, True, "")
            ' The list is reloaded after the filter form returns, so it picks up any added
            ' communication.
            CaricaComunicazioni()
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        If idcliente <> "" Then
            ' A selection is required because idmessaggio is only set by the selection handler.
            If lstComunicazioni.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            frmFiltriIngresso.visualizza(idcliente, ObjCercaCliente1.lblNome.Text, True, idmessaggio)
            CaricaComunicazioni()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        If idcliente <> "" Then
            If lstComunicazioni.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            cancellaComunicazione(idmessaggio)
            CaricaComunicazioni()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If idcliente = "" Then Exit Sub
        frmMain.AvviaForm(frmArchivioPrenotazioni.Name)
        ' CInt requires a numeric customer code. This form closes after handing over to the
        ' bookings archive.
        frmArchivioPrenotazioni.visualizza(CInt(idcliente))
        Me.Close()
    End Sub
End Class
