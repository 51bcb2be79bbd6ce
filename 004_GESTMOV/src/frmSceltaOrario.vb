' Runs a modal keypad dialog with four modes: a time range within a band of allowed hours, a
' discount, a quantity, and a single time. Each public entry method picks its mode through
' RendiFrameVisibile, fills the combos and labels, and calls ShowDialog. It then returns what the
' confirm or cancel handler left in tmpOra, tmpFascia and tmpOre. Every numeric button goes to
' ClickNumero, which branches on nOperazione. indiceCorrente chooses which of the four time combos
' receives digits. tmpDa1, tmpA1, tmpDa2 and tmpA2 hold the band limits that validation checks
' against.
Imports fgen.mdlGrafica
Imports GEST_MOV.mdlPublic

Friend Class frmSceltaOrario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 to 3 of the time combo that receives keypad digits, in the order start hour, start
    ''' minute, end hour, end minute.
    ''' </summary>
    Private indiceCorrente As Int16
    ''' <summary>
    ''' The meaning depends on the mode. In range mode tmpOra first holds the booking unit in hours
    ''' and is replaced by the start time on confirm. In the other modes it holds the confirmed
    ''' value.
    ''' </summary>
    Private tmpOra, tmpFascia, tmpOre As String

    Private nOperazione As opCorrente

    Private Enum opCorrente
        orario = 0
        sconto = 1
        quantita = 2
        ora = 3
    End Enum

    Private Enum operazioneFascia
        soloOra = 0
        soloFascia = 1
        oraEfascia = 2
        cambioOra = 3
    End Enum
    ''' <summary>
    ''' Chooses whether the band limits are enforced in controllaInserimentoOre. Only soloFascia and
    ''' oraEfascia enforce them.
    ''' </summary>
    Private nOpOrario As operazioneFascia

    Private bPerc, bSconto As Boolean

    ''' <summary>
    ''' Gives focus highlighting to the time combos and records which one later digits go to.
    ''' </summary>
    Private Sub cmbFascia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmbFascia_0.Enter, _cmbFascia_1.Enter, _cmbFascia_2.Enter, _cmbFascia_3.Enter
        Dim j As Int16
        Dim oggetto As System.Windows.Forms.Control

        If eventSender.Equals(_cmbFascia_0) Then
            j = 0
        ElseIf eventSender.Equals(_cmbFascia_1) Then
            j = 1
        ElseIf eventSender.Equals(_cmbFascia_2) Then
            j = 2
        Else
            j = 3
        End If

        ' Every combo in the same container is repainted, so only the focused one carries
        ' colNormale.
        For Each oggetto In eventSender.Parent.Controls
            If TypeOf oggetto Is System.Windows.Forms.ComboBox Then
                If oggetto.Equals(eventSender) Then
                    oggetto.BackColor = colNormale
                Else
                    oggetto.BackColor = Color.White
                End If
            End If
        Next

        indiceCorrente = j
    End Sub

    ''' <summary>
    ''' Band start hour, start minute, end hour and end minute. visualizza parses them from the band
    ''' string, and visualizzaXCambioOrario takes them from its arguments.
    ''' </summary>
    Private tmpDa1, tmpA1, tmpDa2, tmpA2 As Int16

    ''' <summary>
    ''' Builds a two-digit value from two presses on the same combo. The Static locals keep their
    ''' state between calls on this form instance.
    ''' </summary>
    Private Sub scriviInCmb(ByVal testo As String, ByVal indice As Int16)
        Static bPrimo As Boolean = False
        Static oldIndice As Int16 = -1

        ' A press on a new combo clears it and writes "0" plus the digit. For example, pressing 5
        ' gives "05".
        If oldIndice = -1 Or oldIndice <> indice Then
            oldIndice = indice
            bPrimo = False 'x capire se è il primo click
            fraOrario.Controls("_cmbFascia_" & indice).Text = ""
        Else
            bPrimo = True
        End If

        If bPrimo Then
            ' A second press on the same combo shifts the last digit left and appends the new one,
            ' so "05" followed by 3 gives "53". Focus then moves to the next combo, whose Enter
            ' handler updates indiceCorrente.
            fraOrario.Controls("_cmbFascia_" & indice).Text = Mid(fraOrario.Controls("_cmbFascia_" & indice).Text, 2, 1) & testo
            indice += 1
            bPrimo = False

            ' Combo 3 has no successor, so focus stays put. Further presses on it keep shifting
            ' digits, so "53" followed by 7 gives "37".
            If indice <= 3 Then fraOrario.Controls("_cmbFascia_" & indice).Focus()
        Else
            fraOrario.Controls("_cmbFascia_" & indice).Text = "0" & testo
        End If
    End Sub

    ''' <summary>
    ''' Same two-press entry logic as scriviInCmb, with its own separate Static state.
    ''' </summary>
    Private Sub scriviInCmbOraSingola(ByVal testo As String, ByVal indice As Int16)
        Static bPrimo As Boolean = False
        Static oldIndice As Int16 = -1

        If oldIndice = -1 Or oldIndice <> indice Then
            oldIndice = indice
            bPrimo = False 'x capire se è il primo click
            fraOrario.Controls("_cmbFascia_" & indice).Text = ""
        Else
            bPrimo = True
        End If

        If bPrimo Then
            fraOrario.Controls("_cmbFascia_" & indice).Text = Mid(fraOrario.Controls("_cmbFascia_" & indice).Text, 2, 1) & testo
            indice += 1
            bPrimo = False

            If indice <= 3 Then fraOrario.Controls("_cmbFascia_" & indice).Focus()
        Else
            fraOrario.Controls("_cmbFascia_" & indice).Text = "0" & testo
        End If
    End Sub

    ''' <summary>
    ''' Twelve buttons share this handler. sender is narrowed to Button implicitly when passed on.
    ''' </summary>
    Private Sub cmdCheckNumero_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _cmdCheckNumero_1.MouseDown, _cmdCheckNumero_10.MouseDown, _cmdCheckNumero_11.MouseDown, _cmdCheckNumero_12.MouseDown, _cmdCheckNumero_2.MouseDown, _cmdCheckNumero_3.MouseDown, _cmdCheckNumero_4.MouseDown, _cmdCheckNumero_5.MouseDown, _cmdCheckNumero_6.MouseDown, _cmdCheckNumero_7.MouseDown, _cmdCheckNumero_8.MouseDown, _cmdCheckNumero_9.MouseDown
        ClickNumero(sender)
    End Sub

    Private Sub ClickNumero(ByRef obj As Button)
        Dim nToString As String

        Select Case nOperazione
            Case opCorrente.orario
                scriviInCmb(obj.Text, indiceCorrente)

                ' In range mode tmpOra is the booking unit. An empty unit skips the hour count,
                ' which divides by it.
                If tmpOra <> "" Then
                    ConteggiaOrePrenotazione()
                End If

            Case opCorrente.sconto
                ' Button 11 clears the discount and resets the discounted total.
                If obj.Equals(_cmdCheckNumero_11) Then
                    txtSconto.Text = ""
                    lblScontato.Text = "0,00"

                ElseIf obj.Equals(_cmdCheckNumero_12) Then
                    ' Button 12's caption is appended only when the field is not empty and holds
                    ' no comma yet, so at most one separator appears.
                    If InStr(1, txtSconto.Text, ",", CompareMethod.Text) = 0 And txtSconto.Text <> "" Then
                        txtSconto.Text = txtSconto.Text & obj.Text
                    End If
                Else
                    txtSconto.Text = txtSconto.Text & obj.Text

                    ' Every digit recomputes the discounted total at once.
                    controllaSconto()
                End If

            Case opCorrente.quantita
                If obj.Equals(_cmdCheckNumero_11) Then
                    txtQuantita.Text = ""
                Else
                    txtQuantita.Text = txtQuantita.Text & obj.Text
                End If

            Case opCorrente.ora
                ' Cycles 0 to 3 across hour tens, hour units, minute tens and minute units. It
                ' persists between presses. For example, 1, 4, 3, 0 gives "01", "14", "03", "30",
                ' which is 14:30.
                Static posizioneCorrente As Int16 = 0

                If obj.Equals(_cmdCheckNumero_11) Then
                    posizioneCorrente = 0

                    cmbOrarioOre.Text = "00"
                    cmbOrarioMinuti.Text = "00"
                Else
                    nToString = obj.Text.Replace(",", ".")

                    Select Case posizioneCorrente
                        Case 0 'ora
                            If IsNumeric(nToString) Then
                                cmbOrarioOre.Text = "0" & nToString
                            Else
                                ' A non-numeric caption is cancelled by the increment below, so
                                ' the position stays where it was.
                                posizioneCorrente -= 1
                            End If

                        Case 1
                            If IsNumeric(nToString) Then
                                cmbOrarioOre.Text = cmbOrarioOre.Text.Substring(1, 1).ToString & nToString
                            End If

                        Case 2 'minuti
                            If IsNumeric(nToString) Then
                                cmbOrarioMinuti.Text = "0" & nToString
                            Else
                                posizioneCorrente -= 1
                            End If

                        Case 3
                            If IsNumeric(nToString) Then
                                cmbOrarioMinuti.Text = cmbOrarioMinuti.Text.Substring(1, 1).ToString & nToString
                            Else
                                posizioneCorrente -= 1
                            End If

                        ' A fifth press restarts at the hours. The recursive call then handles
                        ' that press as position 0.
                        Case Else
                            posizioneCorrente = 0

                            ClickNumero(obj)

                            Exit Sub
                    End Select

                    posizioneCorrente += 1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Computes the billable hours of the range in _lblOre_0 and tmpOre. The minutes are rounded up
    ''' to whole booking units. Errors are ignored because of On Error Resume Next.
    ''' </summary>
    Private Sub ConteggiaOrePrenotazione()
        Dim sGGinterv, sDifferenza As String

        On Error Resume Next

        Dim _da, _a As Date

        If bOrarioVuoto() Then Exit Sub

        _da = _cmbFascia_0.Text & "." & _cmbFascia_1.Text
        _a = _cmbFascia_2.Text & "." & _cmbFascia_3.Text

        ' An end not after the start is moved to the next day, so 22.00 to 02.00 counts as 240
        ' minutes.
        If _da >= _a Then _a = _a.AddDays(1)
        If _a = "00.00" Then _a = "23.59.59"

        ' The differences are string-typed and rely on implicit numeric conversion.
        sDifferenza = DateDiff("n", _da, _a)
        sGGinterv = 60 * tmpOra

        If sDifferenza > 0 Then
            ' With tmpOra = 1, the range 09.00 to 10.30 gives 90 minutes. 90 Mod 60 is 30, so the
            ' result is (1 + 1) * 1 = 2 hours. An exact 120 minutes gives 2, a single exact unit
            ' gives tmpOra, and zero minutes gives 0.
            If sDifferenza Mod sGGinterv > 0 Then
                _lblOre_0.Text = (Math.Abs(sDifferenza \ sGGinterv) + 1) * tmpOra
            Else
                If sDifferenza > sGGinterv Then
                    _lblOre_0.Text = Math.Abs(sDifferenza \ sGGinterv) * tmpOra
                Else
                    _lblOre_0.Text = tmpOra
                End If
            End If
        Else
            _lblOre_0.Text = 0
        End If

        tmpOre = _lblOre_0.Text
    End Sub

    ''' <summary>
    ''' Recomputes lblScontato from lblTotale and the typed discount. An empty discount changes
    ''' nothing.
    ''' </summary>
    Private Sub controllaSconto()
        Dim LTotale, LSconto As String

        If txtSconto.Text <> "" Then
            LTotale = lblTotale.Text
            LSconto = txtSconto.Text

            Try
                LSconto = CDbl(LSconto)
            Catch ex As Exception
                bSconto = False

                ' Text that does not parse loses its last character, so an invalid keypress is
                ' effectively undone.
                txtSconto.Text = Mid(LSconto, 1, Len(LSconto) - 1)

                Exit Sub
            End Try

            ' In percent mode the discount becomes an amount. With a total of 200 and a discount
            ' of 10, that is 20.
            If _optPSconto_0.Checked = True Then
                LSconto = CDbl(LTotale) * CDbl(LSconto) / 100
            End If

            ' The first option subtracts, giving 180 in that example. The other option adds,
            ' giving 220, and clears bSconto.
            If _optSSconto_0.Checked = True Then 'scontato
                lblScontato.Text = FormattaInEuro(CDbl(LTotale) - CDbl(LSconto))
                bSconto = True
            Else
                lblScontato.Text = FormattaInEuro(CDbl(LTotale) + CDbl(LSconto))
                bSconto = False
            End If
        End If
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaAnnulla.Click
        ' Cancel leaves results the callers treat as "no change". Range and discount mode clear
        ' tmpOra and tmpFascia. Quantity and single-time mode never set tmpOra, so their callers
        ' fall back to the original value.
        Select Case nOperazione
            Case opCorrente.orario
                tmpOra = ""
                tmpFascia = ""
            Case opCorrente.sconto
                tmpOra = ""
                tmpFascia = ""
            Case opCorrente.quantita
                txtQuantita.Text = ""
            Case opCorrente.ora
                cmbOrarioOre.Text = "00"
                cmbOrarioMinuti.Text = "00"
        End Select

        Me.Close()
    End Sub

    Private Sub cmdRicercaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaConferma.Click

        Select Case nOperazione
            Case opCorrente.orario
                If controllaInserimentoOre() Then
                    ' The hour count must run before tmpOra is overwritten below, because it still
                    ' reads tmpOra as the booking unit.
                    ConteggiaOrePrenotazione()

                    ' On confirm tmpOra becomes the start "HH.mm" and tmpFascia the end "HH.mm".
                    tmpOra = _cmbFascia_0.Text & "." & _cmbFascia_1.Text
                    tmpFascia = _cmbFascia_2.Text & "." & _cmbFascia_3.Text
                Else
                    MessageBox.Show("Inserire correttamente gli orari compresi nella fascia stabilita!", "ORARI NON INSERITI CORRETTAMENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    ' An invalid range keeps the dialog open.
                    Exit Sub
                End If

            Case opCorrente.sconto
                tmpOra = txtSconto.Text
                tmpFascia = lblScontato.Text
                bPerc = _optPSconto_0.Checked

            Case opCorrente.quantita
                tmpOra = txtQuantita.Text

            Case opCorrente.ora
                tmpOra = cmbOrarioOre.Text & "." & cmbOrarioMinuti.Text
        End Select

        Me.Close()
    End Sub

    ''' <summary>
    ''' True when any of the four time combos is empty.
    ''' </summary>
    Private Function bOrarioVuoto() As Boolean
        If _cmbFascia_0.Text = String.Empty Or _cmbFascia_1.Text = String.Empty Or _cmbFascia_2.Text = String.Empty Or _cmbFascia_3.Text = String.Empty Then
            bOrarioVuoto = True
        Else
            bOrarioVuoto = False
        End If
    End Function

    ''' <summary>
    ''' Both ends must parse as times. In soloFascia and oraEfascia mode the range must also lie
    ''' inside the band and start no later than it ends. The other modes accept overnight ranges.
    ''' </summary>
    Private Function controllaInserimentoOre() As Boolean
        Dim itmpDa, itmpA As String

        If bOrarioVuoto() Then
            controllaInserimentoOre = False

            Exit Function
        End If

        itmpDa = _cmbFascia_0.Text & "." & _cmbFascia_1.Text
        itmpA = _cmbFascia_2.Text & "." & _cmbFascia_3.Text

        If Not IsDate(itmpDa) Then
            controllaInserimentoOre = False

            Exit Function
        ElseIf Not IsDate(itmpA) Then
            controllaInserimentoOre = False

            Exit Function
        End If

        If nOpOrario <> operazioneFascia.cambioOra And nOpOrario <> operazioneFascia.soloOra Then
            ' The band limit is built from unpadded numbers, such as "8.0", and converted
            ' implicitly for the comparison.
            If CDate(itmpDa) < (tmpDa1 & "." & tmpA1) Then
                controllaInserimentoOre = False
                Exit Function
            End If
            If CDate(itmpA) > (tmpDa2 & "." & tmpA2) Then
                controllaInserimentoOre = False
                Exit Function
            End If

            If CDate(itmpDa) > CDate(itmpA) Then
                controllaInserimentoOre = False
                Exit Function
            End If
        End If

        controllaInserimentoOre = True
    End Function

    ''' <summary>
    ''' Presets for the whole day, 00.00 to 14.00, and 14.00 to 23.59. Billable hours are recounted
    ''' only on confirm or the next digit.
    ''' </summary>
    Private Sub cmdSceltaTuttoGiorno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSceltaTuttoGiorno_0.Click, _cmdSceltaTuttoGiorno_1.Click, _cmdSceltaTuttoGiorno_2.Click

        If eventSender.Equals(_cmdSceltaTuttoGiorno_0) Then
            _cmbFascia_0.Text = "00"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "23"
            _cmbFascia_3.Text = "59"
        ElseIf eventSender.Equals(_cmdSceltaTuttoGiorno_1) Then
            _cmbFascia_0.Text = "00"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "14"
            _cmbFascia_3.Text = "00"
        Else
            _cmbFascia_0.Text = "14"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "23"
            _cmbFascia_3.Text = "59"
        End If

    End Sub

    Private Sub frmSceltaOrario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Callers read only the private fields after ShowDialog returns, so disposing here does
        ' not lose results. The instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub frmSceltaOrario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        impostaSfondo(Me, "")
        ' A transparent panel lets the background set by impostaSfondo show through.
        Panel1.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Shows one frame and sets nOperazione, which ClickNumero and the confirm and cancel handlers
    ''' branch on. If several flags were True, the last one checked would win.
    ''' </summary>
    Private Sub RendiFrameVisibile(ByVal orario As Boolean, ByVal sconto As Boolean, ByVal quantita As Boolean, ByVal ora As Boolean)
        fraOrario.Visible = orario
        fraSconto.Visible = sconto
        panQuantita.Visible = quantita
        panOrario.Visible = ora

        Dim sTitolo As String = "Inserisci o seleziona "

        If orario = True Then
            lblTitolo.Text = sTitolo & "un orario:"

            ' Range entry uses only digits, so the clear and separator buttons are hidden.
            _cmdCheckNumero_11.Visible = False
            _cmdCheckNumero_12.Visible = False

            nOperazione = opCorrente.orario
        End If

        If sconto = True Then
            lblTitolo.Text = sTitolo & "uno sconto:"

            _cmdCheckNumero_11.Visible = True
            _cmdCheckNumero_12.Visible = True

            nOperazione = opCorrente.sconto
        End If

        If quantita = True Then
            lblTitolo.Text = sTitolo & "una quantità:"

            _cmdCheckNumero_11.Visible = True
            _cmdCheckNumero_12.Visible = False

            nOperazione = opCorrente.quantita
        End If

        If ora = True Then
            lblTitolo.Text = sTitolo & "un orario:"

            _cmdCheckNumero_11.Visible = True
            _cmdCheckNumero_12.Visible = True

            nOperazione = opCorrente.ora
        End If
    End Sub

    ''' <summary>
    ''' Range mode. ora is the booking unit and fascia the band "HH.mm-HH.mm". dalle and alle are an
    ''' optional preset as "HH.mm" and must contain a "." when given. The confirmed start, end and
    ''' hours are written back through ora, fascia and nOre.
    ''' </summary>
    Public Sub visualizza(ByRef ora As String, ByRef fascia As String, Optional ByRef dalle As Object = Nothing, Optional ByRef alle As Object = Nothing, Optional ByRef nOre As Object = Nothing)
        Dim itmpDa1, itmpA1, itmpDa2, itmpA2 As String

        RendiFrameVisibile(True, False, False, False)

        tmpOra = ora
        tmpFascia = fascia

        itmpDa1 = "" : itmpA1 = ""
        itmpDa2 = "" : itmpA2 = ""

        Dim vett() As String

        If Not IsNothing(dalle) Then
            vett = Split(dalle, ".")
            itmpDa1 = Trim(vett(0))
            itmpA1 = Trim(vett(1))
        End If

        If Not IsNothing(alle) Then
            vett = Split(alle, ".")
            itmpDa2 = Trim(vett(0))
            itmpA2 = Trim(vett(1))
        End If

        ' For example, "08.00-12.30" gives tmpDa1 = 8, tmpA1 = 0, tmpDa2 = 12 and tmpA2 = 30.
        If tmpFascia <> "" Then
            vett = Split(tmpFascia, "-")

            tmpDa1 = DatePart(DateInterval.Hour, CDate(vett(0)))
            tmpA1 = DatePart(DateInterval.Minute, CDate(vett(0)))
            tmpDa2 = DatePart(DateInterval.Hour, CDate(vett(1)))
            tmpA2 = DatePart(DateInterval.Minute, CDate(vett(1)))
        End If

        ' A unit without a band offers every hour, 0 to 23, and skips band checks.
        If tmpOra <> "" And tmpFascia = "" Then
            'il mio cliente vuole modificare solo l'orario
            'devo quindi visualizzare tutte le fasce disponibili per consentire il cambio d'ora
            nOpOrario = operazioneFascia.soloOra
            caricaComboFasce(0, 23)
            _lblOre_1.Text = tmpOra '# e poi la devo cambiare x visualizzare il nuovo orario inserito
            MostraMsgFascia(False)
        ElseIf tmpOra <> "" And tmpFascia <> "" Then
            nOpOrario = operazioneFascia.oraEfascia
            _lblOre_1.Text = tmpOra '# e poi la devo cambiare x visualizzare il nuovo orario inserito
            caricaComboFasce(tmpDa1, tmpDa2)
            lblFascia.Text = fascia
            MostraMsgFascia(True)
        Else
            'il mio cliente vuole SOLO una fascia
            nOpOrario = operazioneFascia.soloFascia
            panMessaggioOre.Visible = False '# e poi la devo togliere x evitare l'inserimento delle ore
            caricaComboFasce(tmpDa1, tmpDa2)
            lblFascia.Text = fascia
            MostraMsgFascia(True)
        End If

        ' Without a preset, the combos start at the band limits, padded so that 8 becomes "08".
        If itmpDa1 = "" Then
            _cmbFascia_0.Text = tmpDa1.ToString.PadLeft(2, "0")
            _cmbFascia_1.Text = tmpA1.ToString.PadLeft(2, "0")
            _cmbFascia_2.Text = tmpDa2.ToString.PadLeft(2, "0")
            _cmbFascia_3.Text = tmpA2.ToString.PadLeft(2, "0")
        Else
            _cmbFascia_0.Text = itmpDa1.PadLeft(2, "0")
            _cmbFascia_1.Text = itmpA1.PadLeft(2, "0")
            _cmbFascia_2.Text = itmpDa2.PadLeft(2, "0")
            _cmbFascia_3.Text = itmpA2.PadLeft(2, "0")
        End If

        ' Called directly so the first combo is highlighted and receives digits before any focus
        ' event.
        cmbFascia_Enter(_cmbFascia_0, New System.EventArgs())
        indiceCorrente = 0

        ConteggiaOrePrenotazione()

        Me.Timer1.Enabled = True

        Me.ShowDialog()

        ora = tmpOra
        fascia = tmpFascia
        nOre = tmpOre
    End Sub

    Public Sub visualizzaXSconto(ByRef totale As String, ByRef sconto As String, ByRef scontato As String, ByRef perc As Boolean, ByRef bscontato As Boolean)

    End Sub

    ''' <summary>
    ''' Edits a start and end time with no band limits. "" or "-" leaves that end's fields at their
    ''' current values. On confirm, dalle and alle receive the new start and end. On cancel, both
    ''' receive "".
    ''' </summary>
    Public Sub visualizzaXCambioOrario(ByRef dalle As Object, ByRef alle As Object)
        Dim vett() As String
        RendiFrameVisibile(True, False, False, False)

        tmpOra = ""
        ' tmpOra is empty here, so the ClickNumero guard skips the hour count in this mode.
        tmpFascia = alle

        If dalle <> "" And dalle <> "-" Then
            vett = Split(dalle, ".")

            tmpDa1 = Trim(vett(0))
            tmpA1 = Trim(vett(1))
        End If

        If alle <> "" And alle <> "-" Then
            vett = Split(alle, ".")

            tmpDa2 = Trim(vett(0))
            tmpA2 = Trim(vett(1))
        End If

        nOpOrario = operazioneFascia.cambioOra
        caricaComboFasce(0, 23)
        MostraMsgFascia(False)

        _cmbFascia_0.Text = tmpDa1.ToString.PadLeft(2, "0")
        _cmbFascia_1.Text = tmpA1.ToString.PadLeft(2, "0")
        _cmbFascia_2.Text = tmpDa2.ToString.PadLeft(2, "0")
        _cmbFascia_3.Text = tmpA2.ToString.PadLeft(2, "0")

        cmbFascia_Enter(_cmbFascia_0, New System.EventArgs())
        indiceCorrente = 0

        ConteggiaOrePrenotazione()
        Timer1.Enabled = True

        Me.ShowDialog()

        dalle = tmpOra
        alle = tmpFascia
    End Sub

    ''' <summary>
    ''' Returns the keyed quantity only if it is numeric. Otherwise, including on cancel, the
    ''' original is returned.
    ''' </summary>
    Public Function visualizzaXQuantita(ByVal quantita As String) As String
        RendiFrameVisibile(False, False, True, False)
        txtQuantitaPrecedente.Text = quantita

        txtQuantita.Text = ""

        Me.ShowDialog()

        quantita = IIf(IsNumeric(tmpOra), tmpOra, quantita)
        visualizzaXQuantita = quantita
    End Function


    ''' <summary>
    ''' Edits a single time. An empty input starts from the current time. An input that is not a
    ''' time returns "" without showing the dialog. A confirmed edit returns "HH.mm", and anything
    ''' else returns the input.
    ''' </summary>
    Public Function visualizzaXCambioOra(ByVal ora As String) As String
        Dim oraDate, minutiDate As String

        RendiFrameVisibile(False, False, False, True)
        txtOrarioPrecedente.Text = ora
        CaricaComboOrario()

        oraDate = ""
        minutiDate = ""

        If String.IsNullOrEmpty(ora) Then
            oraDate = Date.Now.Hour.ToString
            minutiDate = Date.Now.Minute.ToString
        Else
            If Not IsDate(ora) Then
                visualizzaXCambioOra = ""
                Exit Function

            End If

            oraDate = CDate(ora).Hour.ToString
            minutiDate = CDate(ora).Minute.ToString
        End If

        setOraCorrente(oraDate, minutiDate)


        Me.ShowDialog()

        ora = IIf(String.IsNullOrEmpty(tmpOra), ora, tmpOra)

        visualizzaXCambioOra = ora
    End Function

    ''' <summary>
    ''' Shows the band-message panel or the preset panel, never both.
    ''' </summary>
    Private Sub MostraMsgFascia(ByRef bMostra As Boolean)
        panFasciaManuale.Visible = bMostra
        panFasce.Visible = Not bMostra
    End Sub

    ''' <summary>
    ''' Fills the hour combos (0 and 2) from da1 to da2 and the minute combos from 00 to 59, each as
    ''' two digits, and selects the first item. Items are appended, not replaced.
    ''' </summary>
    Private Sub caricaComboFasce(ByRef da1 As Int16, ByRef da2 As Int16)
        Dim riempiCombo As System.Windows.Forms.ComboBox
        Dim i, inizio, fine As Int16

        For i = 0 To 3
            riempiCombo = fraOrario.Controls("_cmbFascia_" & i)

            Select Case i
                Case 0, 2
                    inizio = da1
                    fine = da2
                Case 1, 3
                    inizio = 0
                    fine = 59
            End Select

            For j As Int16 = inizio To fine
                If j < 10 Then
                    CType(fraOrario.Controls("_cmbFascia_" & i), System.Windows.Forms.ComboBox).Items.Add("0" & j)
                Else
                    CType(fraOrario.Controls("_cmbFascia_" & i), System.Windows.Forms.ComboBox).Items.Add(CStr(j))
                End If
            Next j

            CType(fraOrario.Controls("_cmbFascia_" & i), System.Windows.Forms.ComboBox).SelectedIndex = 0
        Next i
    End Sub

    Private Sub optPSconto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _optPSconto_0.CheckedChanged, _optPSconto_1.CheckedChanged
        chekka(_optPSconto_0, _imgPSconto_0)
        chekka(_optPSconto_1, _imgPSconto_1)

        ' After the option images are synced, the total is recomputed for the new percent or
        ' amount choice.
        controllaSconto()
    End Sub

    Private Sub optSSconto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _optSSconto_0.CheckedChanged, _optSSconto_1.CheckedChanged
        chekka(_optSSconto_0, _imgSSconto_0)
        chekka(_optSSconto_1, _imgSSconto_1)

        controllaSconto()
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Turns the timer off on its first tick.
        Timer1.Enabled = False
    End Sub

    Private Sub txtSconto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSconto.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Every keystroke is swallowed, so the discount can only be typed with the keypad buttons.
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub btnOraCorrente_Click(sender As Object, e As System.EventArgs) Handles btnOraCorrente.Click
        setOraCorrente(Date.Now.Hour.ToString(), Date.Now.Minute.ToString())
    End Sub

    Private Sub CaricaComboOrario()
        Dim i As Int16

        For i = 0 To 23
            If i < 10 Then
                cmbOrarioOre.Items.Add("0" & i)
            Else
                cmbOrarioOre.Items.Add(CStr(i))
            End If
        Next

        For i = 0 To 59
            If i < 10 Then
                cmbOrarioMinuti.Items.Add("0" & i)
            Else
                cmbOrarioMinuti.Items.Add(CStr(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Pads one-digit parts, so "7" and "5" become "07" and "05", to match the combo item format.
    ''' </summary>
    Private Sub setOraCorrente(ByVal sOra As String, ByVal sMinuti As String)

        If Len(sOra) = 1 Then
            sOra = "0" & sOra
        End If

        If Len(sMinuti) = 1 Then
            sMinuti = "0" & sMinuti
        End If

        cmbOrarioOre.Text = sOra
        cmbOrarioMinuti.Text = sMinuti
    End Sub
End Class
