Imports ADODB.OleDb

''' <summary>
''' The enrolments of the current nTab whose period overlaps dtDal..dtAl; with activities checked,
''' only those holding one of them. frmMain keeps this form open as a tab without its close button
''' (_Toolbar1_Button8).
''' </summary>
Friend Class frmElencoIscrizioni

    Private Sub frmElencoIscrizioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

    ''' <summary>Opens on the enrolments running today.</summary>
    Public Sub visualizza()
        dtDal.Value = Today
        dtAl.Value = Today
        CaricaLstAttivita()
        carica()
    End Sub

    ''' <summary>The activities of the current nTab; each item's Tag holds its id.</summary>
    Public Sub CaricaLstAttivita()
        VisualizzaElenco(lstAttivita, "Select id,descrizione from tblAttivita where nTab=" & nTabSelezionato & " order by descrizione", "descrizione", "", "", "id")
    End Sub

    ''' <summary>Runs sql with @p0, @p1… bound in order to valori; leggi gets each row, or nothing is read.</summary>
    Private Sub Esegui(sql As String, leggi As Action(Of OleDbDataReader), ParamArray valori() As Object)
        Dim cnx As New OleDbConnection(strConn)
        cnx.Open()
        Try
            Dim cmd As New OleDbCommand(sql, cnx)
            For i As Integer = 0 To valori.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            If leggi Is Nothing Then
                cmd.ExecuteNonQuery()
            Else
                Dim r As OleDbDataReader = cmd.ExecuteReader()
                While r.Read()
                    leggi(r)
                End While
            End If
        Finally
            cnx.Close()
        End Try
    End Sub

    Private Sub disegnaGriglia()
        With msIscrizioni
            .Rows.Clear()
            .RowTemplate.Height = GRID_ROW_HEIGHT
            .ColumnCount = 9
            Dim titoli() As String = {"id", "cod_cli", "Cliente", "Iscrizione", "Dal", "Al", "Attività", "Totale €", "Saldato"}
            For i As Integer = 0 To titoli.Length - 1
                .Columns(i).HeaderText = titoli(i)
            Next
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ImpostaPermessiUtenteGriglia(msIscrizioni, False, False, True, True, False, False, True)
        End With
    End Sub

    ''' <summary>"-0;-3;" becomes "QUOTA ISCRIZIONE - Yoga", with the names of lstAttivita.</summary>
    Private Function descriviAttivita(idattivita As String) As String
        Dim nomi As New List(Of String)
        For Each voce As String In idattivita.Split(";"c)
            If voce = "" Then Continue For
            Dim id As String = Mid(voce, 2)
            If id = "0" Then
                nomi.Add("QUOTA ISCRIZIONE")
            Else
                For Each it As ListViewItem In lstAttivita.Items
                    If it.Tag = id Then nomi.Add(it.Text)
                Next
            End If
        Next
        Return String.Join(" - ", nomi)
    End Function

    Public Sub carica()
        disegnaGriglia()
        Dim valori As New List(Of Object) From {nTabSelezionato, dtAl.Value.Date, dtDal.Value.Date}
        Dim sql As String = "SELECT tblIscrizioni.*, tblClienti.cognome + ' ' + tblClienti.nome AS nominativo FROM tblIscrizioni INNER JOIN tblClienti ON tblIscrizioni.cod_cli = tblClienti.cod_cli WHERE tblIscrizioni.nTab=@p0 AND dal<=@p1 AND al>=@p2"
        Dim filtro As String = ""
        For Each it As ListViewItem In lstAttivita.CheckedItems
            filtro &= IIf(filtro = "", "", " OR ") & "InStr(1,tblIscrizioni.idattivita,@p" & valori.Count & ")<>0"
            valori.Add("-" & it.Tag & ";")
        Next
        If filtro <> "" Then sql &= " AND (" & filtro & ")"
        Esegui(sql & " ORDER BY dataiscrizione DESC, dal DESC", Sub(r)
                                                                   msIscrizioni.Rows.Add(r("id"), r("cod_cli"), r("nominativo"), getFormatoData(r("dataiscrizione")), getFormatoData(r("dal")), getFormatoData(r("al")),
                                                                                         descriviAttivita(r("idattivita").ToString), FormattaInEuro(r("totale").ToString), IIf(r("saldato") Is DBNull.Value OrElse Not CBool(r("saldato")), "NO", "SI"))
                                                               End Sub, valori.ToArray())
        msIscrizioni.ClearSelection()
    End Sub

    Private Sub Toolbar1_ButtonClick(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click, _Toolbar1_Button8.Click
        Select Case DirectCast(sender, ToolStripItem).Tag
            Case "cerca"
                carica()
            Case "nuovo"
                frmMain.AvviaForm(frmIscrizioni.Name)
            Case "apri"
                apri()
            Case "elimina"
                elimina()
            Case "acconti"
                If msIscrizioni.CurrentRow Is Nothing Then Exit Sub
                getAccontiCliente(msIscrizioni.CurrentRow.Cells(0).Value, msIscrizioni.CurrentRow.Cells(1).Value, tipoMovimenti.ISCRIZIONE_ATTIVITA, nTabSelezionato)
                carica()
            Case "movimenti"
                If msIscrizioni.CurrentRow Is Nothing Then Exit Sub
                getMovimentiCliente(msIscrizioni.CurrentRow.Cells(1).Value, nTabSelezionato)
            Case "stampa"
                StampaGriglia(msIscrizioni, "ELENCO ISCRIZIONI", "Gestione: " & strTabSelezionato & " - dal " & dtDal.Value.ToShortDateString & " al " & dtAl.Value.ToShortDateString, True, True, True)
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    Private Sub apri()
        If msIscrizioni.CurrentRow Is Nothing Then Exit Sub
        Dim id As Integer = msIscrizioni.CurrentRow.Cells(0).Value
        frmMain.AvviaForm(frmIscrizioni.Name)
        frmIscrizioni.visualizza(id)
    End Sub

    Private Sub msIscrizioni_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles msIscrizioni.CellDoubleClick
        If e.RowIndex >= 0 Then apri()
    End Sub

    ''' <summary>The enrolment goes with its total and today's entry permissions (type 13).</summary>
    Private Sub elimina()
        If msIscrizioni.CurrentRow Is Nothing Then Exit Sub
        Dim id As Integer = msIscrizioni.CurrentRow.Cells(0).Value
        If MessageBox.Show("Eliminare l'iscrizione di '" & msIscrizioni.CurrentRow.Cells(2).Value & "'?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Esegui("DELETE FROM tblIscrizioni WHERE id=@p0 AND nTab=@p1", Nothing, id, nTabSelezionato)
        Esegui("DELETE FROM tblTotali WHERE idpren=@p0 AND ntipo=@p1 AND nTab=@p2", Nothing, id, tipoMovimenti.ISCRIZIONE_ATTIVITA, nTabSelezionato)
        Esegui("DELETE FROM tblIngressiGiornalieri WHERE idpren=@p0 AND tipopren=@p1", Nothing, id, tipoMovimenti.ISCRIZIONE_ATTIVITA)
        carica()
    End Sub

End Class
