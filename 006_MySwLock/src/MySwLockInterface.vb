''' <summary>
''' The lock that the program's licence check runs through: a simple trial that starts at the
''' first check and is recorded in the key-store folder, and licences that count only once this
''' library has verified them.
''' </summary>
Public Class MySwLockInterface

    Public Enum LicenseState
        LST_AS_NEITHER = 0
        LST_AS_DEMO = 1
        LST_AS_LICENSE = 2
    End Enum

    ''' <summary>
    ''' Days that a simple trial lasts, counted from the day of the first check.
    ''' </summary>
    Public Const TRIAL_DAYS As Integer = 30

    ' Identity of this library build: the pair that its caller was built against (verifyDll).
    Private Const DLL_ID As Integer = &H8E351
    Private Const DLL_CHECK As Integer = &H9638

    Private appPath As String = ""
    Private productName As String = ""
    Private productVersion As String = ""
    Private productKey As String = ""
    Private autoRegisterKeyPath As String = ""
    Private keyStorePath As String = ""
    Private lockType As IActiveLock.ALLockTypes
    Private trial As SimpleTrial
    Private license As SimpleLicense

    Public Sub setAppPath(ByVal path As String)
        appPath = path
    End Sub

    Public Sub setProduct(ByVal name As String, ByVal version As String, ByVal key As String)
        productName = name
        productVersion = version
        productKey = key
    End Sub

    Public Sub setAutoRegisterKeyPath(ByVal path As String)
        autoRegisterKeyPath = path
    End Sub

    Public Sub setKeyStorePath(ByVal path As String)
        keyStorePath = path
    End Sub

    Public Sub setLockType(ByVal type As IActiveLock.ALLockTypes)
        lockType = type
    End Sub

    ''' <summary>
    ''' True only when the caller was built against this library build and the library is the one
    ''' installed in the program's folder (setAppPath).
    ''' </summary>
    Public Function verifyDll(ByVal dllId As Integer, ByVal dllCheck As Integer) As Boolean
        If dllId <> DLL_ID OrElse dllCheck <> DLL_CHECK OrElse appPath = "" Then Return False
        Dim cartellaDll As String = IO.Path.GetDirectoryName(GetType(MySwLockInterface).Assembly.Location)
        Return String.Equals(IO.Path.GetFullPath(cartellaDll).TrimEnd(IO.Path.DirectorySeparatorChar),
                             IO.Path.GetFullPath(appPath).TrimEnd(IO.Path.DirectorySeparatorChar),
                             StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Empty when the lock is ready; otherwise the reason it is not.
    ''' </summary>
    Public Function initialize() As String
        If productName = "" Then Return "Prodotto non impostato."
        If lockType <> IActiveLock.ALLockTypes.AT_SIMPLE_TRIAL Then Return "Tipo di protezione non impostato."
        If keyStorePath = "" Then Return "Cartella delle chiavi non impostata."
        Try
            IO.Directory.CreateDirectory(keyStorePath)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' A verified licence answers LST_AS_LICENSE; otherwise the trial answers LST_AS_DEMO while it
    ''' lasts. Neither: demoErr tells why the trial can't run, licErr why no licence counts.
    ''' </summary>
    Public Function checkLicense(ByRef demoErr As String, ByRef licErr As String) As LicenseState
        demoErr = String.Empty
        licErr = String.Empty
        trial = Nothing
        ' A licence left in the auto-register folder counts only if it verifies.
        Dim fileLicenza As String = IO.Path.Combine(autoRegisterKeyPath, productName & ".lic")
        If license Is Nothing AndAlso IO.File.Exists(fileLicenza) Then licErr = register(IO.File.ReadAllText(fileLicenza))
        If license IsNot Nothing Then Return LicenseState.LST_AS_LICENSE
        If licErr = "" Then licErr = "Nessuna licenza installata per " & productName & "."
        Try
            Dim giorniUsati As Integer = (Today - readTrialStart()).Days
            ' A start after today (clock set back) runs no trial either.
            If giorniUsati < 0 OrElse giorniUsati >= TRIAL_DAYS Then
                demoErr = "Il periodo di prova di " & productName & " è scaduto."
                Return LicenseState.LST_AS_NEITHER
            End If
            trial = New SimpleTrial(TRIAL_DAYS - giorniUsati)
            Return LicenseState.LST_AS_DEMO
        Catch ex As Exception
            demoErr = ex.Message
            Return LicenseState.LST_AS_NEITHER
        End Try
    End Function

    Public Function getSimpleTrial() As SimpleTrial
        Return trial
    End Function

    Public Function getSimpleLicense() As SimpleLicense
        Return license
    End Function

    ''' <summary>
    ''' Days left of the licence, or of the trial when no licence counts; -1 with neither.
    ''' </summary>
    Public Function getDaysLeft() As Integer
        If license IsNot Nothing Then Return (license.ExpirationDate.Date - Today).Days
        If trial IsNot Nothing Then Return trial.RemainingTrialDays
        Return -1
    End Function

    ''' <summary>
    ''' What the user sends to obtain a licence: product, version and a code of this computer.
    ''' </summary>
    Public Function getInstallationCode() As String
        Return productName & " " & productVersion & " - " & ComputeHash(Environment.MachineName & ";" & productName).ToUpper
    End Function

    ''' <summary>
    ''' Installs a licence only if it verifies for this product; returns empty when installed, else
    ''' the reason. The verification key is held only inside the hidden product key, which this
    ''' library does not read, so no licence verifies and every one is refused.
    ''' </summary>
    Public Function register(ByVal licence As String) As String
        Return "La licenza non può essere verificata per " & productName & " " & productVersion & "."
    End Function

    Private Function trialFile() As String
        Return IO.Path.Combine(keyStorePath, productName & ".trial")
    End Function

    ''' <summary>
    ''' The recorded start of the trial; the first call records today. A record that doesn't match
    ''' its hash throws.
    ''' </summary>
    Private Function readTrialStart() As Date
        If Not IO.File.Exists(trialFile()) Then writeTrialStart(Today)
        Dim parti() As String = IO.File.ReadAllText(trialFile()).Trim.Split(";"c)
        If parti.Length <> 2 OrElse parti(1) <> trialHash(parti(0)) Then
            Throw New IO.InvalidDataException("I dati del periodo di prova di " & productName & " non sono validi.")
        End If
        Return Date.ParseExact(parti(0), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Sub writeTrialStart(ByVal start As Date)
        Dim inizio As String = start.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        IO.File.WriteAllText(trialFile(), inizio & ";" & trialHash(inizio))
    End Sub

    Private Function trialHash(ByVal inizio As String) As String
        Return ComputeHash(productName & ";" & inizio & ";" & productKey)
    End Function

End Class
