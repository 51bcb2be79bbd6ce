Imports TelleLix

''' <summary>The [path] settings of config.ini and the file names that saveImage writes from them.</summary>
Public Class PercorsiTests
    Implements IDisposable

    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    ''' <summary>
    ''' The previous value is kept so that Dispose can put it back after the test.
    ''' </summary>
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
        ' With an empty settings folder, loading gives the default image path.
        mdlTelleLix.caricaConfigurazione()

        Dim cfg = mdlTelleLix.objConfigurazione
        Assert.True(cfg.bPathPredefinito)
        ' The default path is built from cartella with backslashes and upper-case folder names,
        ' and is compared as plain text.
        Assert.Equal(cartella & "\CALRARA\DATA\IMG\CAM\Immagine.bmp", cfg.pathPredefinito)
        ' GetPercorsoFile returns the folder part with its trailing separator, so the file name
        ' can be appended directly.
        Assert.Equal(cartella & "\CALRARA\DATA\IMG\CAM\Immagine_tmp.bmp", mdlTelleLix.GetPercorsoFile(cfg.pathPredefinito) & "Immagine_tmp.bmp")
    End Sub

    <Fact>
    Public Sub PercorsoPersonalizzatoSalvatoVieneRiletto()
        mdlTelleLix.caricaConfigurazione()
        ' As the Options panel does: the radio choice, then the chosen folder.
        SalvaImpostazione("path", "predefinito", CStr(False))
        ' The folder is saved after the radio choice, and the second load reads both values back
        ' from config.ini.
        mdlTelleLix.setPathImmagini(cartella)

        mdlTelleLix.caricaConfigurazione()

        Assert.False(mdlTelleLix.objConfigurazione.bPathPredefinito)
        Assert.Equal(cartella, mdlTelleLix.objConfigurazione.pathImmagini)
        Dim ini As String = IO.File.ReadAllText(IO.Path.Combine(cartella, "Calrara", "config.ini"))
        Assert.Contains("[path]", ini)
        Assert.Contains("predefinito=False", ini)
        Assert.Contains("immagini=" & cartella, ini)

        ' A grab is saved there under the name typed in the save dialog, without extension.
        Using f As New TelleLix.TelleLix, t As New Timer With {.Interval = 50}
            ' campo reads non-public fields of the save dialog's FileDialog by reflection, to
            ' reach its file-name box and its save button.
            Dim campo = Function(nome As String) GetType(FileDialog).GetField(nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.sfdImage)
            AddHandler t.Tick, Sub()
                                   ' The tick does nothing until the window holding the file-name
                                   ' box is shown.
                                   If campo("fileNameComboBox").FindForm() Is Nothing OrElse Not campo("fileNameComboBox").FindForm().Visible Then Exit Sub
                                   t.Stop()
                                   campo("fileNameComboBox").Text = "rossi_mario"
                                   campo("openSaveButton").PerformClick()
                               End Sub
            f.Show()
            f.buttonStart.PerformClick()
            ' The timer starts just before the grab, because the grab opens the save dialog and
            ' blocks until that dialog closes.
            t.Start()
            f.buttonGrab.PerformClick()
        End Using
        ' The name was typed without an extension, and the saved file gets .bmp.
        Assert.True(IO.File.Exists(IO.Path.Combine(cartella, "rossi_mario.bmp")))
    End Sub

End Class
