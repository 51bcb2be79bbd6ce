''' <summary>
''' Drives the MySwLock licensing component for the application. myInitLock must run first: it sets
''' paths, product data and lock type on the shared interface object, then checks the library and
''' initializes it. checkAndManageLicense then asks that object for the license state. It fills the
''' shared infoLicenza record with trial placeholders or with data read from the registered license.
''' It returns an empty string only for a full license that passes every check, the result of
''' ImpostaAvvioDemo for a trial, and the NON_VALIDA state otherwise.
''' </summary>
Module mdlControlliLicenza

    Public Const IDSOFT As Short = 1

    ''' <summary>
    ''' One instance is shared by every routine here, so the settings made in myInitLock stay in
    ''' force for later checkLicense calls.
    ''' </summary>
    Public mySwLockI As New MySwLock.MySwLockInterface
    Public myTrial As MySwLock.SimpleTrial
    Public myLicense As MySwLock.SimpleLicense

    ''' <summary>
    ''' License outcomes ordered from worst (negative) to best; checkAndManageLicense returns them
    ''' through its String result.
    ''' </summary>
    Enum StatoLicenza
        NON_PRESENTE = -2
        NON_VALIDA = -1
        SCADUTA = 0
        CONTROLLO_NEGATIVO = 1
        CONTROLLO_POSITIVO = 2
        VALIDA = 3
    End Enum

    ''' <summary>
    ''' Summary of the active license, filled by checkAndManageLicense. In trial mode most text
    ''' fields hold the placeholder "Trial".
    ''' </summary>
    Public Structure objLicenza
        Public strSerialNumber As String
        Public strDriveType As String
        Public strChiave As String
        Public strCliente As String
        Public strValidita As String
        Public nLicenze As Short
        Public nGestioni As Short
        Public strGestioni As String
        Public strVersione As String
        Public strLicenza As String
        Public strAddons As String
    End Structure

    Private Const PROD_KEY As String = "386.391.2CB.21B.210.226.23C.294.386.391.2CB.339.457.533.3B2.42B.4A4.507.457.2AA.294.34F.4C5.44C.507.4A4.507.4F1.2AA.226.3C8.4FC.4D0.42B.512.507.46D.441.4DB.226.3DE.4D0.35A.4D0.1D9.4FC.391.507.4AF.48E.4E6.483.4F1.457.1D9.4E6.457.391.391.441.35A.4D0.528.25D.210.370.391.3DE.391.231.25D.34F.23C.4E6.210.205.46D.32E.483.483.53E.436.252.2CB.436.1D9.3DE.2F7.3DE.39C.25D.339.2EC.302.231.4DB.3D3.3B2.37B.4BA.35A.365.42B.441.483.2EC.512.268.365.344.391.247.231.231.499.210.34F.252.30D.42B.23C.507.53E.302.39C.386.23C.370.25D.370.4C5.499.2CB.391.478.231.252.3BD.226.2F7.370.25D.268.3D3.51D.436.3B2.39C.2CB.391.4AF.3C8.2E1.2D6.268.1D9.4BA.3B2.4BA.483.4FC.4FC.528.39C.507.30D.499.3DE.39C.4DB.499.436.2CB.462.247.462.30D.4E6.4D0.46D.478.302.34F.2D6.4DB.436.2F7.4FC.21B.268.53E.23C.339.268.344.39C.44C.4A4.21B.210.29F.294.205.34F.4C5.44C.507.4A4.507.4F1.2AA.294.2F7.528.4D0.4C5.4BA.457.4BA.4FC.2AA.2CB.37B.2CB.2D6.294.205.2F7.528.4D0.4C5.4BA.457.4BA.4FC.2AA.294.205.386.391.2CB.339.457.533.3B2.42B.4A4.507.457.2AA"

    Public Function AppVersion() As String
        Dim myVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Return myVersionInfo.FileMajorPart & "." & myVersionInfo.FileMinorPart & "." & myVersionInfo.FileBuildPart
    End Function

    ''' <summary>
    ''' Only major.minor is passed to the lock, so a build-number change does not alter the product
    ''' version it registers.
    ''' </summary>
    Public Function AppVersionForMySwLock() As String
        Dim myVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Return myVersionInfo.FileMajorPart & "." & myVersionInfo.FileMinorPart
    End Function

    Sub myInitLock()

        mySwLockI.setAppPath(System.Windows.Forms.Application.StartupPath)
        mySwLockI.setProduct(My.Application.Info.ProductName, AppVersionForMySwLock, PROD_KEY)
        ' The auto-register path and the key store share the same folder: ApplicationData plus the
        ' product name with its spaces removed.
        mySwLockI.setAutoRegisterKeyPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Replace(My.Application.Info.ProductName, " ", ""))
        mySwLockI.setKeyStorePath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Replace(My.Application.Info.ProductName, " ", ""))
        mySwLockI.setLockType(MySwLock.IActiveLock.ALLockTypes.AT_SIMPLE_TRIAL)
        ' If the library check fails, the program stops at once via End, before initialize is
        ' reached.
        If Not mySwLockI.verifyDll(&H8E351, &H9638) Then
            MsgBox("Alcune librerie sono state manomesse. Reinstallare il programma.", MsgBoxStyle.Critical)
            End
        End If
        ' An empty result means success. Any other text is shown as an error, but execution
        ' continues.
        Dim esito As String = mySwLockI.initialize
        If Not esito.Equals(String.Empty) Then
            MsgBox(esito, MsgBoxStyle.Critical)
        End If
    End Sub

    Const MSG_LICENZA_SCADUTA = "La licenza è scaduta, occorre rinnovarla per poter utilizzare il programma!"
    Const MSG_LICENZA_INVALIDA = "La licenza installata non è valida sulla postazione in uso!"
    Const GIORNI_PREAVVISO_SCADENZA_DEMO = 30
    Const MSG_LICENZA_IN_SCADENZA As String = "La licenza in uso è in scadenza! Richiedere una nuova licenza?"
    Const MSG_LICENZA_NON_INSTALLATA As String = "Nessuna licenza installata! Si è già in possesso di una licenza o è necessario richiederne una nuova?" & vbCrLf & vbCrLf & "(SI = Sarà possibile caricare una licenza" & vbCrLf & "NO = Sarà possibile richiedere una licenza" & vbCrLf & "ANNULLA = Il programma verrà chiuso)"
    Const CHIAVE_VERSIONE = "WTIOEJRW"
    Const SEPARATORE = "?"
    Public infoLicenza As objLicenza
    Private strSectLic As String = "INFO"
    Public strLicenzaInstallata As String = ""
    Public vtDecod() As String
    Public PROG_LICENZA As String = "RichiestaLicenzaCalrara.exe"
    Public dtAp As String
    Public Const MINUTI_CONTROLLO_LICENZA As Integer = 5

    Public Function checkAndManageLicense(showDemoMsg As Boolean, showExpiringLic As Boolean) As String
        Dim demoErr As String = String.Empty
        Dim licErr As String = String.Empty
        ' Only the demo and license states return from inside the Select; every other state falls
        ' through to the error report below.
        Select Case mySwLockI.checkLicense(demoErr, licErr)
            Case MySwLockInterface.LicenseState.LST_AS_DEMO
                myTrial = mySwLockI.getSimpleTrial
                If showDemoMsg Then
                    frmMsgDemo.Text = My.Application.Info.ProductName & " - versione demo -"
                    frmMsgDemo.lblScadenza.Text = "Questa versione è valida per altri " & myTrial.RemainingTrialDays & " giorni."
                    ' ShowDialog throws if the form is already shown, so the dialog is opened only
                    ' when it is not visible.
                    If Not frmMsgDemo.Visible Then
                        frmMsgDemo.ShowDialog()
                    End If
                End If
                With infoLicenza
                    .strDriveType = "Trial"
                    .strSerialNumber = "Trial"
                    .strChiave = "Trial"
                    .strCliente = "Trial"
                    ' Validity is twelve characters: today's date as ddMMyy, then the date
                    ' RemainingTrialDays ahead in the same format.
                    .strValidita = Now.ToString("ddMMyy") & Now.Add(New TimeSpan(myTrial.RemainingTrialDays, 0, 0, 0, 0)).ToString("ddMMyy")
                    .nLicenze = 1
                    .nGestioni = 7
                    .strGestioni = Dec("21B.289.226.289.231.289.23C.289.247.289.252.289.25D.289")
                    .strVersione = AppVersion()
                    .strLicenza = "Trial"
                    .strAddons = Dec("21B.289.226.289.231.289")
                End With
                ' The trial outcome is whatever ImpostaAvvioDemo returns, not a value set here.
                Return ImpostaAvvioDemo()
            Case MySwLockInterface.LicenseState.LST_AS_LICENSE
                myLicense = mySwLockI.getSimpleLicense
                If showExpiringLic Then
                    Dim remainDays As Integer = mySwLockI.getDaysLeft()
                    ' The warning covers 0 to 30 remaining days inclusive. Answering Yes returns
                    ' NON_VALIDA so the caller treats the license as unusable. Answering No goes
                    ' on to load the license data.
                    If remainDays >= 0 AndAlso remainDays <= GIORNI_PREAVVISO_SCADENZA_DEMO Then
                        If MessageBox.Show(MSG_LICENZA_IN_SCADENZA & vbCrLf & vbCrLf & "(Giorni rimanenti: " & remainDays & ")", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Return StatoLicenza.NON_VALIDA
                        End If
                    End If
                End If
                With infoLicenza
                    .strDriveType = "Hard Drive"
                    .strSerialNumber = "Private"
                    .strChiave = "Private"
                    .strCliente = myLicense.RegisteredUser
                    ' The start date is rebuilt by subtracting UsedDays from today, then the
                    ' expiration date is appended, both as ddMMyy.
                    .strValidita = Now.Subtract(New TimeSpan(myLicense.UsedDays, 0, 0, 0, 0)).ToString("ddMMyy") & myLicense.ExpirationDate.ToString("ddMMyy")
                    ' A "Single" license class counts as one seat; any other class takes MaxCount.
                    If myLicense.LicenseClass.Equals("Single") Then
                        .nLicenze = 1
                    Else
                        .nLicenze = myLicense.MaxCount()
                    End If
                    Dim vtComp As String()
                    ' RegisteredLevel must split on "?" into exactly two parts: add-ons first,
                    ' modules second. Any other count rejects the license.
                    vtComp = Split(myLicense.RegisteredLevel, SEPARATORE)
                    If Not vtComp.Length = 2 Then
                        MessageBox.Show("I dati nella licenza sono errati. Richiedere una nuova licenza.", "Errore licenza", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return StatoLicenza.NON_VALIDA
                    End If
                    ' The add-on part must contain "1;" or the license is rejected for lacking
                    ' this application.
                    If Not vtComp(0).Contains("1;") Then
                        MessageBox.Show("Nella licenza manca l'applicativo Calrara. Richiedere una nuova licenza.", "Errore licenza", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return StatoLicenza.NON_VALIDA
                    End If
                    ' Counts each digit followed by a semicolon. For example, a module part of
                    ' "1;2;3;" gives nGestioni = 3.
                    .nGestioni = CShort(System.Text.RegularExpressions.Regex.Matches(vtComp(1), "\d;").Count)
                    .strGestioni = vtComp(1)
                    .strVersione = myLicense.SoftwareVersion()
                    .strLicenza = "Private"
                    .strAddons = vtComp(0)
                End With
                Return String.Empty
        End Select
        ' The demo error is shown when it has text. Otherwise the license error is shown, even if
        ' that one is blank.
        If demoErr.Trim.Equals(String.Empty) Then
            MessageBox.Show(licErr, "Errore licenza", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(demoErr, "Errore demo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Reached for every state other than demo and license; the enum value is converted to the
        ' String return type.
        Return StatoLicenza.NON_VALIDA
    End Function

    ''' <summary>
    ''' Runs a fresh checkLicense each time instead of reading infoLicenza, so it reflects the
    ''' lock's current state.
    ''' </summary>
    Public Function isDemo() As Boolean
        Return mySwLockI.checkLicense("", "") = MySwLockInterface.LicenseState.LST_AS_DEMO
    End Function

End Module
