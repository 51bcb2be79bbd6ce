Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs on its own settings folder (XDG_CONFIG_HOME, %APPDATA% under Mono) naming a
''' database built from 007_Calrara/Data/DB/dbCalrara.sql, with the entry rules, Amministratore
''' logged in on tab 1 (installed, open all day), the customers Mario Rossi (1, fingerprint 0001)
''' and Anna Bianchi (2), and today's booking 1 of Mario with 3 entries left. Message boxes and
''' previews get the queued answers (OK when none is left); a dialog of the program gets the
''' action queued for its type.
''' </summary>
Public MustInherit Class Cancello
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly Messaggi As New List(Of String)
    Protected ReadOnly Risposte As New Queue(Of DialogResult)
    Protected ReadOnly Azioni As New Dictionary(Of Type, Action(Of Form))
    Protected ReadOnly oggi As String = Date.Today.ToString("yyyy-MM-dd 00:00:00")
    Private ReadOnly db As SqliteConnection

    Protected Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Dim radice As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql"))
            radice = radice.Parent
        End While
        IO.Directory.CreateDirectory(IO.Path.Combine(cartella, "Calrara"))
        IO.Directory.CreateDirectory(IO.Path.Combine(cartella, "Data", "DB"))
        IO.File.WriteAllText(IO.Path.Combine(cartella, "Calrara", "config.ini"), "[DATABASE]" & vbLf & "Installazione=" & cartella & vbLf & "Locale=True" & vbLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
        mdlINI.INI.PercorsoIni = ""
        db = New SqliteConnection("Data Source=" & IO.Path.Combine(cartella, "Data", "DB", "dbCalrara.mdb") & ";Version=3")
        db.Open()
        Esegui(IO.File.ReadAllText(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql")))
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(2,'IMPRONTE');" &
               "update tblApplicazioni set bInstallato=1, dalle='1899-12-30 00:00:00', alle='1899-12-30 23:59:00' where id=1;" &
               "insert into tblClienti (cod_cli,nome,cognome,idtemplate,cancellato) values (1,'Mario','Rossi','0001',0),(2,'Anna','Bianchi','',0);" &
               "insert into tblListino (idlistino,idrif,descrizione,idformula,idfascia,nTab) values (1,1,'Ingresso',0,0,1);" &
               "insert into tblPrenotazioni (idpren,cod_cli,dal,al,nTab,bBloccata,noteBlocco,nIngressi,nIngressiRimanenti,nAzzeramento,terminata) values (1,1,'" & oggi & "','" & oggi & "',1,0,'',3,3,0,0);" &
               "insert into tblPrenotazioniArticoli (idpren,idlistino,descrizione,nquant,dalle,alle) values (1,1,'Ingresso',1,'','');" &
               "insert into tblPrenotazioniDate (idpren,data) values (1,'" & oggi & "')")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlParametriDaMain.getApplicazioniInstallate(mdlPublic.stringaApplicazioniInstallate)
        mdlPublic.nTabSelezionato = 1
        mdlPublic.strIDUtenteLoggato = "1"
        mdlImpronte.setNomePC()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        mdlGenericFunction.chiudiConnessione(False)
        db.Close()
        IO.Directory.Delete(cartella, True)
    End Sub

    Protected Sub Esegui(ByVal sql As String)
        Using c As New SqliteCommand(sql, db)
            c.ExecuteNonQuery()
        End Using
    End Sub

    Protected Function Valore(ByVal sql As String) As Object
        Using c As New SqliteCommand(sql, db)
            Return c.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Enables rule idregola for Amministratore.</summary>
    Protected Sub Regola(ByVal idregola As Integer)
        Esegui("insert into tblRegoleUtenti (idutente,idregola,bAbilitato,valore) values (1," & idregola & ",1,'')")
    End Sub

    ''' <summary>Runs passo while the dialogs it opens get the queued answers and actions.</summary>
    Protected Sub Con(ByVal passo As Action)
        Using tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, AddressOf RispondiDialoghi
            tDialoghi.Start()
            passo()
        End Using
    End Sub

    ''' <summary>Answers the innermost dialog only: the print preview may open an error box over itself.</summary>
    Private Sub RispondiDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
        If f Is Nothing Then Exit Sub
        If f.GetType().Namespace.StartsWith("System.Windows.Forms") OrElse TypeOf f Is PrintPreviewDialog Then
            Messaggi.Add(f.Text)
            f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
        ElseIf Azioni.ContainsKey(f.GetType()) Then
            Dim a = Azioni(f.GetType())
            Azioni.Remove(f.GetType())
            f.BeginInvoke(Sub() a(f)) ' the tick returns, so later ticks answer the dialogs that a opens
        End If
    End Sub

End Class
