Imports MySwLock

Public Class ProvaTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own random temporary folder as key store; Dispose deletes it, so a trial
    ''' record left by one test is never seen by another.
    ''' </summary>
    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ''' <summary>
    ''' The lock as the program sets it up (mdlControlliLicenza.myInitLock), on a key-store folder of
    ''' its own.
    ''' </summary>
    Private Function NuovoLock() As MySwLockInterface
        Dim lock As New MySwLockInterface
        ' The app path is the folder holding the library's own assembly;
        ' VerifyDllAccettaSoloQuestaLibreria shows that verifyDll depends on this path.
        lock.setAppPath(IO.Path.GetDirectoryName(GetType(MySwLockInterface).Assembly.Location))
        lock.setProduct("Calrara", "1.0", "chiave")
        ' Both paths point at the same folder, which is where the later tests find Calrara.trial
        ' and place Calrara.lic.
        lock.setAutoRegisterKeyPath(cartella)
        lock.setKeyStorePath(cartella)
        lock.setLockType(IActiveLock.ALLockTypes.AT_SIMPLE_TRIAL)
        ' initialize returns an empty string on success, so any other text fails the test at
        ' setup.
        Assert.Equal("", lock.initialize())
        Return lock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The folder may not exist if nothing was written into it, hence the check before
        ' deleting.
        If IO.Directory.Exists(cartella) Then IO.Directory.Delete(cartella, True)
    End Sub

    <Fact>
    Public Sub PrimoControlloAvviaLaProvaPerTuttoIlPeriodo()
        Dim lock As MySwLockInterface = NuovoLock()
        Dim demoErr As String = "", licErr As String = ""

        ' With no trial record yet, the first check starts the trial: it answers demo with all
        ' TRIAL_DAYS left and no demo error.
        Assert.Equal(MySwLockInterface.LicenseState.LST_AS_DEMO, lock.checkLicense(demoErr, licErr))
        Assert.Equal(MySwLockInterface.TRIAL_DAYS, lock.getSimpleTrial().RemainingTrialDays)
        Assert.Equal("", demoErr)
        ' The start is recorded: a new lock on the same folder finds the same trial.
        Assert.Equal(MySwLockInterface.LicenseState.LST_AS_DEMO, NuovoLock().checkLicense("", ""))
    End Sub

    <Fact>
    Public Sub ProvaScadutaNonRispondeDemoEDaUnErrore()
        Dim lock As MySwLockInterface = NuovoLock()
        ' A start exactly TRIAL_DAYS days back must already count as expired, so the check answers
        ' LST_AS_NEITHER and fills demoErr.
        lock.writeTrialStart(Today.AddDays(-MySwLockInterface.TRIAL_DAYS))
        Dim demoErr As String = "", licErr As String = ""

        Assert.Equal(MySwLockInterface.LicenseState.LST_AS_NEITHER, lock.checkLicense(demoErr, licErr))
        Assert.NotEqual("", demoErr)
        ' isDemo() in Calrara makes this same call and compares with LST_AS_DEMO.
        Assert.NotEqual(MySwLockInterface.LicenseState.LST_AS_DEMO, lock.checkLicense("", ""))
    End Sub

    <Fact>
    Public Sub InizioProvaModificatoNonRispondeDemo()
        Dim lock As MySwLockInterface = NuovoLock()
        ' This first check writes the trial record, Calrara.trial, into the folder.
        lock.checkLicense("", "")
        ' The record starts with the start date as eight yyyyMMdd characters; Substring(8) keeps
        ' the rest unchanged, so only the date moves back by one day and the record no longer
        ' matches itself.
        Dim file As String = IO.Path.Combine(cartella, "Calrara.trial")
        ' Another start with the old hash: the record no longer holds.
        IO.File.WriteAllText(file, Today.AddDays(-1).ToString("yyyyMMdd") & IO.File.ReadAllText(file).Substring(8))
        Dim demoErr As String = "", licErr As String = ""

        Assert.Equal(MySwLockInterface.LicenseState.LST_AS_NEITHER, lock.checkLicense(demoErr, licErr))
        Assert.NotEqual("", demoErr)
    End Sub

    <Fact>
    Public Sub UnaLicenzaNonVerificataNonConta()
        Dim lock As MySwLockInterface = NuovoLock()
        ' A licence file the lock cannot verify: the state stays demo, licErr is filled and no
        ' licence object is kept.
        IO.File.WriteAllText(IO.Path.Combine(cartella, "Calrara.lic"), "Calrara 1.0 licenza")
        Dim demoErr As String = "", licErr As String = ""

        Assert.Equal(MySwLockInterface.LicenseState.LST_AS_DEMO, lock.checkLicense(demoErr, licErr))
        Assert.NotEqual("", licErr)
        Assert.Null(lock.getSimpleLicense())
    End Sub

    <Fact>
    Public Sub VerifyDllAccettaSoloQuestaLibreria()
        Dim lock As MySwLockInterface = NuovoLock()

        ' The pair as given is accepted, and changing the second value by one is refused.
        Assert.True(lock.verifyDll(&H8E351, &H9638))
        Assert.False(lock.verifyDll(&H8E351, &H9639))
        ' With the app path moved to the temporary folder, the same pair is refused, so the check
        ' reads from the app path.
        lock.setAppPath(cartella)
        Assert.False(lock.verifyDll(&H8E351, &H9638))
    End Sub

End Class
