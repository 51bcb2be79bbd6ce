Imports TelleLix

''' <summary>The [path] settings of config.ini and the file names that saveImage writes from them.</summary>
Public Class PercorsiTests
    Implements IDisposable

    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly precedente As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub New()
        ' Under Mono %APPDATA% is XDG_CONFIG_HOME: each test gets its own empty settings folder.
        IO.Directory.CreateDirectory(cartella)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", precedente)
        IO.Directory.Delete(cartella, True)
    End Sub

    <Fact>
    Public Sub SenzaImpostazioniSalvaNelPercorsoPredefinito()
        mdlTelleLix.caricaConfigurazione()

        Dim cfg = mdlTelleLix.objConfigurazione
        Assert.True(cfg.bPathPredefinito)
        Assert.Equal(cartella & "\CALRARA\DATA\IMG\CAM\Immagine.bmp", cfg.pathPredefinito)
        Assert.Equal(cartella & "\CALRARA\DATA\IMG\CAM\Immagine_tmp.bmp", mdlTelleLix.GetPercorsoFile(cfg.pathPredefinito) & "Immagine_tmp.bmp")
    End Sub

    <Fact>
    Public Sub PercorsoPersonalizzatoSalvatoVieneRiletto()
        mdlTelleLix.caricaConfigurazione()
        ' As the Options panel does: the radio choice, then the chosen folder.
        SalvaImpostazione("path", "predefinito", CStr(False))
        mdlTelleLix.setPathImmagini("/tmp/foto")

        mdlTelleLix.caricaConfigurazione()

        Assert.False(mdlTelleLix.objConfigurazione.bPathPredefinito)
        Assert.Equal("/tmp/foto", mdlTelleLix.objConfigurazione.pathImmagini)
        Dim ini As String = IO.File.ReadAllText(IO.Path.Combine(cartella, "Calrara", "config.ini"))
        Assert.Contains("[path]", ini)
        Assert.Contains("predefinito=False", ini)
        Assert.Contains("immagini=/tmp/foto", ini)
    End Sub

    <Theory>
    <InlineData("C:\img\Immagine.bmp", "C:\img\")>
    <InlineData("Immagine.bmp", "Immagine.bmp")>
    Public Sub GetPercorsoFileTieneLaBarraFinale(nome As String, atteso As String)
        Assert.Equal(atteso, mdlTelleLix.GetPercorsoFile(nome))
    End Sub

End Class
