' Modal dialog with an on-screen numeric keypad that collects a start/end time range, a discount,
' a quantity or a single time, depending on which public visualizza method opens it. Each entry
' method picks a panel through RendiFrameVisibile, which also sets nOperazione, and ClickNumero
' then routes every keypad press to that panel's fields. The entry method seeds the shared tmp
' fields, calls ShowDialog, and after the form closes copies tmpOra, tmpFascia, tmpOre and the
' flags back to its ByRef arguments or return value. Confirm fills those fields from the controls,
' Cancel empties or keeps them, and the form disposes itself on closing.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports fgen

Friend Class frmSceltaOrario
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Which of the four range combos receives keypad digits: 0 start hour, 1 start minute, 2 end
    ''' hour, 3 end minute. Set when a combo is entered and reset to 0 when a range dialog opens.
    ''' </summary>
    Dim indiceCorrente As Short
    ''' <summary>
    ''' Working values shared between the entry methods and the button handlers. Their meaning
    ''' changes with the mode: in range mode tmpOra is first the block length and later the
    ''' confirmed start time, in discount mode it is the discount text, and in quantity or
    ''' single-time mode it is the typed value. tmpOre holds the computed hour count.
    ''' </summary>
    Dim tmpOra, tmpFascia, tmpOre As String
    ''' <summary>
    ''' Current keypad target. RendiFrameVisibile sets it, and ClickNumero, Confirm and Cancel
    ''' branch on it.
    ''' </summary>
    Dim nOperazione As opCorrente
    Dim nOpOrario As operazioneFascia
    ''' <summary>
    ''' bPerc mirrors the percentage option; bSconto is True when the amount is subtracted and False
    ''' when it is added or the text failed to parse.
    ''' </summary>
    Dim bPerc As Boolean
    Dim bSconto As Boolean
    ''' <summary>
    ''' Start hour, start minute, end hour and end minute of the allowed band, or of the previous
    ''' range in change-range mode. controllaInserimentoOre uses them as the limits.
    ''' </summary>
    Dim tmpDa1, tmpA1, tmpDa2, tmpA2 As Short
    ''' <summary>
    ''' Which panel is shown, and so where keypad input goes.
    ''' </summary>
    Private Enum opCorrente
        orario = 0
        sconto = 1
        quantita = 2
        ora = 3
    End Enum
    ''' <summary>
    ''' How the range panel was opened. Only soloFascia and oraEfascia make controllaInserimentoOre
    ''' check the band limits; soloOra and cambioOra accept any valid times.
    ''' </summary>
    Private Enum operazioneFascia
        soloOra = 0
        soloFascia = 1
        oraEfascia = 2
        cambioOra = 3
    End Enum

    ' Gestione enter dei combo
    Private Sub cmbFascia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmbFascia_0.Enter, _cmbFascia_1.Enter, _cmbFascia_2.Enter, _cmbFascia_3.Enter

        ' Map the sender to its combo index. Any sender other than combos 0 to 2 falls to 3.
        Dim Index As Short
        If eventSender.Equals(_cmbFascia_0) Then
            Index = 0
        ElseIf eventSender.Equals(_cmbFascia_1) Then
            Index = 1
        ElseIf eventSender.Equals(_cmbFascia_2) Then
            Index = 2
        Else
            Index = 3
        End If

        Dim ctl As System.Windows.Forms.Control
        ' Highlight only the entered combo and whiten its siblings, so the user can see which
        ' field the keypad fills.
        For Each ctl In eventSender.Parent.Controls
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                If ctl.Equals(eventSender) Then
                    ctl.BackColor = colNormale
                Else
                    ctl.BackColor = System.Drawing.Color.White
                End If
            End If
        Next ctl
        indiceCorrente = Index
    End Sub
    Private Sub scriviInCmb(ByVal testo As String, ByVal indice As Short)
        ' The statics keep their values across calls, so two presses on the same combo form one
        ' two-digit value.
        Static bEsci As Boolean
        Static nPrec As Short = -1

        ' First press on a combo, or a press after moving to another combo, clears it and writes
        ' "0" plus the digit. A second press keeps the earlier digit and appends the new one, then
        ' moves focus on. For example, pressing 1 then 5 on the start hour gives "01", then "15",
        ' and focus moves to the start minute.
        If nPrec = -1 Or nPrec <> indice Then
            nPrec = indice
            bEsci = False
            fraOrario.Controls("_cmbFascia_" & indice).Text = ""
        Else
            bEsci = True
        End If
        If bEsci Then
            fraOrario.Controls("_cmbFascia_" & indice).Text = Mid(fraOrario.Controls("_cmbFascia_" & indice).Text, 2, 1) & testo
            indice = indice + 1
            bEsci = False
            ' Moving focus fires the Enter handler, which updates indiceCorrente, so the next
            ' press starts a new two-digit entry. Nothing moves past the end minute.
            If indice <= 3 Then fraOrario.Controls("_cmbFascia_" & indice).Focus()
        Else
            fraOrario.Controls("_cmbFascia_" & indice).Text = "0" & testo
        End If

    End Sub
    'in caso di ora singola (chiamo da quella funzione)
    Private Sub scriviInCmbOraSingola(ByVal testo As String, ByVal indice As Short)
        ' Same two-press entry as scriviInCmb: the first press gives "0" plus the digit, the
        ' second shifts it in and advances focus.
        Static bEsci As Boolean
        Static nPrec As Short = -1

        If nPrec = -1 Or nPrec <> indice Then
            nPrec = indice
            bEsci = False
            fraOrario.Controls("_cmbFascia_" & indice).Text = ""
        Else
            bEsci = True
        End If
        If bEsci Then
            fraOrario.Controls("_cmbFascia_" & indice).Text = Mid(fraOrario.Controls("_cmbFascia_" & indice).Text, 2, 1) & testo
            indice = indice + 1
            bEsci = False
            If indice <= 3 Then fraOrario.Controls("_cmbFascia_" & indice).Focus()
        Else
            fraOrario.Controls("_cmbFascia_" & indice).Text = "0" & testo
        End If

    End Sub

    Private Sub cmdCheckNumero_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _cmdCheckNumero_1.MouseDown, _cmdCheckNumero_2.MouseDown, _cmdCheckNumero_3.MouseDown, _cmdCheckNumero_4.MouseDown, _cmdCheckNumero_5.MouseDown, _cmdCheckNumero_6.MouseDown, _cmdCheckNumero_7.MouseDown, _cmdCheckNumero_8.MouseDown, _cmdCheckNumero_9.MouseDown, _cmdCheckNumero_10.MouseDown, _cmdCheckNumero_11.MouseDown, _cmdCheckNumero_12.MouseDown
        ' Uses MouseDown rather than Click, so the digit is taken as soon as the button is
        ' pressed.
        ClickNumero(sender)
    End Sub
    Private Sub ClickNumero(ByRef obj As Button)
        Select Case nOperazione
            Case opCorrente.orario
                scriviInCmb(obj.Text, indiceCorrente)
                ' The hour count is refreshed only when a block length is known; an empty tmpOra
                ' would leave nothing to divide by.
                If tmpOra <> "" Then ConteggiaOrePrenotazione()
            Case opCorrente.sconto
                ' Button 11 clears the discount and resets the discounted total. Button 12 adds
                ' its text only to a non-empty value that has no comma yet, so at most one
                ' separator is allowed. Other buttons append a digit and recompute.
                If obj.Equals(_cmdCheckNumero_11) Then
                    txtSconto.Text = ""
                    lblScontato.Text = "0,00"
                ElseIf obj.Equals(_cmdCheckNumero_12) Then
                    If InStr(1, txtSconto.Text, ",", vbTextCompare) = 0 And txtSconto.Text <> "" Then
                        txtSconto.Text = txtSconto.Text & obj.Text
                    End If
                Else
                    txtSconto.Text = txtSconto.Text & obj.Text
                    Call controllaSconto()
                End If
            Case opCorrente.quantita
                If obj.Equals(_cmdCheckNumero_11) Then
                    txtQuantita.Text = ""
                Else
                    txtQuantita.Text = txtQuantita.Text & obj.Text
                End If
            Case opCorrente.ora
                ' Position in the hh:mm entry: 0 and 1 are the two hour digits, 2 and 3 the two
                ' minute digits. Pressing 0, 9, 3, 0 gives "09" and "30"; a fifth press wraps to 0
                ' and is handled again as a new hour.
                Static nPos As Short = 0
                Dim tmp As String
                If obj.Equals(_cmdCheckNumero_11) Then
                    'cancella
                    nPos = 0
                    cmbOrarioOre.Text = "00"
                    cmbOrarioMinuti.Text = "00"
                    Exit Select
                End If
                tmp = obj.Text.Replace(",", ".")
                Select Case nPos
                    Case 0
                        If IsNumeric(tmp) Then
                            cmbOrarioOre.Text = "0" & tmp
                        Else
                            ' A non-numeric key at position 0 or 2 is cancelled out by the
                            ' increment below, so the position stays put. At positions 1 and 3 the
                            ' position still advances.
                            nPos = nPos - 1
                        End If
                    Case 1
                        If IsNumeric(tmp) Then
                            cmbOrarioOre.Text = cmbOrarioOre.Text.Substring(1, 1).ToString & tmp
                        Else
                        End If
                    Case 2
                        If IsNumeric(tmp) Then
                            cmbOrarioMinuti.Text = "0" & tmp
                        Else

                            nPos = nPos - 1
                        End If

                    Case 3
                        If IsNumeric(tmp) Then
                            cmbOrarioMinuti.Text = cmbOrarioMinuti.Text.Substring(1, 1).ToString & tmp
                        End If
                    Case Else
                        nPos = 0
                        Call ClickNumero(obj)
                        Exit Sub
                End Select
                nPos = nPos + 1
        End Select
    End Sub
    '''''''''''''''''''''''''''''''''''''CALCOLA ORE PRENOTAZIONE''''''''''''''''''''''''''''''
    Private Sub ConteggiaOrePrenotazione()
        Dim nMinuti, nOrari As String
        Dim daData, aData As DateTime
        ' Any failing statement is skipped and execution goes on, so _lblOre_0 can keep its
        ' previous text when a conversion fails.
        On Error Resume Next

        If bOrarioVuoto() Then Exit Sub
        daData = ConvertiDataOra(_cmbFascia_0.Text & SEPARATORE_ORARIO & _cmbFascia_1.Text)
        aData = ConvertiDataOra(_cmbFascia_2.Text & SEPARATORE_ORARIO & _cmbFascia_3.Text)

        ' An end time at or before the start is taken as the next day. For example, 22.00 to 02.00
        ' becomes 240 minutes.
        If daData >= aData Then
            aData = DateAdd("d", 1, aData) ' se l'orario a è minore di quello da allora aggiungo un giorno ad  al
        End If
        If (aData = ConvertiDataOra("00.00")) Then
            aData = ConvertiDataOra("23.59.59")
        End If

        nMinuti = DateDiff(DateInterval.Minute, daData, aData)
        ' Block length in minutes; tmpOra is the number of hours per block.
        nOrari = (60 * tmpOra)

        If CDbl(nMinuti) > 0 Then
            ' Rounds up to whole blocks. With a 2-hour block, 08.00 to 11.30 is 210 minutes; 210
            ' mod 120 is 90, so (1+1)*2 gives 4. Exactly 240 minutes gives 2*2 = 4, and exactly
            ' 120 minutes falls to the branch that shows one block, 2.
            If CInt(nMinuti) Mod CInt(nOrari) > 0 Then 'sono passate delle ore non intere
                _lblOre_0.Text = (Math.Abs(CLng(nMinuti) \ CLng(nOrari)) + 1) * tmpOra 'segnalo pari alla prossima ora seguente a quella passata, quella che fa scattare la nuova fascia
            Else
                If CInt(nMinuti) > CInt(nOrari) Then
                    _lblOre_0.Text = Math.Abs((CLng(nMinuti) \ CLng(nOrari))) * tmpOra
                Else
                    _lblOre_0.Text = tmpOra
                End If
            End If
        Else
            'se la the è minore della fascia segnalo che è 0
            _lblOre_0.Text = 0 * tmpOra
        End If
        ' Kept in a field so visualizza can return it through nOre after the dialog closes.
        tmpOre = _lblOre_0.Text

    End Sub
    ''' <summary>
    ''' Recomputes lblScontato from lblTotale and the discount text. With a total of 50 and a value
    ''' of 10 in percentage mode, the amount is 5; the subtract option gives 45 and the add option
    ''' gives 55.
    ''' </summary>
    Private Sub controllaSconto()
        Dim nSc, nTmp As String
        If txtSconto.Text <> "" Then
            nSc = lblTotale.Text
            nTmp = txtSconto.Text
            Try
                ' Text that is not a number, such as a trailing separator, loses its last
                ' character and clears bSconto.
                nTmp = CDbl(nTmp)
            Catch ex As Exception
                bSconto = False
                txtSconto.Text = Mid(nTmp, 1, Len(nTmp) - 1)
                Exit Sub
            End Try
            If _optPSconto_0.Checked = True Then
                'SCONTO PERCENTUALE
                nTmp = nSc * nTmp / 100
            End If
            If _optSSconto_0.Checked = True Then
                lblScontato.Text = FormattaInEuro(nSc - nTmp)
                bSconto = True
            Else
                lblScontato.Text = FormattaInEuro(CDbl(nSc) + CDbl(nTmp))
                bSconto = False
            End If
        End If
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRicercaAnnulla.Click
        Select Case nOperazione
            ' Emptied so visualizza returns empty strings after cancel. Discount, quantity and
            ' single-time modes leave tmpOra untouched, so their callers fall back to the previous
            ' value.
            Case opCorrente.orario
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
                ' Confirm stores the converted start and end in tmpOra and tmpFascia; visualizza
                ' and visualizzaXCambioOrario hand these back to the caller. Invalid ranges keep
                ' the dialog open.
                If controllaInserimentoOre() Then
                    ConteggiaOrePrenotazione()
                    tmpOra = ConvertiDataOra(_cmbFascia_0.Text & SEPARATORE_ORARIO & _cmbFascia_1.Text)
                    tmpFascia = ConvertiDataOra(_cmbFascia_2.Text & SEPARATORE_ORARIO & _cmbFascia_3.Text)
                Else
                    MessageBox.Show("Inserire correttamente gli orari compresi nella fascia stabilita!", "ORARI NON INSERITI CORRETTAMENTE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Case opCorrente.sconto
                ' The discount text, the discounted total and the percentage flag go back through
                ' the tmp fields, because visualizzaXSconto reads them after ShowDialog.
                tmpOra = txtSconto.Text
                tmpFascia = lblScontato.Text
                bPerc = _optPSconto_0.Checked
            Case opCorrente.quantita
                tmpOra = txtQuantita.Text
            Case opCorrente.ora
                tmpOra = ConvertiDataOra(cmbOrarioOre.Text & SEPARATORE_ORARIO & cmbOrarioMinuti.Text).ToString
        End Select


        Me.Close()
    End Sub
    Private Function bOrarioVuoto() As Boolean
        ' True when any of the four combos is empty; otherwise the function returns its default,
        ' False.
        If _cmbFascia_0.Text = String.Empty Or _cmbFascia_1.Text = String.Empty Or _cmbFascia_2.Text = String.Empty Or _cmbFascia_3.Text = String.Empty Then
            bOrarioVuoto = True
            Exit Function
        End If
    End Function
    Private Function controllaInserimentoOre() As Boolean
        Dim DaOra, AOra As String
        ' The empty and not-a-date exits return the default, False.
        If bOrarioVuoto() Then Exit Function

        DaOra = ConvertiDataOra(_cmbFascia_0.Text & SEPARATORE_ORARIO & _cmbFascia_1.Text)
        AOra = ConvertiDataOra(_cmbFascia_2.Text & SEPARATORE_ORARIO & _cmbFascia_3.Text)
        If Not IsDate(DaOra) Then Exit Function
        If Not IsDate(AOra) Then Exit Function

        ' Band limits are enforced only in soloFascia and oraEfascia modes. The start must not be
        ' earlier than the band start, the end must not be later than the band end, and the start
        ' must not be after the end.
        If nOpOrario <> operazioneFascia.cambioOra And nOpOrario <> 0 Then
            If ConvertiDataOra(DaOra) < ConvertiDataOra(tmpDa1 & SEPARATORE_ORARIO & tmpA1) Then
                Return False
            End If
            If ConvertiDataOra(AOra) > ConvertiDataOra(tmpDa2 & SEPARATORE_ORARIO & tmpA2) Then
                Return False
            End If
            If ConvertiDataOra(DaOra) > ConvertiDataOra(AOra) Then
                Return False
            End If
        End If
        controllaInserimentoOre = True
    End Function
    Private Sub cmdSceltaTuttoGiorno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSceltaTuttoGiorno_0.Click, _cmdSceltaTuttoGiorno_1.Click, _cmdSceltaTuttoGiorno_2.Click
        ' Preset buttons: the whole day 00.00 to 23.59, 00.00 to 14.00, and 14.00 to 23.59.
        If eventSender.Equals(_cmdSceltaTuttoGiorno_0) Then
            'tutto il giorno
            _cmbFascia_0.Text = "00"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "23"
            _cmbFascia_3.Text = "59"
        ElseIf eventSender.Equals(_cmdSceltaTuttoGiorno_1) Then
            '0-14
            _cmbFascia_0.Text = "00"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "14"
            _cmbFascia_3.Text = "00"
        Else
            '14-23
            _cmbFascia_0.Text = "14"
            _cmbFascia_1.Text = "00"
            _cmbFascia_2.Text = "23"
            _cmbFascia_3.Text = "59"
        End If

    End Sub
    Private Sub frmSceltaOrario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, so each entry method reads its results from the
        ' fields only after ShowDialog returns.
        Me.Dispose()
    End Sub
    Private Sub frmSceltaOrario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me, "")
        Panel1.BackColor = System.Drawing.Color.Transparent
    End Sub



    ''' <summary>
    ''' Shows the panels whose flags are True. Each flag also sets the title, which of the clear and
    ''' comma keys are visible, and nOperazione; if several flags were True, the last one checked
    ''' would win. Callers pass exactly one True.
    ''' </summary>
    Private Sub RendiFrameVisibile(ByVal orario As Boolean, ByVal sconto As Boolean, ByVal quantita As Boolean, ByVal ora As Boolean)
        fraOrario.Visible = orario
        fraSconto.Visible = sconto
        panQuantita.Visible = quantita
        panOrario.Visible = ora
        Dim s As String = "Inserisci o seleziona "
        If orario Then
            lblTitolo.Text = s & "un orario:"
            _cmdCheckNumero_11.Visible = False '"cancella"
            _cmdCheckNumero_12.Visible = False '"virgola"
            nOperazione = opCorrente.orario
        End If
        If sconto Then
            lblTitolo.Text = s & "uno sconto:"
            _cmdCheckNumero_11.Visible = True '"cancella"
            _cmdCheckNumero_12.Visible = True '"virgola"
            nOperazione = opCorrente.sconto
        End If
        If quantita Then
            lblTitolo.Text = s & "una quantità:"
            _cmdCheckNumero_11.Visible = True '"cancella"
            _cmdCheckNumero_12.Visible = False '"virgola"
            nOperazione = opCorrente.quantita
        End If
        If ora Then
            lblTitolo.Text = s & "un orario:"
            _cmdCheckNumero_11.Visible = True '"cancella"
            _cmdCheckNumero_12.Visible = True '"virgola"
            nOperazione = opCorrente.ora
        End If
    End Sub
    ''' <summary>
    ''' Opens range mode. ora is the block length in hours, fascia the allowed band as two times
    ''' joined by "-", and dalle/alle an earlier start and end, each an hour and a minute joined by
    ''' SEPARATORE_ORARIO. Returns the confirmed start, end and hour count, or empty strings after
    ''' Cancel.
    ''' </summary>
    Public Sub visualizza(ByRef ora As String, ByRef fascia As String, Optional ByRef dalle As Object = Nothing, Optional ByRef alle As Object = Nothing, Optional ByRef nOre As Object = Nothing)
        Dim s() As String
        Dim Da1, A1, Da2, A2 As String
        RendiFrameVisibile(True, False, False, False)
        tmpOra = ora
        tmpFascia = fascia
        Da1 = ""
        A1 = ""
        Da2 = ""
        A2 = ""
        If Not IsNothing(dalle) Then
            s = Split(dalle, SEPARATORE_ORARIO)
            Da1 = Trim(s(0))
            A1 = Trim(s(1))
        End If
        If Not IsNothing(alle) Then
            s = Split(alle, SEPARATORE_ORARIO)
            Da2 = Trim(s(0))
            A2 = Trim(s(1))
        End If
        If Not tmpFascia = "" Then
            s = Split(tmpFascia, "-")
            ' Break the band into hour and minute fields, used both as combo limits and by
            ' controllaInserimentoOre.
            tmpDa1 = DatePart(DateInterval.Hour, ConvertiDataOra(s(0)))
            tmpA1 = DatePart(DateInterval.Minute, ConvertiDataOra(s(0)))
            tmpDa2 = DatePart(DateInterval.Hour, ConvertiDataOra(s(1)))
            tmpA2 = DatePart(DateInterval.Minute, ConvertiDataOra(s(1)))
        End If
        ' With only a block length, the hour combos span 0 to 23 and the preset buttons are shown.
        ' With a band, the hour combos are limited to the band's hours and the band text replaces
        ' the presets.
        If tmpOra <> "" And tmpFascia = "" Then
            nOpOrario = operazioneFascia.soloOra
            caricaComboFasce(0, 23)
            _lblOre_1.Text = tmpOra
            MostraMsgFascia(False)
        Else
            If tmpOra <> "" And tmpFascia <> "" Then
                nOpOrario = operazioneFascia.oraEfascia
                _lblOre_1.Text = tmpOra
            Else
                nOpOrario = operazioneFascia.soloFascia
                panMessaggioOre.Visible = False
            End If

            caricaComboFasce(tmpDa1, tmpDa2)
            lblFascia.Text = fascia
            MostraMsgFascia(True)

        End If

        ' Start from the earlier selection when one was passed; otherwise start from the band
        ' edges. PadLeft turns 8 into "08".
        If Da1 = "" Then
            _cmbFascia_0.Text = tmpDa1.ToString.PadLeft(2, "0")
            _cmbFascia_1.Text = tmpA1.ToString.PadLeft(2, "0")
            _cmbFascia_2.Text = tmpDa2.ToString.PadLeft(2, "0")
            _cmbFascia_3.Text = tmpA2.ToString.PadLeft(2, "0")
        Else
            _cmbFascia_0.Text = Da1.ToString.PadLeft(2, "0")
            _cmbFascia_1.Text = A1.ToString.PadLeft(2, "0")
            _cmbFascia_2.Text = Da2.ToString.PadLeft(2, "0")
            _cmbFascia_3.Text = A2.ToString.PadLeft(2, "0")
        End If
        ' Simulate entering the first combo so it is highlighted and the keypad starts at the
        ' start hour.
        cmbFascia_Enter(_cmbFascia_0, New System.EventArgs())
        indiceCorrente = 0
        ConteggiaOrePrenotazione()

        ' Timer1 switches itself off on its first tick.
        Timer1.Enabled = True
        Me.ShowDialog()
        ora = tmpOra
        fascia = tmpFascia
        nOre = tmpOre
    End Sub
    ''' <summary>
    ''' Opens discount mode. Symbols and signs are stripped from sconto so the keypad edits a bare
    ''' number. Afterwards sconto comes back as raw text when it is a percentage, or formatted as
    ''' euro otherwise, and scontato is always formatted as euro.
    ''' </summary>
    Public Sub visualizzaXSconto(ByRef totale As String, ByRef sconto As String, ByRef scontato As String, ByRef perc As Boolean, ByRef bscontato As Boolean)
        RendiFrameVisibile(False, True, False, False)
        For i As Short = 0 To 1
            InizializzaOptChkImg(fraPSconto.Controls("_optPSconto_" & i), fraPSconto.Controls("_imgPSconto_" & i), getIconaSelezione)
            InizializzaOptChkImg(fraSSconto.Controls("_optSSconto_" & i), fraSSconto.Controls("_imgSSconto_" & i), getIconaSelezione)
        Next
        sconto = sconto.Replace("%", "")
        sconto = sconto.Replace("€", "")
        sconto = sconto.Replace("-", "")
        sconto = sconto.Replace("+", "")
        sconto = Trim(sconto)
        lblTotale.Text = totale
        txtSconto.Text = sconto
        lblScontato.Text = scontato
        If perc Then _optPSconto_0.Checked = True Else _optPSconto_1.Checked = True
        If bscontato Then _optSSconto_0.Checked = True Else _optSSconto_1.Checked = True
        ' Seeding the tmp fields with the inputs means Cancel, which leaves them alone in this
        ' mode, returns the inputs in their cleaned form.
        tmpOra = sconto
        tmpFascia = scontato
        bPerc = perc
        bSconto = bscontato

        Timer1.Enabled = True
        Me.ShowDialog()
        If bPerc Then sconto = tmpOra Else sconto = FormattaInEuro(tmpOra) 'Deduco dalla percentuale stampata a video l'euro o meno
        perc = bPerc
        bscontato = bSconto
        scontato = FormattaInEuro(tmpFascia)
    End Sub
    ''' <summary>
    ''' Opens range mode with no band, so any valid start and end is accepted. A value of "" or "-"
    ''' skips parsing, and the combos then show whatever the tmp fields already held.
    ''' </summary>
    Public Sub visualizzaXCambioOrario(ByRef dalle As Object, ByRef alle As Object)
        Dim s() As String

        RendiFrameVisibile(True, False, False, False)
        tmpOra = dalle
        tmpFascia = alle
        ' tmpDa1 and the other limits are Short, so the trimmed hour and minute text is converted
        ' implicitly.
        If dalle <> "" And dalle <> "-" Then
            s = Split(dalle, SEPARATORE_ORARIO)
            tmpDa1 = Trim(s(0))
            tmpA1 = Trim(s(1))
        End If
        If alle <> "" And alle <> "-" Then
            s = Split(alle, SEPARATORE_ORARIO)
            tmpDa2 = Trim(s(0))
            tmpA2 = Trim(s(1))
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
    ''' Returns the typed quantity when it is numeric, otherwise the previous one. If the previous
    ''' value is "3" and nothing is typed, "3" comes back.
    ''' </summary>
    Public Function visualizzaXQuantita(ByVal quantita As String) As String
        RendiFrameVisibile(False, False, True, False)
        txtQuantitaPrecedente.Text = quantita
        txtQuantita.Text = ""
        Me.ShowDialog()
        visualizzaXQuantita = IIf(IsNumeric(tmpOra), tmpOra, quantita)
    End Function
    ''' <summary>
    ''' Opens single-time mode, starting from the current time when ora is empty. A non-date ora
    ''' returns "" without showing the dialog. Otherwise returns the confirmed time, or ora when
    ''' tmpOra is empty.
    ''' </summary>
    Public Function visualizzaXCambioOra(ByVal ora As String) As String
        RendiFrameVisibile(False, False, False, True)
        txtOrarioPrecedente.Text = ora
        CaricaComboOrario()
        Dim hh As String = ""
        Dim mm As String = ""
        If String.IsNullOrEmpty(ora) Then
            hh = DateTime.Now.Hour.ToString
            mm = DateTime.Now.Minute.ToString
        Else
            If IsDate(ora) = False Then
                Return ""
            End If
            hh = ConvertiDataOra(ora).Hour.ToString
            mm = ConvertiDataOra(ora).Minute.ToString
        End If
        setOraCorrente(hh, mm)
        Me.ShowDialog()

        visualizzaXCambioOra = IIf(String.IsNullOrEmpty(tmpOra), ora, tmpOra)
    End Function

    ''' <summary>
    ''' True shows the band label panel, False the preset buttons; exactly one of the two is
    ''' visible.
    ''' </summary>
    Private Sub MostraMsgFascia(ByRef bMostra As Boolean)
        panFasciaManuale.Visible = bMostra
        panFasce.Visible = Not bMostra
    End Sub
    ''' <summary>
    ''' Hour combos 0 and 2 get da1 to da2 inclusive, and minute combos 1 and 3 get 00 to 59, all as
    ''' two-digit text; the first item is then selected. With da1 = 8 and da2 = 18, the hour combos
    ''' list "08" to "18". Items are appended to whatever the combos already contain.
    ''' </summary>
    Private Sub caricaComboFasce(ByRef da1 As Short, ByRef da2 As Short)
        Dim Index, nMin As Short
        Dim nMax As Short
        For Index = 0 To 3
            With CType(fraOrario.Controls.Item("_cmbFascia_" & Index), System.Windows.Forms.ComboBox)
                Select Case Index
                    Case 0, 2
                        nMin = da1
                        nMax = da2
                    Case 1, 3
                        nMin = 0
                        nMax = 59
                End Select
                For i As Short = nMin To nMax
                    If i < 10 Then
                        CType(fraOrario.Controls.Item("_cmbFascia_" & Index), System.Windows.Forms.ComboBox).Items.Add("0" & i)
                    Else
                        CType(fraOrario.Controls.Item("_cmbFascia_" & Index), System.Windows.Forms.ComboBox).Items.Add(CStr(i))
                    End If
                Next

                CType(fraOrario.Controls.Item("_cmbFascia_" & Index), System.Windows.Forms.ComboBox).SelectedIndex = 0
            End With
        Next
    End Sub

    Private Sub optPSconto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optPSconto_0.CheckedChanged, _optPSconto_1.CheckedChanged
        ' Both images are refreshed because checking one option unchecks the other, and the
        ' discounted total is recomputed for the new mode.
        chekka(_optPSconto_0, _imgPSconto_0)
        chekka(_optPSconto_1, _imgPSconto_1)
        controllaSconto()
    End Sub
    Private Sub optSSconto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optSSconto_0.CheckedChanged, _optSSconto_1.CheckedChanged
        chekka(_optSSconto_0, _imgSSconto_0)
        chekka(_optSSconto_1, _imgSSconto_1)
        'controllo ricarico o sconto
        controllaSconto()
    End Sub
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    Private Sub txtSconto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSconto.KeyPress
        ' Every typed key is replaced with a null character and marked handled, so the discount
        ' changes only through the keypad buttons.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub btnOraCorrente_Click(sender As Object, e As EventArgs) Handles btnOraCorrente.Click
        setOraCorrente(DateTime.Now.Hour.ToString, DateTime.Now.Minute.ToString)
    End Sub
    ''' <summary>
    ''' 24 hour items and 60 minute items, zero-padded to two digits.
    ''' </summary>
    Private Sub CaricaComboOrario()
        'nei combo per la selezione del cambio ora
        Dim num As Short = 0
        For num = 0 To 23
            If num < 10 Then
                cmbOrarioOre.Items.Add("0" & num)
            Else
                cmbOrarioOre.Items.Add(CStr(num))
            End If
        Next
        For num = 0 To 59
            If num < 10 Then
                cmbOrarioMinuti.Items.Add("0" & num)
            Else
                cmbOrarioMinuti.Items.Add(CStr(num))
            End If
        Next
    End Sub
    Private Sub setOraCorrente(ByVal sOra As String, ByVal sMinuti As String)
        'aggiungo lo 0 agli orari di una sola cifra
        If Len(sOra) = 1 Then sOra = "0" & sOra
        If Len(sMinuti) = 1 Then sMinuti = "0" & sMinuti
        cmbOrarioOre.Text = sOra
        cmbOrarioMinuti.Text = sMinuti
    End Sub
End Class
