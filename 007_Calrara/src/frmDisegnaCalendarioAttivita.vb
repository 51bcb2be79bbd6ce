''' <summary>
''' Lays out the week of activities of each room: a row of tblCalendarioValidita gives a room
''' (idsala) one calendar of frmCalendarioAttivita from dal to al, both included, which is what
''' frmMainAttività and the entry checks read. The lower grid draws the chosen calendar's week,
''' one column a day from Monday (giorno 1).
''' </summary>
Friend Class frmDisegnaCalendarioAttivita

    ''' <summary>
    ''' Drawing the empty week before anything else gives msSettimana its seven headed day columns
    ''' while no calendar is chosen; selecting the first room last lets cmbSale's selection change
    ''' fill the period grid through caricaValidita.
    ''' </summary>
    Private Sub frmDisegnaCalendarioAttivita_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
        ImpostaPermessiUtenteGriglia(dgvValidita, False, False, False, True, False, False, True)
        disegnaSettimana("")
        dtDal.Value = Today
        dtAl.Value = Today
        CaricaComboDaQuery(cmbCalendario, "Select id,descrizione from tblCalendari where nTab=@p0 order by descrizione", nTabSelezionato)
        CaricaComboDaQuery(cmbSale, "Select id,descrizione from tblSale where nTab=@p0 order by descrizione", nTabSelezionato)
        If cmbSale.Items.Count > 0 Then cmbSale.SelectedIndex = 0
    End Sub

    Private Function getIdSala() As String
        ' With no room chosen this gives "", which caricaValidita and salva test for before
        ' converting it with CInt.
        If cmbSale.SelectedIndex < 0 Then Return ""
        Return cmbSale.ItemData(cmbSale.SelectedIndex)
    End Function

    ''' <summary>The periods of the chosen room, with their calendars, in date order.</summary>
    Private Sub caricaValidita()
        dgvValidita.Rows.Clear()
        If getIdSala() = "" Then Exit Sub
        ' The dates go into the grid as short date text, and dgvValidita_CellClick and elimina
        ' read them back with CDate, so they depend on the same culture for both steps; nTab keeps
        ' out periods of other tabs.
        For Each r As DataRow In EseguiQueryParametri("SELECT tblCalendarioValidita.idcalendario, tblCalendari.descrizione, dal, al FROM tblCalendarioValidita INNER JOIN tblCalendari ON tblCalendari.id = tblCalendarioValidita.idcalendario WHERE idsala=@p0 AND tblCalendarioValidita.nTab=@p1 ORDER BY dal", CInt(getIdSala()), nTabSelezionato).Rows
            dgvValidita.Rows.Add(r("idcalendario"), r("descrizione"), CDate(r("dal")).ToShortDateString, CDate(r("al")).ToShortDateString)
        Next
        dgvValidita.ClearSelection()
    End Sub

    ''' <summary>One column a day; each cell holds "daora - aora" and the activity, in time order.</summary>
    Private Sub disegnaSettimana(idCalendario As String)
        With msSettimana
            .SuspendLayout()
            .Rows.Clear()
            ' The grid always has seven columns, even for an empty calendar, so the headers and
            ' print layout stay fixed.
            .ColumnCount = 7
            .RowTemplate.Height = GRID_ROW_HEIGHT
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            For g As Integer = 1 To 7
                ' WeekdayName counted from Monday maps column 0 to Monday and column 6 to Sunday,
                ' matching giorno 1 to 7 less one.
                .Columns(g - 1).HeaderText = UCase(WeekdayName(g, False, FirstDayOfWeek.Monday))
            Next
            ImpostaPermessiUtenteGriglia(msSettimana, False, False, False, True, False, False, True)
            If idCalendario <> "" Then
                ' righe(g) is the next free row of day column g, so each day fills its column
                ' downward on its own. Example: two Monday activities and one Tuesday activity put
                ' Monday in rows 0 and 1 and Tuesday in row 0.
                Dim righe(6) As Integer
                For Each r As DataRow In EseguiQueryParametri("SELECT giorno, daora, aora, tblAttivita.descrizione FROM tblCalendarioAttivita INNER JOIN tblAttivita ON tblAttivita.id = tblCalendarioAttivita.idattivita WHERE idcalendario=@p0 AND tblCalendarioAttivita.nTab=@p1 ORDER BY daora", CInt(idCalendario), nTabSelezionato).Rows
                    Dim g As Integer = CInt(r("giorno")) - 1
                    ' A giorno outside 1 to 7 has no column and would index past righe, so that
                    ' activity is not drawn.
                    If g < 0 OrElse g > 6 Then Continue For
                    ' A row is added only when a day has filled every existing row, so the grid
                    ' ends as tall as the busiest day.
                    If righe(g) = .RowCount Then .Rows.Add()
                    .Item(g, righe(g)).Value = r("daora").ToString & " - " & r("aora").ToString & vbNewLine & r("descrizione").ToString
                    righe(g) += 1
                Next
            End If
            .ClearSelection()
            .ResumeLayout()
        End With
    End Sub

    Private Sub cmbSale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSale.SelectedIndexChanged
        caricaValidita()
    End Sub

    Private Sub cmbCalendario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCalendario.SelectedIndexChanged
        ' A cleared combo (index -1) leaves the last drawn week on screen.
        If cmbCalendario.SelectedIndex >= 0 Then disegnaSettimana(cmbCalendario.ItemData(cmbCalendario.SelectedIndex))
    End Sub

    Private Sub dgvValidita_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvValidita.CellClick
        ' A click on the column header gives row index -1, which has no period to load.
        If e.RowIndex = -1 Then Exit Sub
        With dgvValidita.Rows(e.RowIndex)
            ' Changing the combo's selection also redraws that calendar's week through
            ' cmbCalendario_SelectedIndexChanged, and the loaded dates feed the next salva or
            ' print.
            cmbCalendario.SelectedIndex = cmbCalendario.getIndexFromItemData(.Cells(0).Value.ToString)
            dtDal.Value = CDate(.Cells(2).Value)
            dtAl.Value = CDate(.Cells(3).Value)
        End With
    End Sub

    Private Sub Toolbar1_ButtonClick(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click
        Select Case DirectCast(sender, ToolStripItem).Tag
            Case "salva"
                salva()
            Case "elimina"
                elimina()
            Case "stampa"
                ' The print title and subtitle are taken from the current combos and date pickers,
                ' not from the grid row last clicked.
                StampaGriglia(msSettimana, "CALENDARIO: " & cmbCalendario.Text, "Sala: " & cmbSale.Text & " - dal " & dtDal.Value.ToShortDateString & " al " & dtAl.Value.ToShortDateString, True, True, True)
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    ''' <summary>Gives the chosen room the chosen calendar from dtDal to dtAl.</summary>
    Private Sub salva()
        If getIdSala() = "" OrElse cmbCalendario.SelectedIndex < 0 Then
            MsgBox("Selezionare la sala e il calendario da associare", MsgBoxStyle.Exclamation, "DATI NON INSERITI CORRETTAMENTE")
            Exit Sub
        End If
        ' Nothing is written when verificaDate rejects the dtDal and dtAl pair.
        If Not verificaDate(dtDal.Value.ToShortDateString, dtAl.Value.ToShortDateString, True) Then Exit Sub
        apriConnessione("Select * from tblCalendarioValidita")
        rs.AddNew()
        rs.Fields("idcalendario").Value = CInt(cmbCalendario.ItemData(cmbCalendario.SelectedIndex))
        rs.Fields("idsala").Value = CInt(getIdSala())
        ' Taking .Date drops the time of day, so dal and al hold whole days.
        rs.Fields("dal").Value = dtDal.Value.Date
        rs.Fields("al").Value = dtAl.Value.Date
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Update()
        chiudiConnessione()
        caricaValidita()
    End Sub

    Private Sub elimina()
        If dgvValidita.CurrentRow Is Nothing Then Exit Sub
        With dgvValidita.CurrentRow
            If MsgBox("Eliminare il calendario '" & .Cells(1).Value & "' dal " & .Cells(2).Value & " al " & .Cells(3).Value & " per la sala selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' The grid holds no key for the row, so the period is matched on all its fields; two
            ' identical periods of the same room are deleted together.
            EseguiQueryParametri("DELETE FROM tblCalendarioValidita WHERE idcalendario=@p0 AND idsala=@p1 AND dal=@p2 AND al=@p3 AND nTab=@p4",
                                 CInt(.Cells(0).Value), CInt(getIdSala()), CDate(.Cells(2).Value), CDate(.Cells(3).Value), nTabSelezionato)
        End With
        ' Reloading keeps the grid in step with tblCalendarioValidita after the delete.
        caricaValidita()
    End Sub

End Class
