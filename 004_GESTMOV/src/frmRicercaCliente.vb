' Modal client picker: visualizza shows the form and blocks on ShowDialog, then returns the chosen
' client code, or an empty string when cancelled or on error. The result flows from the hidden
' code column of the grid, through lblClienteSelezionato.Tag, into strSelezionato, which
' visualizza returns once the dialog closes. Typing in the search box reloads the grid, arrow keys
' move the grid selection, and Enter, double-click or the confirm button commit the choice.
Imports fgen.mdlGrafica, GEST_MOV.mdlPublic
Imports ADODB
Imports fgen.mdlRichiamoDll

Public Class frmRicercaCliente

    ''' <summary>
    ''' Holds the value visualizza returns. It is set at start to the preselected code and is
    ''' overwritten only by ConfermaSelezionato or cleared by annulla, so closing the window any
    ''' other way returns the preselected code.
    ''' </summary>
    Dim strSelezionato As String = ""
    Dim rsRicerca As New Recordset

    Public Function visualizza(Optional ByVal id As String = "") As String
        ' Calrara's forms open this search through objCercaCliente, not through cls_Mov.
        inizializzaParametriXAvvio()
        ImpostaPermessiUtenteGriglia(dgvRicerca, False, False, False, True, False, False, True)
        txtRicerca.Text = ""

        DisegnaDataGridView()

        ' The branch below treats "0" as "no preselection", so id must be numeric-like after this
        ' call.
        id = VuotoNumero(id)
        Try
            If id <> "0" Then
                lblClienteSelezionato.Text = getNominativoCliente(id, Nothing)
                lblClienteSelezionato.Tag = id
                strSelezionato = id  'se id <> 0 viene impostato come cliente preselezionato
            Else
                lblClienteSelezionato.Text = "(nessuno)"
                lblClienteSelezionato.Tag = ""
                strSelezionato = ""  'nessun cliente preselezionato
            End If
            ' Initial load has no filter, so the grid shows the first 20 rows of tblClienti.
            CaricaDataGridView("", "")
            txtRicerca.Focus()
            Me.ShowDialog()
            If rsRicerca.State = ADODB.ObjectStateEnum.adStateOpen Then rsRicerca.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return String.Empty
        End Try
        Return strSelezionato
    End Function

    Private Sub annulla()
        strSelezionato = ""
        Me.Close()
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaAnnulla.Click
        annulla()
    End Sub
    Private Sub cmdRicercaConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaConferma.Click
        ConfermaSelezionato()
    End Sub

    ''' <summary>
    ''' Tag is empty after a "(nessuno)" start until a row is picked, so confirming without a row
    ''' only warns and keeps the dialog open.
    ''' </summary>
    Private Sub ConfermaSelezionato()
        If Not String.IsNullOrEmpty(lblClienteSelezionato.Tag) Then
            strSelezionato = lblClienteSelezionato.Tag
            Me.Close()
        Else
            MsgBox("Nessun cliente selezionato", vbExclamation, "")
        End If
    End Sub

    Private Sub txtRicerca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRicerca.KeyDown
        ' ConfermaRicerca returns False for Up and Down, so those keys are suppressed here and
        ' move the grid selection instead of the text caret; Enter returns True and is left alone.
        If Not ConfermaRicerca(e) Then
            ' consumo l'evento
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtRicerca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRicerca.TextChanged
        ' Clearing the box does not reload, so the grid keeps the results of the last non-empty
        ' search.
        If txtRicerca.Text <> "" Then CaricaDataGridView(txtRicerca.Text, "")
    End Sub

    ' ritorna True se gestisce i tasti di movimento
    Private Function ConfermaRicerca(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        ConfermaRicerca = True
        Select Case e.KeyCode
            Case Keys.Enter
                If dgvRicerca.RowCount > 0 Then
                    ' Enter commits whichever row is currently selected, then closes the dialog
                    ' through ConfermaSelezionato.
                    SelezionaCliente(dgvRicerca.SelectedRows(0).Index)
                    ConfermaSelezionato()
                End If
                ConfermaRicerca = True
            Case Keys.Up
                ' Both arrow cases stop at the grid edges: Up on row 0 or Down on the last row
                ' leaves the selection where it is.
                If dgvRicerca.SelectedRows.Count > 0 AndAlso dgvRicerca.SelectedRows(0).Index > 0 Then
                    dgvRicerca.Rows(dgvRicerca.SelectedRows(0).Index - 1).Selected = True
                End If
                ConfermaRicerca = False
            Case Keys.Down
                If dgvRicerca.SelectedRows.Count > 0 AndAlso dgvRicerca.SelectedRows(0).Index < dgvRicerca.RowCount - 1 Then
                    dgvRicerca.Rows(dgvRicerca.SelectedRows(0).Index + 1).Selected = True
                End If
                ConfermaRicerca = False
        End Select
    End Function

    Private Sub DisegnaDataGridView()
        With dgvRicerca
            .RowCount = 0
            .RowTemplate.Height = 40
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
        End With
    End Sub

    ''' <summary>
    ''' strWhere takes precedence over id, and id is used only when strWhere is empty. For example,
    ''' searching "ros" adds a WHERE clause matching '%ros%' in nome, cognome, indirizzo or citta,
    ''' still limited to 20 rows.
    ''' </summary>
    Private Sub CaricaDataGridView(Optional ByVal strWhere As String = "", Optional ByVal id As String = "")
        Dim strSQL As String

        With dgvRicerca
            strSQL = "Select top 20 nome + ' ' + cognome as Cliente,Indirizzo,Citta,cod_cli as id from tblClienti"
            If Not String.IsNullOrEmpty(strWhere) Then
                strWhere = getStringaXSql(strWhere)
                strSQL &= " WHERE nome like '%" & strWhere & "%'  OR cognome like '%" & strWhere & "%'  OR indirizzo like '%" & strWhere & "%'  OR citta like '%" & strWhere & "%' "
            ElseIf Not String.IsNullOrEmpty(id) Then
                strSQL &= " WHERE cod_cli=" & id
            End If
            ' RICERCA
            Dim dtsRicerca As New DataSet
            bNotDatasetEof(dtsRicerca, strSQL, strConn, dgvRicerca)
            ' Column 3 holds cod_cli; it is hidden but still read by SelezionaCliente, so the
            ' column order in the SELECT must stay as it is.
            .Columns(3).Visible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' Because of "top 20", this count is at most 20 even when more clients match.
            lblTotRicerca.Text = .RowCount
        End With
    End Sub

    Private Sub frmRicercaCliente_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub frmRicercaCliente_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            annulla()
        End If
    End Sub

    Private Sub frmRicerca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

    Private Sub dgvRicerca_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRicerca.CellClick
        SelezionaCliente(e.RowIndex)
    End Sub
    Private Sub dgvRicerca_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRicerca.CellDoubleClick
        SelezionaCliente(e.RowIndex)
        ConfermaSelezionato()
    End Sub


    Private Sub SelezionaCliente(ByVal nR As Integer)
        ' A click on a header cell gives RowIndex -1 and must not be read as a row.
        If nR = -1 Then Exit Sub

        With dgvRicerca
            lblClienteSelezionato.Text = .Item(0, nR).Value.ToString
            ' The Tag, not the label text, is what ConfermaSelezionato returns, so it must always
            ' come from the id column of the same row.
            lblClienteSelezionato.Tag = .Item(3, nR).Value.ToString
        End With
    End Sub

    Private Sub btnSchedaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchedaCliente.Click
        If String.IsNullOrEmpty(lblClienteSelezionato.Tag) Then Exit Sub

        getFrmClienti(1, lblClienteSelezionato.Tag)
    End Sub

    Private Sub dgvRicerca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvRicerca.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only Enter is forwarded; the grid handles its own arrow keys, and the return value
            ' is not needed here.
            ConfermaRicerca(e)
        End If
    End Sub

    Private Sub btnRicercaArchivio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaArchivio.Click
        getFrmClienti(1, Nothing)
    End Sub

    Private Sub btnAggiornaClienti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaClienti.Click
        CaricaDataGridView("", "")
    End Sub

End Class
