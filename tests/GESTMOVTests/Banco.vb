Imports Mono.Data.Sqlite

' The part keeps its connection, recordsets and filters in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs on its own settings folder (XDG_CONFIG_HOME, which is %APPDATA% under Mono) with
''' Calrara\config.ini naming a database built from 007_Calrara/Data/DB/dbCalrara.sql, with
''' application 1 installed and one customer, Mario Rossi (cod_cli 1). Forms are driven by timers:
''' the test's step runs on the form once it is open, and message boxes and other dialogs get the
''' queued answers (OK when none is left).
''' </summary>
Public MustInherit Class Banco
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly Risposte As New Queue(Of DialogResult)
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
        Esegui("update tblApplicazioni set bInstallato=1 where id=1; insert into tblApplicazioniInstallazioni values (1,1);" &
               "insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(3,'ATTIVITA');" &
               "insert into tblClienti (cod_cli,nome,cognome,indirizzo,citta) values (1,'Mario','Rossi','Via Roma 1','ROMA'),(2,'Anna','Bianchi','Via Po 2','MILANO')")
        mdlParametriDaMain.inizializzaParametriXAvvio()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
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

    ''' <summary>Runs apri, which opens a form of type T; passo runs on it once it is shown, then it is closed.</summary>
    Protected Sub Pilota(Of T As Form)(ByVal apri As Action, ByVal passo As Action(Of T))
        Using tPasso As New Timer With {.Interval = 50}, tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, AddressOf RispondiDialoghi
            AddHandler tPasso.Tick, Sub()
                                        Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                        If f Is Nothing Then Exit Sub
                                        tPasso.Stop()
                                        passo(f)
                                        If Not f.IsDisposed Then f.Close()
                                    End Sub
            tPasso.Start()
            tDialoghi.Start()
            apri()
            ' A form shown modeless leaves apri at once: wait for the step.
            Dim fine As Date = Now.AddSeconds(10)
            While tPasso.Enabled AndAlso Now < fine
                Application.DoEvents()
            End While
        End Using
    End Sub

    Private Sub RispondiDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.GetType().Namespace.StartsWith("System.Windows.Forms") Then
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>A click on a grid cell, as the user makes it.</summary>
    Protected Shared Sub Clic(ByVal dgv As DataGridView, ByVal riga As Integer)
        dgv.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(0, riga)})
    End Sub

End Class
