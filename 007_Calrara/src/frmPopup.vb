''' <summary>
''' Shows a small topmost notice in a screen corner that fades in, waits about three seconds, then
''' fades out and closes itself. MostraMessageBox sets icon and text, places the form next to the
''' taskbar and starts timerVisibilita, whose ticks step Opacity by 0.2 using two Static locals.
''' Clicking picChiudi stops the timer and closes the form at once.
''' </summary>
Public Class frmPopup
    '
    '   VIENE CHIUSO SEMPLICEMENTE CLICCANDO SULLA X
    '

    Private Sub picChiudi_Click(sender As Object, e As EventArgs) Handles picChiudi.Click
        timerVisibilita.Stop()
        timerVisibilita.Enabled = False
        Me.Opacity = 0
        Me.Close()
    End Sub

    Public Sub MostraMessageBox(ByVal messaggio As String, ByVal caption As String, ByVal tipo As Short)
        ' Starting fully transparent lets the timer's fade-in be the first thing seen; a tipo
        ' other than 1 or 2 leaves the icon unchanged.
        Me.Opacity = 0
        Select Case tipo
            Case 1
                picIcona.Image = imgIcone.Images("ok")
            Case 2
                picIcona.Image = imgIcone.Images("notok")
        End Select
        lblNome.Text = caption
        lblMessaggio.Text = messaggio
        'POSIZIONA LA FORM IN BASSO A DESTRA
        PosizionaFormInAngolo(Me)
        Me.TopMost = True
        Me.Show()
        timerVisibilita.Enabled = True
        timerVisibilita.Start()
    End Sub

    Private Sub PosizionaFormInAngolo(ByVal frm As Form)
        Dim scr As System.Windows.Forms.Screen = System.Windows.Forms.Screen.PrimaryScreen
        '' BARRA DELLE NOTIFICHE SOPRA
        If scr.Bounds.Top <> scr.WorkingArea.Top Then
            ' A top edge that differs from the working area means the taskbar is on top, so the
            ' form goes to the top-right corner.
            frm.Left = scr.Bounds.Right - frm.Width
            frm.Top = scr.WorkingArea.Top
        Else
            '' BARRA DELLE NOTIFICHE LATERALE
            If scr.Bounds.Left <> scr.WorkingArea.Left Then
                ' A differing left edge means the taskbar is on the left, so the form goes
                ' bottom-left.
                frm.Left = scr.WorkingArea.Left
                frm.Top = scr.WorkingArea.Bottom - frm.Height

            Else
                '' BARRA DELLE NOTIFICHE SOTTO
                frm.Left = scr.WorkingArea.Right - frm.Width
                frm.Top = scr.WorkingArea.Bottom - frm.Height
            End If
        End If
    End Sub

    Private Sub timerVisibilita_Tick(sender As Object, e As EventArgs) Handles timerVisibilita.Tick
        '   VIENE CHIUSO SEMPLICEMENTE CLICCANDO SULLA X
        '   DOPO 3 SECONDI RIPARTE IL TIMER
        '   SE NON L'HO CHIUSA PARTE L'EFFETTO FADEOUT

        Static alpha As Double = 0
        ' Static locals keep their values between ticks; start stays True while fading in.
        Static start As Boolean = True

        If alpha < 1 And start Then
            alpha += 0.2
        Else
            If alpha > 0 Then
                start = False
                ' The pause runs only when alpha equals exactly 1. The timer stops and a DoEvents
                ' loop keeps the form responsive for about three seconds, so picChiudi can close
                ' it meanwhile.
                If alpha = 1 Then
                    timerVisibilita.Stop()
                    timerVisibilita.Enabled = False
                    Dim inizioAttesa As DateTime = Now
                    Dim fineAttesa As DateTime = DateAdd(DateInterval.Second, 3, Now)
                    While DateDiff(DateInterval.Second, inizioAttesa, fineAttesa) > 0
                        Application.DoEvents()
                        inizioAttesa = Now
                    End While
                    ' The form may have been closed during the wait, so stop before restarting the
                    ' timer.
                    If Me.IsDisposed Then
                        Exit Sub
                    End If
                    timerVisibilita.Enabled = True
                    timerVisibilita.Start()
                End If
                alpha -= 0.2
            Else
                timerVisibilita.Stop()
                timerVisibilita.Enabled = False
                ' Resetting start means a later fade on this instance begins by fading in again.
                start = True
                Me.Close()
                Exit Sub
            End If
        End If

        Me.Opacity = alpha
    End Sub

End Class
