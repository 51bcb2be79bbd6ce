Imports Mono.Data.Sqlite

' The program keeps its connection, settings and licence data in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of frmConfigurazione. Each test gets its own settings folder (XDG_CONFIG_HOME is
''' %APPDATA% under Mono): Calrara\config.ini names Calrara\ itself as the installation, whose
''' Data\DB\dbCalrara.mdb is built from 007_Calrara/Data/DB/dbCalrara.sql. The start runs behind
''' the licence check (a new trial), and Amministratore is logged in. Message boxes get the queued
''' answers (OK when none is left) and their captions are kept.
''' </summary>
Public Class ConfigurazioneTests
    Implements IDisposable

    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly installazione As String = IO.Path.Combine(cartella, "Calrara")
    Private ReadOnly Messaggi As New List(Of String)
    Private ReadOnly Risposte As New Queue(Of DialogResult)
    Private ReadOnly f As frmConfigurazione

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
        CreaDatabase(installazione)
        IO.Directory.CreateDirectory(IO.Path.Combine(installazione, "Data", "IMG"))
        IO.File.WriteAllText(IO.Path.Combine(installazione, "config.ini"), "[DATABASE]" & vbLf & "Installazione=" & installazione & vbLf & "Locale=True" & vbLf)
        mdlGenericFunction.InizializzaSeparatoreOrario()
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

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
        mdlGenericFunction.chiudiConnessione(False)
        SqliteConnection.ClearAllPools()
        IO.Directory.Delete(cartella, True)
    End Sub

    Private Shared Sub CreaDatabase(ByVal inst As String)
        Dim radice As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql"))
            radice = radice.Parent
        End While
        IO.Directory.CreateDirectory(IO.Path.Combine(inst, "Data", "DB"))
        Using db As New SqliteConnection("Data Source=" & IO.Path.Combine(inst, "Data", "DB", "dbCalrara.mdb") & ";Version=3")
            db.Open()
            Using c As New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql")), db)
                c.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Valore(ByVal sql As String) As Object
        Using db As New SqliteConnection("Data Source=" & IO.Path.Combine(installazione, "Data", "DB", "dbCalrara.mdb") & ";Version=3")
            db.Open()
            Using c As New SqliteCommand(sql, db)
                Return c.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Runs passo while the dialogs it opens (but the form under test) get the queued answers.</summary>
    Private Sub Con(ByVal passo As Action)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If frm.Modal AndAlso Not TypeOf frm Is frmConfigurazione Then
                                           Messaggi.Add(frm.Text)
                                           frm.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
                                       End If
                                   Next
                               End Sub
            t.Start()
            passo()
        End Using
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

        CreaDatabase(rete)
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
        Assert.True(mdlParametriDaMain.objInstallazioni.ATTIVITA Or mdlParametriDaMain.objInstallazioni.ALLOGGIATI)

        Assert.Equal(2, f.cmbGestioni.Items.Count)
        Dim sfondo As String = IO.Path.Combine(cartella, "mare.png")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(sfondo)
            bmp.Save(IO.Path.Combine(installazione, "Data", "IMG", "base.png"))
        End Using
        Valore("update tblApplicazioni set sfondo='base.png'")
        Con(Sub()
                f.cmbGestioni.SelectedIndex = 1
                f.lblOraDalle.Text = "08:30"
                f.lblOraAlle.Text = "19:00"
                f.picSfondoMappa.Tag = sfondo
                ' The user's click (Mono's PerformClick doesn't reach ItemClicked).
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolStrip1, {New ToolStripItemClickedEventArgs(f.ToolStripButton2)})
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
