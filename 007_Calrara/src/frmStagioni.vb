Imports System.Globalization

Friend Class frmStagioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The price code reads the rows of a tab in idstagione order as low, mid and high season
    ''' (calcolaPeriodoPrenotazione) and the 'stagionale' row as the whole season
    ''' (setDataStagionale), so a tab without seasons gets these four rows in this order.
    ''' </summary>
    Private ReadOnly STAGIONI() As String = {"Bassa stagione", "Media stagione", "Alta stagione", "stagionale"}

    Private Sub frmStagioni_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        Call impostaSfondo(Me)
        Call caricaStagioni()
    End Sub

    Friend Sub caricaStagioni()
        ' The same query runs again after seeding, so the grid always shows rows that carry their
        ' database ids.
        Dim sql As String = "Select * from tblStagioni where nTab=@p0 order by idstagione"
        Dim t As DataTable = EseguiQueryParametri(sql, nTabSelezionato)
        ' A tab with no rows is seeded with the four rows of STAGIONI, both periods empty and
        ' inactive. The rows are then read again so the grid gets the new idstagione values that
        ' salva needs for its WHERE.
        If t.Rows.Count = 0 Then
            For Each s As String In STAGIONI
                EseguiQueryParametri("INSERT INTO tblStagioni (descrizione, dal1, al1, dal2, al2, attiva1, attiva2, nTab) VALUES (@p0, '', '', '', '', false, false, @p1)", s, nTabSelezionato)
            Next
            t = EseguiQueryParametri(sql, nTabSelezionato)
        End If

        msStagioni.Rows.Clear()
        For Each r As DataRow In t.Rows
            ' Cell layout used by verificaDati and salva: 0 is the id, 1 the description, 2 to 4
            ' the first period (from, to, active), 5 to 7 the second period.
            msStagioni.Rows.Add(r("idstagione"), r("descrizione").ToString, r("dal1").ToString, r("al1").ToString, NotNull(r("attiva1"), False), r("dal2").ToString, r("al2").ToString, NotNull(r("attiva2"), False))
        Next
    End Sub

    ''' <summary>
    ''' "1/6" gives "01/06"; "" stays ""; anything that is no day of the year gives Nothing.
    ''' </summary>
    Private Function normalizzaData(ByVal s As Object) As String
        Dim testo As String = Trim(CStr(NotNull(s, "")))
        If testo = "" Then Return ""
        Dim d As Date
        ' A leap year, so that 29/02 is accepted.
        If Date.TryParseExact(testo & "/2000", "d/M/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d.ToString("dd/MM", CultureInfo.InvariantCulture)
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the reason for refusing, or "". An active period needs both of its dates.
    ''' </summary>
    Friend Function verificaDati() As String
        ' Commits the cell still being edited, so its typed value is the one checked and then
        ' saved.
        msStagioni.EndEdit()
        For Each r As DataGridViewRow In msStagioni.Rows
            For p As Integer = 0 To 1
                ' p = 0 reads cells 2, 3 and 4; p = 1 reads cells 5, 6 and 7.
                Dim dal As String = normalizzaData(r.Cells(2 + p * 3).Value)
                Dim al As String = normalizzaData(r.Cells(3 + p * 3).Value)
                ' Malformed dates are reported before missing ones, and an unreadable date blocks
                ' saving even in an inactive period.
                If dal Is Nothing Or al Is Nothing Then Return "Data non valida nel " & (p + 1) & "° periodo di '" & CStr(r.Cells(1).Value) & "': usare il formato gg/mm."
                ' An inactive period may keep empty or half-filled dates.
                If CBool(NotNull(r.Cells(4 + p * 3).Value, False)) And (dal = "" Or al = "") Then Return "Indicare le date del " & (p + 1) & "° periodo di '" & CStr(r.Cells(1).Value) & "' o disattivarlo."
            Next
        Next
        Return ""
    End Function

    Friend Function salva() As Boolean
        Dim msg As String = verificaDati()
        If msg <> "" Then
            MessageBox.Show(msg, "DATI NON VALIDI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Every row is rewritten with its normalised dates, which are never Nothing once
        ' verificaDati has passed.
        For Each r As DataGridViewRow In msStagioni.Rows
            EseguiQueryParametri("UPDATE tblStagioni SET dal1=@p0, al1=@p1, attiva1=@p2, dal2=@p3, al2=@p4, attiva2=@p5 WHERE idstagione=@p6 and nTab=@p7",
                                 normalizzaData(r.Cells(2).Value), normalizzaData(r.Cells(3).Value), CBool(NotNull(r.Cells(4).Value, False)),
                                 normalizzaData(r.Cells(5).Value), normalizzaData(r.Cells(6).Value), CBool(NotNull(r.Cells(7).Value, False)), CInt(r.Cells(0).Value), nTabSelezionato)
        Next
        ' Reloading shows the stored "dd/MM" form in place of what was typed.
        caricaStagioni()
        Return True
    End Function

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click
        Select Case DirectCast(eventSender, ToolStripItem).Tag
            Case "salva"
                If salva() Then MessageBox.Show("Periodi salvati.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "annulla"
                caricaStagioni()
            Case "chiudi"
                Close()
        End Select
    End Sub
End Class
