''' <summary>
''' The jobs of frmConfigurazione, installed in the settings folder Calrara\ itself. The start runs
''' behind the licence check (a new trial), and Amministratore is logged in. Every dialog (the form
''' under test is not one) gets the queued answers.
''' </summary>
Public Class ConfigurazioneTests
    Inherits Resort

    Private ReadOnly f As frmConfigurazione

    Public Sub New()
        MyBase.New("Calrara")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        Avvisi.Add(GetType(Form)) ' the trial's notice too
        ' The lock as myInitLock sets it up, but for the program's folder, which the test host isn't.
        mdlControlliLicenza.mySwLockI = New MySwLock.MySwLockInterface
        mdlControlliLicenza.mySwLockI.setProduct("Calrara", "1.0", "chiave")
        mdlControlliLicenza.mySwLockI.setAutoRegisterKeyPath(installazione)
        mdlControlliLicenza.mySwLockI.setKeyStorePath(installazione)
        mdlControlliLicenza.mySwLockI.setLockType(MySwLock.IActiveLock.ALLockTypes.AT_SIMPLE_TRIAL)
        mdlPublic.SettaPathIniCalrara()
        Con(Sub() Assert.Equal("Amministratore", mdlControlliLicenza.checkAndManageLicense(True, True)))
        Assert.True(mdlParametriDaMain.inizializzaParametriXAvvio())
        mdlPublic.strIDUtenteLoggato = "1"
        mdlPublic.strNomeUtenteLoggato = "AMMINISTRATORE" ' as frmLogIn sets it
        mdlPublic.bIsAmministratoreLoggato = True
        mdlPublic.nPrivilegi = Privilegi.AMMINISTRATORE
        ' Two applications installed, as frmMain sets them from the licence.
        Valore("update tblApplicazioni set bInstallato=1 where id in (2,5)")
        f = New frmConfigurazione
        Con(Sub() f.Show())
        Messaggi.Clear()
    End Sub

    Private Function Chiama(ByVal metodo As String, ParamArray argomenti() As Object) As Object
        Return GetType(frmConfigurazione).GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, argomenti)
    End Function

    <Fact>
    Public Sub CartellaDatabaseLocaleODiRete()
        Dim rete As String = IO.Path.Combine(cartella, "Server")
        Con(Sub()
                Chiama("CambiaCartellaDatabase", IO.Path.Combine(cartella, "Altro"))
                Chiama("CambiaCartellaDatabase", "\\" & rete)
            End Sub)
        ' A folder on this computer, then a network folder with no database in it, are refused.
        Assert.Equal({"ERRORE PERCORSO DATABASE", "ERRORE PERCORSO DATABASE"}, Messaggi)
        Assert.Equal("", f.txtPathDatabaseRete.Text)

        CreaDatabase(rete).Close()
        f.rdDatabaseReteNoChange.Checked = True
        f.txtPathDatabaseRete.Text = rete
        Con(Sub() f.cmdSceltaSalva.PerformClick())
        Dim ini As String = IO.File.ReadAllText(IO.Path.Combine(installazione, "config.ini"))
        Assert.Contains("Installazione=" & rete, ini)
        Assert.Contains("Locale=False", ini)
        Assert.Contains(rete, mdlGenericFunction.strConn)
        Assert.False(mdlParametriDaMain.bSonoServer)

        f.rdDatabaseLocaliNoChange.Checked = True
        Con(Sub() f.cmdSceltaSalva.PerformClick())
        Assert.Contains("Locale=True", IO.File.ReadAllText(IO.Path.Combine(installazione, "config.ini")))
        Assert.True(IO.File.Exists(mdlParametriDaMain.objConnessioni.pathDBomnia))
        Assert.Contains(installazione, mdlGenericFunction.strConn)
    End Sub

    <Fact>
    Public Sub UtentiAbilitazioniEPassword()
        Con(Sub()
                f._Toolbar1_Button1.PerformClick()
                f.cmbNomeUtente.Text = "Cassa"
                f.txtPasswordUtente.Text = "pw"
                f.chkAbilitato.Checked = True
                f.txtNomeUtenteVisualizzato.Text = "PC1"
                f.lstUtenteGestione.Items(0).Checked = True
                f._Toolbar1_Button2.PerformClick()
            End Sub)
        Dim id As Long = CLng(Valore("select id from tblUtenti where x1='Cassa' and x2='pw' and x3<>0 and x4=0 and x6='PC1'"))
        Assert.Equal(f.lstUtenteGestione.Items(0).Tag.ToString(), Valore("select group_concat(idapplicazione) from tblAbilitazioniUtenti where idutente=" & id).ToString())

        ' The built-in administrator can't be deleted; the new user can.
        Con(Sub()
                For Each riga As ListViewItem In f.lstUtenti.Items
                    f.lstUtenti.FocusedItem = riga
                    riga.Selected = True
                    f._Toolbar1_Button4.PerformClick()
                Next
            End Sub)
        Assert.Contains("TENTATIVO DI ELIMINAZIONE NON RIUSCITO", Messaggi)
        Assert.Equal("Amministratore", Valore("select group_concat(x1) from tblUtenti"))

        Risposte.Enqueue(DialogResult.Yes)
        f.txtPasswordUtenteConnesso.Text = ""
        f.txtNuovaPassword.Text = "nuova"
        f.txtConfermaNuovaPassword.Text = "nuova"
        Con(Sub() f.cmdSceltaSalvaDatiAccesso.PerformClick())
        Assert.Equal("nuova", Valore("select x2 from tblUtenti where id=1"))
    End Sub

    <Fact>
    Public Sub IntestazioneStampeConLogo()
        Dim logo As String = installazione & "\Data\IMG\logo.png"
        Using bmp As New Bitmap(4, 4)
            bmp.Save(IO.Path.Combine(installazione, "Data", "IMG", "logo.png"))
        End Using
        f._txtIntestazioneAzienda_0.Text = "Lido Azzurro"
        f._txtIntestazioneAzienda_5.Text = "01234567890"
        f._txtIntestazioneAzienda_6.Text = logo
        Con(Sub() f.cmdSceltaSalva.PerformClick())
        Assert.Equal(1L, Valore("select count(*) from tblIntestazione"))
        Assert.Equal("Lido Azzurro|01234567890", Valore("select nome||'|'||piva from tblIntestazione"))

        ' The printouts read the header at the start; the form shows the logo again.
        mdlParametriDaMain.inizializzaParametriXAvvio()
        Assert.Equal("Lido Azzurro", mdlPublic.intestazioneStampe.nome)
        Dim g As New frmConfigurazione
        Con(Sub() g.Show())
        Assert.Equal(logo, g._txtIntestazioneAzienda_6.Text)
        Assert.NotNull(g.picLogo.BackgroundImage)
    End Sub

    <Fact>
    Public Sub ApplicazioniDaiModuliDellaLicenzaOrariESfondo()
        ' The trial's modules are the licence's add-ons that have a program folder (those in Calrara).
        Dim addons As String = mdlControlliLicenza.infoLicenza.strAddons
        Assert.True(Valore("select group_concat(id||';','') from tblInstallazioni").ToString().Split(";"c).All(Function(id) addons.Contains(id & ";")))
        Assert.True(addons.Contains("3;") = mdlParametriDaMain.objInstallazioni.ATTIVITA AndAlso addons.Contains("4;") = mdlParametriDaMain.objInstallazioni.ALLOGGIATI)
        Assert.True(mdlParametriDaMain.objInstallazioni.CALRARA And (mdlParametriDaMain.objInstallazioni.ATTIVITA Or mdlParametriDaMain.objInstallazioni.ALLOGGIATI))

        Assert.Equal(2, f.cmbGestioni.Items.Count)
        Dim sfondo As String = IO.Path.Combine(cartella, "mare.png")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(sfondo)
        End Using
        Con(Sub()
                f.cmbGestioni.SelectedIndex = 1
                f.lblOraDalle.Text = "08:30"
                f.lblOraAlle.Text = "19:00"
                f.picSfondoMappa.Tag = sfondo
                ' The user's click (Mono's PerformClick doesn't reach ItemClicked).
                Evento(f.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.ToolStripButton2))
                f.cmbGestioni.SelectedIndex = 0
                f.cmbGestioni.SelectedIndex = 1
            End Sub)
        Assert.Equal({"OPERAZIONE EFFETTUATA"}, Messaggi)
        Assert.Equal("mare.png", Valore("select sfondo from tblApplicazioni where id=5"))
        Assert.True(IO.File.Exists(IO.Path.Combine(installazione, "Data", "IMG", "mare.png")))
        Assert.Equal("08" & mdlGenericFunction.SEPARATORE_ORARIO & "30", f.lblOraDalle.Text)
        Assert.NotNull(f.picSfondoMappa.BackgroundImage)
    End Sub

    <Fact>
    Public Sub BackupCalraraPartitoDallaCartellaDelProgramma()
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Assert.True(IO.File.Exists(IO.Path.Combine(dir, "Backup Calrara.exe")))
        Environment.CurrentDirectory = cartella
        Dim prima = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        Assert.True(mdlRunFile.RunFile("Backup Calrara.exe", dir, ProcessWindowStyle.Normal, ""))
        ' The started program is found by its command line and ended here, by its id.
        ' Its command line names it only once the runtime has loaded it: look for a few seconds.
        Dim avviati As New List(Of Process)
        For i As Integer = 1 To 50
            avviati = Process.GetProcesses().Where(Function(p) Not prima.Contains(p.Id) AndAlso IO.File.Exists("/proc/" & p.Id & "/cmdline") AndAlso
                                                       IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(IO.Path.Combine(dir, "Backup Calrara.exe"))).ToList()
            If avviati.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotEmpty(avviati)
        avviati.ForEach(Sub(p) p.Kill())
    End Sub

End Class
