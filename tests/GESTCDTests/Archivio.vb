Imports Mono.Data.Sqlite

' WinForms and the parts' shared module state (strConn, rs, cn) allow one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own settings folder (%APPDATA% is XDG_CONFIG_HOME under Mono) holding
''' Calrara\config.ini and a database built from 007_Calrara/Data/DB/dbCalrara.sql. Modal forms are
''' driven by a timer: once the form is open the test's step runs on it, and message boxes and
''' other dialogs get the queued answers (OK when none is left); their captions are kept.
''' </summary>
Public MustInherit Class Archivio
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly Messaggi As New List(Of String)
    Protected ReadOnly Risposte As New Queue(Of DialogResult)
    ''' <summary>Steps for the part's own modal forms opened during a step, by form name; each runs once.</summary>
    Protected ReadOnly Finestre As New Dictionary(Of String, Action(Of Form))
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
        db = New SqliteConnection("Data Source=" & IO.Path.Combine(cartella, "Data", "DB", "dbCalrara.mdb") & ";Version=3")
        db.Open()
        Esegui(IO.File.ReadAllText(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mdlGenericFunction.chiudiConnessione(False)
        mdlImpronte.ApriConnessioneNotifiche(False)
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

    ''' <summary>Pumps messages until fatto holds, for at most five seconds.</summary>
    Protected Sub Attendi(ByVal fatto As Func(Of Boolean))
        Dim limite = Now.AddSeconds(5)
        While Not fatto() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Calls apri, which shows a modal form of type T; passo runs on that form, which is then closed.</summary>
    Protected Function Pilota(Of T As Form)(ByVal apri As Func(Of Object), ByVal passo As Action(Of T)) As Object
        Using tPasso As New Timer With {.Interval = 50}, tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, AddressOf RispondiDialoghi
            AddHandler tPasso.Tick, Sub()
                                        Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                        If f Is Nothing Then Exit Sub
                                        tPasso.Stop()
                                        passo(f)
                                        If Not f.IsDisposed Then f.Close()
                                    End Sub
            tPasso.Start()
            tDialoghi.Start()
            Return apri()
        End Using
    End Function

    Private Sub RispondiDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso Finestre.ContainsKey(f.Name) Then
                Dim passo = Finestre(f.Name), t As New Timer With {.Interval = 1}
                Finestre.Remove(f.Name)
                AddHandler t.Tick, Sub()
                                       t.Dispose()
                                       passo(f)
                                   End Sub
                t.Start()
            ElseIf f.Modal AndAlso f.GetType().Namespace.StartsWith("System.Windows.Forms") Then
                Messaggi.Add(f.Text)
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

End Class
