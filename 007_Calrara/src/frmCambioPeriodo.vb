' Runs a modal dialog that lets the caller pick a date range, a time range, or both. Visualizza
' shows or hides the two panels and seeds the private fields with the caller's values. It then
' blocks on ShowDialog and copies the fields back through its ByRef parameters. Only the confirm
' handler overwrites those fields and sets bCambiato, so a cancelled dialog hands back the values
' it received. The month combo, the shortcut buttons and the date pickers adjust each other
' through CambiaMese and ControlloDate.
Imports fgen

Public Class frmCambioPeriodo
    ''' <summary>
    ''' Working copies of the range. Visualizza seeds them and the confirm handler overwrites them,
    ''' so they equal the caller's input unless the user confirmed.
    ''' </summary>
    Dim pdt1 As Date
    Dim pdt2 As Date
    Dim pora1 As Date
    Dim pora2 As Date
    ''' <summary>
    ''' Becomes True only in cmdRicercaConferma_Click, after all values are stored. The close and
    ''' cancel handlers set it False.
    ''' </summary>
    Dim bCambiato As Boolean = False
    Private Sub frmCambioPeriodo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mdlGrafica.impostaSfondo(Me, "")
    End Sub
    Public Function Visualizza(ByRef dt1 As Date, ByRef dt2 As Date, Optional ByRef ora1 As String = "", Optional ByRef ora2 As String = "", Optional bData As Boolean = True, Optional bOra As Boolean = False) As Boolean
        ' 410 is the height with both panels shown. The height of each hidden panel is subtracted
        ' below.
        Me.Height = 410
        pdt1 = dt1
        pdt2 = dt2
        If bData Then

            CaricaComboMesi()

            cmdSceltaOperazione_0.Text = "Oggi " & vbCrLf & Date.Today
            cmdSceltaOperazione_2.Text = "Mese corrente " & vbCrLf & MonthName(Date.Today.Month).ToUpper
            cmdSceltaOperazione_1.Text = "Anno corrente " & vbCrLf & "01/01/" & Year(Date.Today) & vbCrLf & "31/12/" & Year(Date.Today)
        Else
            Me.Height = Me.Height - panData.Height
        End If
        If bOra Then
            ' When bOra is set, both strings must be accepted by CDate, or the call fails before
            ' the dialog opens.
            pora1 = CDate(ora1)
            pora2 = CDate(ora2)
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
        ' Blocks until one of the handlers calls Close. The fields below are read only after that.
        Me.ShowDialog()
        dt1 = pdt1
        dt2 = pdt2
        If bOra Then
            ' Times are reformatted on every return with bOra set, including after a cancel.
            ora1 = FormattaInOreMinuti(CStr(pora1), Nothing)
            ora2 = FormattaInOreMinuti(CStr(pora2), Nothing)
        End If

        Return bCambiato
    End Function

    Private Sub CaricaComboMesi()
        With cmbMese
            .Items.Clear()

            ' The blank entry at index 0 means "no specific month", so index i is month i.
            ' CambiaMese and ImpostaMeseCorrente rely on this mapping.
            .Items.Add(String.Empty)
            For i As Integer = 1 To 12
                .Items.Add(MonthName(i).ToUpper)
            Next
        End With


    End Sub
    Private Sub cmdRicercaConferma_Click(sender As Object, e As EventArgs) Handles cmdRicercaConferma.Click
        If panData.Visible Then
            'Controllo che la data di inizio non sia successiva alla data di fine
            If ConvertiDataOra(CStr(dtPeriodo_0.Value)) > ConvertiDataOra(CStr(dtPeriodo_1.Value)) Then
                MessageBox.Show("La data di inizio periodo è successiva alla data di fine periodo." & vbCrLf & _
                                "Verificare le date selezionate e riprovare.", "ERRORE DATE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            pdt1 = dtPeriodo_0.Value
            pdt2 = dtPeriodo_1.Value
        End If
        If panOra.Visible Then
            pora1 = CDate(lblDalle.Text)
            pora2 = CDate(lblAlle.Text)
        End If
        bCambiato = True

        Me.Close()
    End Sub

    Private Sub cmdRicercaOrario_Click(sender As Object, e As EventArgs) Handles cmdRicercaOrario.Click
        Dim Ora1 As String = lblDalle.Text
        Dim Ora2 As String = lblAlle.Text

        My.Forms.frmSceltaOrario.visualizzaXCambioOrario(Ora1, Ora2)

        ' The labels change only if both strings are non-empty after the time chooser returns.
        If Ora1 <> "" And Ora2 <> "" Then
            lblDalle.Text = FormattaInOreMinuti(Ora1, Nothing)
            lblAlle.Text = FormattaInOreMinuti(Ora2, Nothing)
        End If
    End Sub

    Private Sub btnRicercaAnnulla_Click(sender As Object, e As EventArgs) Handles btnRicercaAnnulla.Click
        bCambiato = False
        Me.Close()
    End Sub

    Private Sub lblChiudiSituazione_Click(sender As Object, e As EventArgs) Handles lblChiudiSituazione.Click
        bCambiato = False
        Me.Close()
    End Sub

    Private Sub cmdSceltaOperazione_0_Click(sender As Object, e As EventArgs) Handles cmdSceltaOperazione_0.Click
        ' Setting the combo can fire CambiaMese first. setDataOggi then sets the pickers last.
        ImpostaMeseCorrente()
        setDataOggi(dtPeriodo_0, dtPeriodo_1)
    End Sub

    Private Sub cmdSceltaOperazione_1_Click(sender As Object, e As EventArgs) Handles cmdSceltaOperazione_1.Click
        ' Index 0 makes CambiaMese do nothing, so only setDataStagionale sets the range.
        cmbMese.SelectedIndex = 0
        setDataStagionale(dtPeriodo_0, dtPeriodo_1, False, "", 0)
    End Sub

    Private Sub cmdSceltaOra_Click(sender As Object, e As EventArgs) Handles cmdSceltaOra.Click
        impostaOraCorrente()
    End Sub

    Private Sub impostaOraCorrente()
        lblDalle.Text = FormattaInOreMinuti(CStr(Now), Nothing)
        lblAlle.Text = FormattaInOreMinuti(CStr(Now), Nothing)
    End Sub

    Private Sub cmbMese_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMese.SelectedIndexChanged
        CambiaMese()
    End Sub
    Private Sub CambiaMese()
        'Se l'utente ha selezionato il mese specifico
        Dim selMese As Integer
        If cmbMese.SelectedIndex > 0 Then
            selMese = cmbMese.SelectedIndex
            ' Builds day/month/year strings. For example, with index 2 in a leap year, DaysInMonth
            ' returns 29, so the range runs from 1/2 to 29/2 of the start picker's year.
            dtPeriodo_0.Value = ConvertiDataOra("1/" & selMese & "/" & Year(dtPeriodo_0.Value))
            dtPeriodo_1.Value = ConvertiDataOra(Date.DaysInMonth(Year(dtPeriodo_0.Value), selMese) & "/" & selMese & "/" & Year(dtPeriodo_0.Value))
        End If

    End Sub

    Private Sub cmdSceltaOperazione_2_Click(sender As Object, e As EventArgs) Handles cmdSceltaOperazione_2.Click
        ImpostaMeseCorrente()

        ' Called explicitly because setting SelectedIndex to the index already selected raises no
        ' change event.
        CambiaMese()
    End Sub
    Private Sub ImpostaMeseCorrente()
        cmbMese.SelectedIndex = Month(Date.Today)
    End Sub

    Private Sub dtPeriodo_0_CloseUp(sender As Object, e As EventArgs) Handles dtPeriodo_0.CloseUp
        ControlloDate()
    End Sub

    Private Sub dtPeriodo_1_CloseUp(sender As Object, e As EventArgs) Handles dtPeriodo_1.CloseUp
        ControlloDate()
    End Sub

    Private Sub ControlloDate()
        ' Only the month numbers are compared, not the years. When they differ, the combo is reset
        ' to blank.
        If dtPeriodo_0.Value.Month = dtPeriodo_1.Value.Month Then
        Else
            cmbMese.SelectedIndex = 0
        End If
    End Sub
End Class
