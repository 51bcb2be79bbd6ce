Imports TelleLix.capture
Imports TelleLix.mdlINI
Imports TelleLix.mdlTelleLix
Imports System.Runtime.InteropServices
Public Class TelleLix

    Private iDevice As Integer = 0 ' Device corrente
    Private hHwnd As Integer 'Handle alla finestra di anteprima

    ' Dimensioni finestra principale e opzioni
    Private Const WIDTH_MAIN As Int16 = 553
    Private Const HEIGHT_MAIN As Int16 = 361
    Private Const HEIGHT_OPT As Int16 = 612

    ' **** FUNZIONI GENERICHE DI GESTIONE FINESTRA ****

    Private Sub TelleLix_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        StopPreview()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Imposta l'altezza della finestra in modo da nascondere il pannello delle opzioni
        Me.Height = HEIGHT_MAIN
        Me.Show()

        inizializzaForm()
        LoadDeviceList()
        checkDeviceList()
        ' Runs last because AvviaCam reads cmbDevices.SelectedIndex, which is set only after the
        ' device list is loaded.
        getParametriApertura()
    End Sub

    Private Sub LoadDeviceList()
        ' Carica le periferiche disponibili nella combo delle periferiche

        Dim strName As String = Space(100)
        Dim strVer As String = Space(100)
        Dim bRet As Boolean
        Dim i As Integer = 0

        ' Pulizia della combo
        cmbDevices.Items.Clear()

        ' Carica le periferiche
        Do
            ' Drivers are probed from index 0 and the loop ends at the first index that fails.
            ' Combo position therefore equals driver index, which AvviaCam relies on.
            bRet = capGetDriverDescriptionA(CType(i, Int16), strName, 100, strVer, 100)
            If bRet Then
                cmbDevices.Items.Add(strName.Trim)
            End If
            i = i + 1
        Loop Until bRet = False

        If cmbDevices.Items.Count > 0 Then cmbDevices.SelectedIndex = 0

    End Sub

    Private Sub checkDeviceList()

        ' Controlla che le periferiche siano state trovate e regola il comportamento di conseguenza

        If cmbDevices.Items.Count > 0 Then
            cmbDevices.SelectedIndex = 0

            enableForm()
            buttonStop.Enabled = False
            buttonOptions.Enabled = True
        Else
            ' Non sono state trovate periferiche pronte
            cmbDevices.Items.Add("Nessun device trovato")
            buttonOptions.Enabled = False
        End If

    End Sub

    Private Sub enableForm()
        ' Abilita il form
        txtFileName.Enabled = True
        buttonSave.Enabled = True
        buttonStart.Enabled = True
    End Sub


    ' **** WEBCAM ****

    Private Sub buttonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonStart.Click
        AvviaCam()
    End Sub

    Private Sub AvviaCam()

        ' Esito dell'avvio dell'anteprima
        Dim bRet As Boolean

        ' Carica lo stream video della webcam selezionata e lo invia alla finestra di anteprima

        iDevice = cmbDevices.SelectedIndex
        bRet = StartPreview()

        ' The buttons follow the outcome, so Grab is usable only while a preview window exists.
        buttonStart.Enabled = Not bRet
        buttonStop.Enabled = bRet
        buttonGrab.Enabled = bRet

    End Sub


    Private Function StartPreview() As Boolean

8:      ' Questa funzione inizializza la periferica, ne cattura lo stream video (attraverso il control
        ' objPreview) e lo invia alla finestra di anteprima 

20:     ' Crea la finestra di cattura all'interno del picture box
        ' &H50000000 is WS_CHILD Or WS_VISIBLE, so the capture window lives inside objPreview. The
        ' 640x480 size is replaced by SetWindowPos below.
        hHwnd = capCreateCaptureWindowA(CStr(iDevice), &H50000000, 0, 0, 640, 480, objPreview.Handle.ToInt32, 0)

23:     ' Tenta la connessione al driver di acquisizione
        ' &H40A is WM_CAP_DRIVER_CONNECT. iDevice must be the same index that
        ' capGetDriverDescriptionA used to list the driver.
        If SendMessage(hHwnd, &H40A, iDevice, 0) Then

27:         ' Attiva il ridimensionamento dell'immagine
            ' 1077 is WM_CAP_SET_SCALE; -1 stretches the frame to the window size.
            SendMessage(hHwnd, 1077, -1, 0)

29:         ' Imposta la frequenza dell'anteprima
            ' 1076 is WM_CAP_SET_PREVIEWRATE: 66 ms between frames, about 15 frames per second.
            SendMessage(hHwnd, 1076, 66, 0) ' 66 ms

33:         ' Avvia l'anteprima
            ' 1074 is WM_CAP_SET_PREVIEW; -1 turns preview on.
            SendMessage(hHwnd, 1074, -1, 0)

35:         ' Ridimensiona la finestra interna al controllo PictureBox
            ' Flags 6 are SWP_NOMOVE Or SWP_NOZORDER, so only the size changes, here to 352x288.
            SetWindowPos(hHwnd, 1, 0, 0, objPreview.Width, objPreview.Height, 6)

38:         ' Nessun errore, e pronto a trasmettere tutto così com'è
            Return True
        Else

42:         ' Distrugge la finestra in caso di non connessione
            DestroyWindow(hHwnd)
            MsgBox("Impossibile accedere alla periferica di acquisizione." + vbCrLf + _
                   "Verificare che la periferica sia collegata correttamente al computer e riprovare.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "ERRORE")
            Return False
        End If

    End Function

    Private Sub buttonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonStop.Click
        StopPreview()
    End Sub

    Private Sub StopPreview()

        'disconnette il driver, pone fine all'anteprima webcam e rilascia le risorse
        SendMessage(hHwnd, 1035, iDevice, 0)
        DestroyWindow(hHwnd)

        buttonStop.Enabled = False
        buttonStart.Enabled = True

        buttonGrab.Enabled = False

    End Sub


    ' **** CONFIGURAZIONE ****
    ' *** Funzioni per la gestione delle variabili d'ambiente della configurazione di TelleLix ***

    Private Sub buttonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSave.Click
        Dim oBrowseForm As New FolderBrowserDialog
        Dim result As DialogResult

        oBrowseForm.RootFolder = Environment.SpecialFolder.Desktop

        result = oBrowseForm.ShowDialog()

        ' Controlla il risultato della scelta (OK o Annulla) e risponde di conseguenza
        If result = Windows.Forms.DialogResult.OK Then
            setPathImmagini(oBrowseForm.SelectedPath)
            txtFileName.Text = oBrowseForm.SelectedPath
        End If

    End Sub

    Private Sub buttonGrab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonGrab.Click
        saveImage()
    End Sub

    Public Sub saveImage()

        Dim extImage As String = ".bmp"
        Dim percorsoTemp As String, percorsoSalvataggio As String
        Dim percorsoParziale As String

51:     ' Salva l'immagine attualmente inviata allo stream video
        percorsoParziale = GetPercorsoFile(objConfigurazione.pathPredefinito)
        If Not System.IO.Directory.Exists(percorsoParziale) Then
            System.IO.Directory.CreateDirectory(percorsoParziale)
        End If
        ' The file name is appended directly, so percorsoParziale must already end with a path
        ' separator.
        percorsoTemp = percorsoParziale & "Immagine_tmp.bmp"

        ' Controlla se il file esiste prima di rimuoverlo
        If System.IO.File.Exists(percorsoTemp) Then
            ' The old temp file is removed first, so a stale frame is not copied if the capture
            ' writes nothing.
            My.Computer.FileSystem.DeleteFile(percorsoTemp, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
        End If

        ' &H419 is WM_CAP_FILE_SAVEDIB: it writes the current frame as a bitmap to percorsoTemp.
        SendMessage(hHwnd, &H419, 0, percorsoTemp)

        percorsoSalvataggio = ""
        ' Muove l'immagine nel percorso predefinito, dopodiché controlla se l'utente ha scelto di utilizzare
        ' un percorso secondario o meno
        If Not objConfigurazione.bPathPredefinito Then
            sfdImage.InitialDirectory = txtFileName.Text
            sfdImage.Title = "Scegli il nome con cui salvare l'immagine"
            ' Mostra la finestra di dialogo per il salvataggio manuale
            If sfdImage.ShowDialog = Windows.Forms.DialogResult.OK Then
                percorsoSalvataggio = sfdImage.FileName
                ' Se il nome dell'immagine non ha l'estensione, la aggiunge manualmente
                If Not LCase(Mid(percorsoSalvataggio, Len(percorsoSalvataggio) - 3)) = extImage Then
                    percorsoSalvataggio = percorsoSalvataggio & extImage
                End If
                ' Salvataggio su percorso secondario e principale
                My.Computer.FileSystem.CopyFile(percorsoTemp, objConfigurazione.pathPredefinito, True)
                ' Copies from the file just written to the default path, so this must follow the
                ' previous copy.
                My.Computer.FileSystem.CopyFile(objConfigurazione.pathPredefinito, percorsoSalvataggio, True)
            End If
        Else
            ' Salvataggio sul percorso predefinito
            My.Computer.FileSystem.CopyFile(percorsoTemp, objConfigurazione.pathPredefinito, True)
        End If

    End Sub

    Private Sub inizializzaForm()
        caricaConfigurazione()
        ' A saved folder that no longer exists is shown as empty.
        If System.IO.Directory.Exists(objConfigurazione.pathImmagini) Then
            txtFileName.Text = objConfigurazione.pathImmagini
        Else
            txtFileName.Text = ""
        End If
        If objConfigurazione.bPathPredefinito Then
            radioDefaultPath.Checked = True
            panPathCustom.Enabled = False
        Else
            radioCustomPath.Checked = True
        End If
    End Sub


    ' **** OPZIONI ****
    ' *** Cambia il percorso predefinito in base alla selezione ***

    Private Sub controllaPathChekkato()
        ' The choice is written to the settings and to objConfigurazione, then INI.Salva persists
        ' it.
        SalvaImpostazione("path", "predefinito", CStr(radioDefaultPath.Checked))
        panPathCustom.Enabled = radioCustomPath.Checked
        objConfigurazione.bPathPredefinito = radioDefaultPath.Checked
        INI.Salva()
    End Sub

    Private Sub radioDefaultPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioDefaultPath.Click
        controllaPathChekkato()
    End Sub

    Private Sub radioCustomPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioCustomPath.Click
        controllaPathChekkato()
    End Sub

    Private Sub getParametriApertura()
        ' The switch must match "/auto" exactly as one whole argument.
        If My.Application.CommandLineArgs.Contains("/auto") Then
            AvviaCam()
        End If
    End Sub

    Private Sub buttonOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOptions.Click
        ' Imposta l'altezza della finestra in modo da mostrare il pannello delle opzioni
        Me.Height = HEIGHT_OPT
    End Sub

    Private Sub buttonCloseOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCloseOptions.Click
        ' Imposta l'altezza della finestra in modo da nascondere il pannello delle opzioni
        Me.Height = HEIGHT_MAIN
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
