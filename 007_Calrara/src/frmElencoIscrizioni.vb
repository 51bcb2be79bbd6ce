''' <summary>
''' The enrolments of the current nTab whose period overlaps dtDal..dtAl; with activities checked,
''' only those holding one of them. frmMain keeps this form open as a tab without its close button
''' (_Toolbar1_Button8).
''' </summary>
Friend Class frmElencoIscrizioni

    ''' <summary>
    ''' Sets the form's background through impostaSfondo; the grid and the activity list are not
    ''' filled until visualizza or carica runs.
    ''' </summary>
    Private Sub frmElencoIscrizioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
    End Sub

    ''' <summary>Opens on the enrolments running today.</summary>
    Public Sub visualizza()
        ' With dtDal and dtAl both set to today, the overlap test in carica (dal<=dtAl and
        ' al>=dtDal) keeps only enrolments whose period contains today.
        dtDal.Value = Today
        dtAl.Value = Today
        carica()
    End Sub

    ''' <summary>The activities of the current nTab; each item's Tag holds its id. The ticked ids stay ticked.</summary>
    Public Sub CaricaLstAttivita()
        ' The string starts with ";" so each id sits between separators. With 3 and 13 ticked it
        ' becomes ";3;13;". The test for ";3;" then cannot match 13 or 31.
        Dim spuntati As String = ";"
        For Each it As ListViewItem In lstAttivita.CheckedItems
            spuntati &= it.Tag & ";"
        Next
        ' The ticks are collected before the list is cleared. An activity removed since the last
        ' load is no longer listed, so its tick is lost.
        lstAttivita.Items.Clear()
        For Each r As DataRow In EseguiQueryParametri("Select id,descrizione from tblAttivita where nTab=@p0 order by descrizione", nTabSelezionato).Rows
            With lstAttivita.Items.Add(r("descrizione").ToString)
                .Tag = r("id").ToString
                .Checked = spuntati.Contains(";" & .Tag & ";")
            End With
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns on each load. The order of the titles must match the values
    ''' passed to Rows.Add in carica, and the hidden columns 0 (id) and 1 (cod_cli) are read by
    ''' apri, elimina and the acconti/movimenti buttons.
    ''' </summary>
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
        ' Each "-id;" item is split on ";", and the empty piece after the last ";" is skipped.
        ' "-0;-3;" gives "-0", "-3" and "", so the ids are "0" and "3". An id with no item in
        ' lstAttivita adds no name.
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

    ''' <summary>Cerca: the activities are read again first, so those added since are named and offered.</summary>
    Public Sub carica()
        ' The activities are loaded first so that descriviAttivita finds their names and the
        ' filter below reads the current ticks.
        CaricaLstAttivita()
        disegnaGriglia()
        ' The parameter order is @p0 nTab, @p1 dtAl, @p2 dtDal. With a search from the 1st to the
        ' 10th, a period from the 5th to the 20th passes (5<=10 and 20>=1).
        Dim valori As New List(Of Object) From {nTabSelezionato, dtAl.Value.Date, dtDal.Value.Date}
        Dim sql As String = "SELECT tblIscrizioni.*, tblClienti.cognome + ' ' + tblClienti.nome AS nominativo FROM tblIscrizioni INNER JOIN tblClienti ON tblIscrizioni.cod_cli = tblClienti.cod_cli WHERE tblIscrizioni.nTab=@p0 AND dal<=@p1 AND al>=@p2"
        Dim filtro As String = ""
        For Each it As ListViewItem In lstAttivita.CheckedItems
            ' Each ticked activity gets the next free parameter, numbered by valori.Count before
            ' it is added: the first is @p3, the second @p4. The searched text "-id;" keeps "-1;"
            ' from matching "-11;".
            filtro &= IIf(filtro = "", "", " OR ") & "InStr(1,tblIscrizioni.idattivita,@p" & valori.Count & ")<>0"
            valori.Add("-" & it.Tag & ";")
        Next
        ' The parentheses keep the ORs of the activities from loosening the AND conditions on nTab
        ' and dates.
        If filtro <> "" Then sql &= " AND (" & filtro & ")"
        For Each r As DataRow In EseguiQueryParametri(sql & " ORDER BY dataiscrizione DESC, dal DESC", valori.ToArray()).Rows
            ' A NULL saldato is shown as "NO".
            msIscrizioni.Rows.Add(r("id"), r("cod_cli"), r("nominativo"), getFormatoData(r("dataiscrizione")), getFormatoData(r("dal")), getFormatoData(r("al")),
                                  descriviAttivita(r("idattivita").ToString), FormattaInEuro(r("totale").ToString), IIf(r("saldato") Is DBNull.Value OrElse Not CBool(r("saldato")), "NO", "SI"))
        Next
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
                ' Passes the enrolment id (cell 0) and the customer code (cell 1). The list is
                ' then reloaded so that a change in the payment shows.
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
        ' The id is read before frmIscrizioni is started, while CurrentRow still refers to this
        ' grid.
        Dim id As Integer = msIscrizioni.CurrentRow.Cells(0).Value
        frmMain.AvviaForm(frmIscrizioni.Name)
        frmIscrizioni.visualizza(id)
    End Sub

    Private Sub msIscrizioni_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles msIscrizioni.CellDoubleClick
        ' A RowIndex of -1 is the header row, which opens nothing.
        If e.RowIndex >= 0 Then apri()
    End Sub

    ''' <summary>The enrolment goes with its total and today's entry permissions (type 13).</summary>
    Private Sub elimina()
        If msIscrizioni.CurrentRow Is Nothing Then Exit Sub
        Dim id As Integer = msIscrizioni.CurrentRow.Cells(0).Value
        If MessageBox.Show("Eliminare l'iscrizione di '" & msIscrizioni.CurrentRow.Cells(2).Value & "'?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' The enrolment is removed first, then its total (same id as idpren, ntipo
        ' ISCRIZIONE_ATTIVITA) and the daily entries tied to it. The list is reloaded at the end.
        EseguiQueryParametri("DELETE FROM tblIscrizioni WHERE id=@p0 AND nTab=@p1", id, nTabSelezionato)
        EseguiQueryParametri("DELETE FROM tblTotali WHERE idpren=@p0 AND ntipo=@p1 AND nTab=@p2", id, tipoMovimenti.ISCRIZIONE_ATTIVITA, nTabSelezionato)
        EseguiQueryParametri("DELETE FROM tblIngressiGiornalieri WHERE idpren=@p0 AND tipopren=@p1", id, tipoMovimenti.ISCRIZIONE_ATTIVITA)
        carica()
    End Sub

End Class
