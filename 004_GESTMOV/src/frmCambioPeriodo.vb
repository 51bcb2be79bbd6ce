' A modal dialog lets the user pick a date range, a time range or both, and returns them through
' the ByRef arguments of Visualizza. Visualizza copies the incoming values into private fields and
' controls, hides any unused panel, then blocks on ShowDialog. Only the confirm handler overwrites
' those fields, and Visualizza copies them back to the caller after the dialog closes. The month
' combo, the quick-pick buttons and the two date pickers keep each other in step through
' SelectedIndexChanged and CloseUp.
Imports fgen

Public Class frmCambioPeriodo

    ''' <summary>
    ''' Working copies of the caller's values; they keep their incoming values unless the confirm
    ''' handler overwrites them.
    ''' </summary>
    Private pdt1 As DateTime, pdt2 As DateTime
    Private pora1 As DateTime, pora2 As DateTime

    ''' <summary>
    ''' True only when the dialog was closed through confirmation; every other exit path resets it
    ''' to False.
    ''' </summary>
    Dim bCambiato As Boolean = False


    Private Sub frmCambioPeriodo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        impostaSfondo(Me, "")
    End Sub


    ''' <summary>
    ''' Returns bCambiato. On cancel the fields still hold the values passed in, so the caller gets
    ''' its own dates back, while times are still passed back through FormattaInOreMinuti.
    ''' </summary>
    Public Function Visualizza(ByRef dt1 As DateTime, ByRef dt2 As DateTime, ByRef ora1 As String, ByRef ora2 As String, ByVal bData As Boolean, ByVal bOra As Boolean) As Boolean
        Me.Height = 410
        bCambiato = False

        If bData Then
            pdt1 = dt1
            pdt2 = dt2

            CaricaComboMesi()

            cmdSceltaOperazione_0.Text = "Oggi " & vbNewLine & DateTime.Today
            cmdSceltaOperazione_2.Text = "Mese corrente " & vbNewLine & MonthName(DateTime.Today.Month).ToUpper
            cmdSceltaOperazione_1.Text = "Anno corrente " & vbNewLine & "01/01/" & Year(DateTime.Today) & vbNewLine & "31/12/" & Year(DateTime.Today)
        Else
            ' Height starts from the full 410 on each call, so removing the hidden panels' heights
            ' gives the right size.
            Me.Height = Me.Height - panData.Height
        End If

        If bOra Then
            pora1 = ora1
            pora2 = ora2
        Else
            Me.Height = Me.Height - panOra.Height
        End If

        panData.Visible = bData
        panOra.Visible = bOra
        dtPeriodo_0.Value = dt1
        dtPeriodo_1.Value = dt2
        lblDalle.Text = ora1
        lblAlle.Text = ora2
        Me.BringToFront()
        ' Blocks until one of the handlers calls Close; the copy-back below runs only afterwards.
        Me.ShowDialog()

        If bData Then
            dt1 = pdt1
            dt2 = pdt2
        End If
        If bOra Then
            ora1 = FormattaInOreMinuti(pora1, Nothing)
            ora2 = FormattaInOreMinuti(pora2, Nothing)
        End If

        Return bCambiato
    End Function

    Private Sub CaricaComboMesi()
        Dim i As Integer

        With cmbMese
            .Items.Clear()
            ' The blank entry at index 0 means no month, so index i corresponds to month i, which
            ' CambiaMese and ImpostaMeseCorrente rely on.
            .Items.Add(String.Empty)
            For i = 1 To 12
                .Items.Add(MonthName(i).ToUpper)
            Next
        End With
    End Sub

    Private Sub cmdRicercaConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaConferma.Click

        If panData.Visible Then
            ' When the start date is after the end date, it leaves without closing, so the user
            ' can correct the dates.
            If dtPeriodo_0.Value > dtPeriodo_1.Value Then
                MessageBox.Show("La data di inizio periodo è successiva alla data di fine periodo." & vbNewLine _
                                & "Verificare le date selezionate e riprovare.", "ERRORE DATE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            pdt1 = dtPeriodo_0.Value
            pdt2 = dtPeriodo_1.Value
        End If
        If panOra.Visible Then
            pora1 = lblDalle.Text
            pora2 = lblAlle.Text
        End If

        bCambiato = True
        Me.Close()
    End Sub

    Private Sub cmdRicercaOrario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaOrario.Click
        Dim ora1 As String, ora2 As String
        Dim frmF As frmSceltaOrario

        ora1 = lblDalle.Text
        ora2 = lblAlle.Text
        frmF = New frmSceltaOrario()
        frmF.visualizzaXCambioOrario(ora1, ora2)

        ' The labels are replaced only if both strings are non-empty after the time dialog
        ' returns.
        If ora1 <> "" And ora2 <> "" Then
            lblDalle.Text = FormattaInOreMinuti(ora1, Nothing)
            lblAlle.Text = FormattaInOreMinuti(ora2, Nothing)
        End If

    End Sub

    Private Sub btnRicercaAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaAnnulla.Click
        bCambiato = False
        Me.Close()
    End Sub

    Private Sub lblChiudiSituazione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblChiudiSituazione.Click
        bCambiato = False
        Me.Close()
    End Sub


    Private Sub cmdSceltaOperazione_0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaOperazione_0.Click
        ' Setting the combo raises SelectedIndexChanged, which rewrites the pickers to the whole
        ' month; calling setDataOggi afterwards lets its values win.
        ImpostaMeseCorrente()
        setDataOggi(dtPeriodo_0, dtPeriodo_1)
    End Sub

    Private Sub cmdSceltaOperazione_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaOperazione_1.Click
        ' Index 0 makes CambiaMese exit early, so only setDataStagionale sets the pickers.
        cmbMese.SelectedIndex = 0
        setDataStagionale(dtPeriodo_0, dtPeriodo_1)
    End Sub


    Private Sub cmdSceltaOra_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaOra.Click
        impostaOraCorrente()
    End Sub

    Private Sub impostaOraCorrente()
        lblDalle.Text = FormattaInOreMinuti(CStr(Now), Nothing)
        lblAlle.Text = FormattaInOreMinuti(CStr(Now), Nothing)
    End Sub

    Private Sub cmbMese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMese.SelectedIndexChanged
        CambiaMese()
    End Sub

    Private Sub CambiaMese()
        Dim iMese As Integer

        ' Covers the blank entry and no selection (-1).
        If cmbMese.SelectedIndex <= 0 Then
            Exit Sub
        End If

        iMese = cmbMese.SelectedIndex
        ' For example, index 2 with a 2024 start date builds "1/2/2024", and the end becomes
        ' "29/2/2024" from DaysInMonth(2024, 2). Both strings are day-first and are parsed by
        ' CDate.
        dtPeriodo_0.Value = CDate("1/" & iMese & "/" & Year(dtPeriodo_0.Value))
        dtPeriodo_1.Value = CDate(System.DateTime.DaysInMonth(Year(dtPeriodo_0.Value), iMese) & "/" & iMese & "/" & Year(dtPeriodo_0.Value))

    End Sub

    Private Sub cmdSceltaOperazione_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaOperazione_2.Click
        ImpostaMeseCorrente()
        ' Needed when the combo already shows the current month, because then no
        ' SelectedIndexChanged fires.
        CambiaMese()
    End Sub

    Private Sub ImpostaMeseCorrente()
        cmbMese.SelectedIndex = DateAndTime.Month(DateTime.Today)
    End Sub

    Private Sub dtPeriodo_0_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles dtPeriodo_0.CloseUp
        ControlloDate()
    End Sub


    Private Sub dtPeriodo_1_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles dtPeriodo_1.CloseUp
        ControlloDate()
    End Sub

    Private Sub ControlloDate()
        Dim iMesePeriodo_0 As Integer

        iMesePeriodo_0 = dtPeriodo_0.Value.Month
        ' Only months are compared, so a range from January of one year to January of the next
        ' keeps the combo selection.
        If iMesePeriodo_0 = dtPeriodo_1.Value.Month Then Exit Sub

        cmbMese.SelectedIndex = 0
    End Sub
End Class
