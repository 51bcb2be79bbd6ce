' Lists, prints and deletes two kinds of records, entries from tblNotifiche and client
' communications from tblComunicazioniCliente, each on its own tab. The Tag of the selected tab
' ("notifiche" or "comunicazioni") routes the refresh, delete and print actions through
' CaricaLista, EliminaLista and Stampa to the matching per-tab method. Both lists are filtered by
' the date range in dtPeriodo_0 and dtPeriodo_1 and by the client picked through ObjCercaCliente1,
' whose id is held in idCorrente. After every delete or update, the affected list is reloaded from
' the database so the view matches the table.
Option Strict Off
Option Explicit On

Friend Class frmNotifiche
	Inherits System.Windows.Forms.Form
	
	Private bNew As Boolean
    ''' <summary>
    ''' Client id used as a filter, set from lblNome.Tag in cercaCliente; caricaNotifiche treats
    ''' only "" as no filter, while caricaComunicazioni treats both "" and "0" as no filter.
    ''' </summary>
    Dim idCorrente As String = ""

	
    Private Sub frmNotifiche_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        impostaSfondo(Me, "")
        setDataOggi(dtPeriodo_0, dtPeriodo_1)

        ' The search button's click is wired here rather than with Handles, so each click runs
        ' cercaCliente and then reloads the current tab.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cmdRicercaCliente_Click

        CaricaLista()

        Me.Show()

    End Sub


    ''' <summary>
    ''' With IMPRONTE set, notifications are tied to clients by their idtemplate rather than by
    ''' client code, so a client without one cannot be searched; the method then exits before
    ''' clearing the list, leaving the previous rows on screen.
    ''' </summary>
    Private Sub caricaNotifiche()
        Dim strSQL As String
        Dim rs As DataSet
        Dim itmX As ListViewItem

        Dim strIDCliImp As String = ""

        If idCorrente <> "" Then
            If objInstallazioni.IMPRONTE Then
                strIDCliImp = getCampoDaRs("tblClienti", "cod_cli=" & CInt(idCorrente), "idtemplate", Nothing, Nothing)
                If strIDCliImp = "" Then
                    MessageBox.Show("Il cliente selezionato non ha un'impronta registrata." & vbCrLf & "Impossibile eseguire la ricerca delle notifiche.", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        End If

        ' Dates are inside the range and, when a template id was found, dato or risultato must
        ' equal it; without IMPRONTE strIDCliImp stays "", so notifications are never filtered by
        ' client. Newest ids come first.
        strSQL = "SELECT * FROM tblNotifiche" &
                " WHERE  data BETWEEN #" & getFormatoData(dtPeriodo_0.Text, True) & "#  AND #" & getFormatoData(dtPeriodo_1.Text, True) & "# " _
                & IIf(strIDCliImp = "", "", " AND (dato='" & testoSql(strIDCliImp) & "' OR risultato='" & testoSql(strIDCliImp) & "')") _
                & " ORDER BY idnotifica DESC"

        itmX = Nothing

        lstNotifiche.Items.Clear()
        rs = New DataSet
        If bNotDatasetEof(rs, strSQL, strConn, Nothing) Then

            For Each rw As DataRow In rs.Tables(0).Rows
                With rw
                    itmX = New ListViewItem
                    itmX.Text = .Item("idnotifica").ToString
                    itmX.SubItems.Add(ConvertiDataOra(.Item("data").ToString).ToShortDateString)
                    itmX.SubItems.Add(ConvertiDataOra(.Item("ora").ToString).ToShortTimeString)
                    ' operazione holds an integer code that is cast to tipoNotifica for the shown
                    ' text, while the tooltip keeps the raw code.
                    itmX.SubItems.Add(getStringaNotifica(CType(CInt(.Item("operazione").ToString), tipoNotifica)))
                    If objInstallazioni.IMPRONTE Then
                        ' The template id comes from dato, or from risultato when dato is empty,
                        ' and is looked up in tblClienti for the name. With neither IMPRONTE nor
                        ' SOFTCARD no client column is added, so the result text lands one column
                        ' earlier.
                        itmX.SubItems.Add(getCampoDaRs("tblClienti", "idtemplate='" & testoSql(CStr(IIf(String.IsNullOrEmpty(.Item("dato").ToString), .Item("risultato").ToString, .Item("dato").ToString))) & "'", "nome,cognome", True, Nothing))
                    ElseIf objInstallazioni.SOFTCARD Then
                        If String.IsNullOrEmpty(.Item("idcliente").ToString) Then
                            itmX.SubItems.Add("")
                        Else
                            itmX.SubItems.Add(getNominativoCliente(CInt(.Item("idcliente").ToString), Nothing))
                        End If
                    End If
                    itmX.SubItems.Add(getStringaRisultato(.Item("risultato").ToString))
                    itmX.ToolTipText = .Item("operazione").ToString

                    lstNotifiche.Items.Add(itmX)
                End With
            Next rw
            rs.Clear()
        End If

        lstNotifiche.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub
    Private Sub caricaComunicazioni()
        Dim strSQL As String
        Dim rs As DataSet

        Dim itmX As ListViewItem


        ' Rows with a null data pass regardless of the range, so communications not yet delivered
        ' always show, subject only to the client filter.
        strSQL = "SELECT * FROM tblComunicazioniCliente" &
                " WHERE  ((data BETWEEN #" & getFormatoData(dtPeriodo_0.Text, True) & "#  AND #" & getFormatoData(dtPeriodo_1.Text, True) & "#)  OR data is null) " &
                If(idCorrente = "" Or idCorrente = "0", "", " AND cod_cliente=" & CInt(idCorrente)) &
                " ORDER BY idcomunicazione DESC"

        itmX = Nothing

        lstComunicazioni.Items.Clear()
        rs = New DataSet
        If bNotDatasetEof(rs, strSQL, strConn, Nothing) Then
            For Each rw As DataRow In rs.Tables(0).Rows
                With rw
                    itmX = New ListViewItem
                    itmX.Text = .Item("idcomunicazione").ToString
                    ' A message not yet communicated has no date and time.
                    itmX.SubItems.Add(If(IsDBNull(.Item("data")), "", ConvertiDataOra(.Item("data").ToString).ToShortDateString))
                    itmX.SubItems.Add(If(IsDBNull(.Item("ora")), "", ConvertiDataOra(.Item("ora").ToString).ToShortTimeString))
                    itmX.SubItems.Add(.Item("comunicazione").ToString)
                    itmX.SubItems.Add(getNominativoCliente(CInt(.Item("cod_cliente").ToString), Nothing))
                    ' The row colour records the bComunicata flag: lime when delivered,
                    ' transparent otherwise, and SettaComunicazioniComunicate reads this colour to
                    ' decide which rows to update.
                    itmX.BackColor = IIf(CBool(.Item("bComunicata")), Color.Lime, Color.Transparent)
                    itmX.ToolTipText = .Item("comunicazione").ToString
                    lstComunicazioni.Items.Add(itmX)
                End With
            Next rw

            rs.Clear()
        End If

        lstComunicazioni.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a '...' SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing gives "".
    ''' </summary>
    Private Function testoSql(ByVal valore As String) As String
        If valore Is Nothing Then Return ""
        Return valore.Replace("'", "''")
    End Function

    Private Sub lstNotifiche_BeforeLabelEdit(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstNotifiche.BeforeLabelEdit
        'Impedisce che le colonne vengano modificate
        eventArgs.CancelEdit = True

    End Sub

    Private Sub lstNotifiche_ColumnClick(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles lstNotifiche.ColumnClick
        OrdinaInLstView(lstNotifiche, CShort(eventArgs.Column))

    End Sub
    Private Sub lstComunicazioni_BeforeLabelEdit(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs) Handles lstComunicazioni.BeforeLabelEdit
        'Impedisce che le colonne vengano modificate
        eventArgs.CancelEdit = True

    End Sub

    Private Sub lstComunicazioni_ColumnClick(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles lstComunicazioni.ColumnClick
        OrdinaInLstView(lstComunicazioni, CShort(eventArgs.Column))

    End Sub

    ''' <summary>
    ''' Runs one DELETE per checked row, appending the row's Text (its idnotifica) to the WHERE
    ''' clause, then reloads the list.
    ''' </summary>
    Private Sub eliminaNotifiche(ByVal bTutte As Boolean)
        Dim strSQL As String
        Dim itmx As ListViewItem

        strSQL = "DELETE FROM tblNotifiche"

        If Not bTutte Then
            If lstNotifiche.CheckedItems.Count > 0 Then
                strSQL &= " WHERE idnotifica="

                For Each itmx In lstNotifiche.CheckedItems
                    EseguiQueryImpronte(strSQL & itmx.Text)
                Next
            Else
                MessageBox.Show("Nessuna notifica selezionata", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            ' No WHERE clause here: every row in tblNotifiche is removed, not just those in the
            ' shown date range.
            EseguiQueryImpronte(strSQL)
        End If

        caricaNotifiche()

    End Sub
    Private Sub eliminaComunicazione(ByVal bTutte As Boolean)
        Dim strSQL As String
        Dim itmx As ListViewItem

        strSQL = "DELETE FROM tblComunicazioniCliente"

        If Not bTutte Then
            If lstComunicazioni.CheckedItems.Count > 0 Then
                strSQL &= " WHERE idcomunicazione="
                For Each itmx In lstComunicazioni.CheckedItems
                    eseguiQuery(strSQL & itmx.Text)
                Next
            Else
                MessageBox.Show("Nessuna comunicazione selezionata", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            ' As with notifications, this clears the whole table, ignoring both date range and
            ' client filter.
            eseguiQuery(strSQL)
        End If

        caricaComunicazioni()

    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
        Dim Item As System.Windows.Forms.ToolStripItem = e.ClickedItem

        ' Tags are matched as strings; an item with any other tag does nothing.
        Select Case Item.Tag
            Case "aggiorna"
                CaricaLista()
            Case "elimina"
                EliminaLista(False)
            Case "elimina_tutto"
                EliminaLista(True)
            Case "stampa"
                Stampa()
            Case "chiudi"
                Me.Close()
        End Select

    End Sub
    Private Function getTabSelezionato() As String
        ' CaricaLista, EliminaLista and Stampa all switch on this value, so a tab whose Tag is
        ' neither "notifiche" nor "comunicazioni" makes them do nothing.
        Return TabControl1.TabPages(TabControl1.SelectedIndex).Tag
    End Function

    Private Sub CaricaLista()
        Select Case getTabSelezionato()
            Case "notifiche"
                caricaNotifiche()
            Case "comunicazioni"
                caricaComunicazioni()
        End Select
    End Sub
    Private Sub EliminaLista(ByVal bTutte As Boolean)
        Select Case getTabSelezionato()
            Case "notifiche"
                eliminaNotifiche(bTutte)
            Case "comunicazioni"
                eliminaComunicazione(bTutte)
        End Select
    End Sub

    Private Sub Stampa()
        ' The period text is built once and then prefixed with the title of the current tab; an
        ' empty list prints nothing.
        Dim strPeriodo As String = " relative al periodo " & getFormatoData(dtPeriodo_0.Text, Nothing) & " - " & getFormatoData(dtPeriodo_1.Text, Nothing)
        Select Case getTabSelezionato()
            Case "notifiche"
                If lstNotifiche.Items.Count = 0 Then Exit Sub
                strPeriodo = "Notifiche ingressi" & strPeriodo
                Dim dgv As New DataGridView
                ' StampaGriglia works on a grid, so the visible list is first copied into a new
                ' DataGridView that is never shown.
                CopiaListViewInDataGridView(lstNotifiche, dgv)
                StampaGriglia(dgv, strPeriodo, "", True, True, True)
            Case "comunicazioni"
                If lstComunicazioni.Items.Count = 0 Then Exit Sub
                strPeriodo = "Comunicazioni clienti" & strPeriodo
                Dim dgv As New DataGridView
                CopiaListViewInDataGridView(lstComunicazioni, dgv)
                StampaGriglia(dgv, strPeriodo, "", True, True, True)
        End Select
    End Sub

    Private Sub chkSelNotifiche_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelNotifiche.CheckedChanged

        ChekkaLstView(chkSelNotifiche.Checked, lstNotifiche)

    End Sub

    Private Sub chkSelComunicazioni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelComunicazioni.CheckedChanged

        ChekkaLstView(chkSelComunicazioni.Checked, lstComunicazioni)

    End Sub

    Private Sub cmdRicercaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        cercaCliente()

    End Sub
    Private Sub cercaCliente()
        ObjCercaCliente1.RicercaCliente()
        ' The search result's id is read from the label's Tag, and the reload below applies it as
        ' the new filter.
        idCorrente = ObjCercaCliente1.lblNome.Tag

        CaricaLista()
    End Sub

    Private Sub btnImpostaComunicazioniSelezionate_Click(sender As Object, e As EventArgs) Handles btnImpostaComunicazioniSelezionate.Click
        SettaComunicazioniComunicate()

    End Sub

    Private Sub SettaComunicazioniComunicate()
        If lstComunicazioni.CheckedItems.Count = 0 Then
            MessageBox.Show("Selezionare almeno una comunicazione dalla lista e riprovare.", "NESSUNA COMUNICAZIONE SELEZIONATA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' [ID] is replaced per row; the date is set to today and the time to now, and the AND data
        ' IS NULL condition keeps any row that already has a date unchanged.
        Dim strSQL = "UPDATE tblComunicazioniCliente " &
            " SET data=#" & getFormatoData(Now.ToShortDateString, True) & "# ,ora='" & Now.ToShortTimeString & "' ,bComunicata=true " &
            " WHERE idcomunicazione=[ID] " &
            " AND data IS NULL "
        'DEVO FARLO SOLO SE NON ESISTE LA DATA

        For Each itm As ListViewItem In lstComunicazioni.CheckedItems
            ' Only transparent rows, i.e. not yet delivered, are updated; the success message
            ' below appears even when every checked row was lime and nothing ran.
            If itm.BackColor = Color.Transparent Then
                EseguiQueryImpronte(strSQL.Replace("[ID]", itm.Text))
            End If
        Next

        MessageBox.Show("Operazione eseguita con successo!", "OPERAZIONE ESEGUITA", MessageBoxButtons.OK, MessageBoxIcon.Information)

        caricaComunicazioni()
    End Sub

    Private Sub btnRicercaCambioPeriodo_Click(sender As Object, e As EventArgs) Handles btnRicercaCambioPeriodo.Click
        ' The range dialog receives the current picker texts, and the list is reloaded afterwards
        ' in every case with whatever range the pickers then hold.
        frmCambioPeriodo.Visualizza(dtPeriodo_0.Text, dtPeriodo_1.Text, "", "", True, False)
        CaricaLista()
    End Sub

End Class
