''' <summary>
''' The start of the main program, on the settings folder and database of Resort. Message boxes and
''' the demo notice get OK.
''' </summary>
Public Class AvvioTests
    Inherits Resort

    Public Overrides Sub Dispose()
        mdlPublic.bUscitaPermessa = False
        MyBase.Dispose()
    End Sub

    ''' <summary>Runs passo while the modal windows it opens (message boxes, the demo notice) get OK.</summary>
    Private Shared Shadows Sub Con(ByVal passo As Action)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal Then f.DialogResult = DialogResult.OK
                                   Next
                               End Sub
            t.Start()
            passo()
        End Using
    End Sub

    Private Shared Sub Entra(ByVal f As frmLogIn, ByVal utente As String, ByVal password As String)
        f.txtUtente.Text = utente
        f.txtPassword.Text = password
        Con(AddressOf f.btnLogin.PerformClick)
    End Sub

    Private Shared Function Principale() As frmMain
        Return Application.OpenForms.OfType(Of frmMain)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub InizializzazioneDaImpostazioniEDatabase()
        Esegui("insert into tblInstallazioni (id, applicazione) values (1, 'CALRARA'), (3, 'ATTIVITA')")
        Dim percorso As String = cartella & "\Data\DB\dbCalrara.mdb"

        ' The start reads the install settings with the settings file (the share folder comes from them).
        mdlPublic.SettaPathIniCalrara()
        Assert.Equal(cartella, ImpostazioniINI.strPathInstallazione)
        Assert.True(mdlParametriDaMain.inizializzaParametriXAvvio())
        Assert.Equal(DRIVER_CONN & percorso & ";Jet OLEDB:Database Password=<DB_PASSWORD>;", strConn)
        Assert.True(objInstallazioni.CALRARA And objInstallazioni.ATTIVITA And Not objInstallazioni.IMPRONTE)

        ' A folder without the database: no connection, so the configuration asks only for the folder.
        db.Close()
        IO.File.Delete(percorso.Replace("\", IO.Path.DirectorySeparatorChar))
        Assert.False(mdlParametriDaMain.inizializzaParametriXAvvio())
        Assert.Equal("", strConn)
        db.Open()
    End Sub

    ''' <summary>
    ''' Runs a start scenario (a Shared Sub of this class) in a process of its own, started from the build
    ''' folder as the program is, so the licence lock's check of its folder holds; args is its command line.
    ''' </summary>
    Private Sub Avvia(ByVal prova As String, Optional ByVal args As String = "")
        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CalraraTests.exe") & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("XDG_CONFIG_HOME") = cartella
        psi.EnvironmentVariables(Programma.PROVA) = prova
        Using p As Process = Process.Start(psi)
            Dim uscita As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, uscita)
        End Using
    End Sub

    <Fact>
    Public Sub AccessoUtentiRifiutatiEDipendente()
        Esegui("insert into tblUtenti (id, x1, x2, x3, x4, x6) values (2, 'Mario', 'pw', 1, 0, 'Mario Rossi'), (3, 'Spento', 'pw', 0, 0, 'Ex')")
        Avvia(NameOf(Utenti))
    End Sub

    <Fact>
    Public Sub AmministratoreApreIlMainConLeSchedeECambiaUtente()
        Avvia(NameOf(Amministratore))
    End Sub

    <Fact>
    Public Sub TesseraDallaRigaDiComandoAccedeComeCliente()
        Esegui("insert into tblClienti (cod_cli, nome, cognome, nTessera) values (7, 'Anna', 'Bianchi', '4242')")
        Avvia(NameOf(Tessera), "4242")
    End Sub

    ' The start scenarios, each run by Programma in a process of its own.

    Public Shared Sub Utenti()
        Dim f As New frmLogIn
        Con(AddressOf f.Show)
        Entra(f, "Nessuno", "pw")
        Assert.Equal("Utente non riconosciuto", f.lblErroreLogin.Text)
        Entra(f, "Mario", "no")
        Assert.Equal("Password errata", f.lblErroreLogin.Text)
        Assert.Equal("", f.txtPassword.Text)
        ' A disabled user is refused even with the right password.
        Entra(f, "Spento", "pw")
        Assert.Equal("Password errata", f.lblErroreLogin.Text)
        Assert.Null(Principale())

        Entra(f, "Mario", "pw")
        Assert.Equal(Privilegi.DIPENDENTE, nPrivilegi)
        Assert.Equal("2", strIDUtenteLoggato)
        Assert.True(f.IsDisposed)
        Assert.False(Principale().mnuArchivio.Available Or Principale().mnuInserimentoLicenza.Available)
    End Sub

    Public Shared Sub Amministratore()
        Dim f As New frmLogIn
        Con(AddressOf f.Show)
        ' The trial's start names the built-in administrator.
        Assert.Equal("Amministratore", f.txtUtente.Text)
        Entra(f, "Amministratore", "")
        Dim m As frmMain = Principale()
        Assert.Equal(Privilegi.AMMINISTRATORE, nPrivilegi)
        Assert.True(m.mnuArchivio.Available And m.mnuStrumenti.Available)
        ' Activities are among the trial's modules: their tab is the list of enrolments.
        Assert.Equal(3, m.TabControl1.TabPages.Count)
        Assert.IsType(Of frmElencoIscrizioni)(m.TabControl1.TabPages(0).Form)
        Assert.IsType(Of frmArchivioPrenotazioni)(m.TabControl1.TabPages(1).Form)
        Assert.IsType(Of frmMappaMain)(m.TabControl1.TabPages(2).Form)
        Assert.Equal(8, m.toolStripDownApplicazioni.DropDownItems.Count)
        Assert.True(m.timerOra.Enabled And m.Timer1.Enabled)

        ' File > Cambia utente: back to the login window, the main window closed.
        Con(AddressOf m._mnuFileItem_0.PerformClick)
        Assert.True(m.IsDisposed)
        Assert.True(Application.OpenForms.OfType(Of frmLogIn)().Single().Visible)
    End Sub

    Public Shared Sub Tessera()
        Dim f As New frmLogIn
        Con(AddressOf f.Show)
        Assert.False(f.txtUtente.Visible)
        Con(AddressOf f.btnLogin.PerformClick)
        Assert.Equal(Privilegi.CLIENTE, nPrivilegi)
        Assert.Equal("7", strIDUtenteLoggato)
        Assert.False(Principale().MainMenu1.Visible)
    End Sub

End Class
