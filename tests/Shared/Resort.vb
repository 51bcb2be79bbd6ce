Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests of the main program, GEST_CD and GEST_MOV share. Each test runs on its own settings
''' folder cartella (XDG_CONFIG_HOME, %APPDATA% under Mono) whose Calrara\ holds the placeholder background
''' and config.ini, which names the program (pCalrara) and the install folder (cartella, or the sub-folder
''' the test names) with a database built from 007_Calrara/Data/DB/dbCalrara.sql;
''' the test adds its rows, then Inizializza sets up the program's state. Con runs a step while a timer
''' answers the innermost modal dialog: a queued action for its type (Azioni) runs once on it, else a
''' message box, a print preview or another type of Avvisi gets the queued answer (OK when none is
''' left) and its caption is kept in Messaggi.
''' </summary>
Public MustInherit Class Resort
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly installazione As String
    Protected ReadOnly radice As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
    Protected ReadOnly Messaggi As New List(Of String)
    Protected ReadOnly Risposte As New Queue(Of DialogResult)
    Protected ReadOnly Azioni As New Dictionary(Of Type, Action(Of Form))
    Protected ReadOnly Avvisi As New List(Of Type) From {GetType(PrintPreviewDialog)}
    Protected ReadOnly db As SqliteConnection

    Protected Sub New(Optional ByVal sottocartella As String = "")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        While Not IO.File.Exists(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql"))
            radice = radice.Parent
        End While
        installazione = IO.Path.Combine(cartella, sottocartella)
        db = CreaDatabase(installazione)
        ' As the README's start command: the placeholder background, and the program's own path.
        IO.Directory.CreateDirectory(IO.Path.Combine(cartella, "Calrara", "Data", "IMG"))
        IO.File.Copy(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "IMG", "sfondo.png"), IO.Path.Combine(cartella, "Calrara", "Data", "IMG", "sfondo.png"))
        IO.File.WriteAllText(IO.Path.Combine(cartella, "Calrara", "config.ini"), "[DATABASE]" & vbLf & "Installazione=" & installazione & vbLf & "Locale=True" & vbLf &
                             "[path]" & vbLf & "pCalrara=" & IO.Path.Combine(radice.FullName, "bin", "Calrara.exe") & vbLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
        mdlINI.INI.PercorsoIni = ""
    End Sub

    ''' <summary>Builds inst\Data\DB\dbCalrara.mdb from the schema; returns its connection, open.</summary>
    Protected Function CreaDatabase(ByVal inst As String) As SqliteConnection
        IO.Directory.CreateDirectory(IO.Path.Combine(inst, "Data", "DB"))
        CreaDatabase = New SqliteConnection("Data Source=" & IO.Path.Combine(inst, "Data", "DB", "dbCalrara.mdb") & ";Version=3")
        CreaDatabase.Open()
        Using c As New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql")), CreaDatabase)
            c.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The program's state as at its start on tab 1 (CALRARA), from the settings and the database.</summary>
    Protected Sub Inizializza()
#If Not GEST Then ' GEST_CD and GEST_MOV have no time separator of their own
        mdlGenericFunction.InizializzaSeparatoreOrario()
#End If
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlPublic.nTabSelezionato = 1
        mdlPublic.strTabSelezionato = "CALRARA"
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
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

    ''' <summary>Pumps messages until fatto holds, for at most five seconds.</summary>
    Protected Sub Attendi(ByVal fatto As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(5)
        While Not fatto() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Runs passo while the dialogs it opens get the queued actions and answers.</summary>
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
        If f Is Nothing OrElse Not f.Visible Then Exit Sub
        Dim tipo As Type = Azioni.Keys.FirstOrDefault(Function(t) t.IsInstanceOfType(f))
        If tipo IsNot Nothing Then
            Dim a As Action(Of Form) = Azioni(tipo)
            Azioni.Remove(tipo)
            f.BeginInvoke(a, f) ' the tick returns, so later ticks answer the dialogs that a opens
        ElseIf f.GetType().Namespace.StartsWith("System.Windows.Forms") OrElse Avvisi.Any(Function(t) t.IsInstanceOfType(f)) Then
            Messaggi.Add(f.Text)
            f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
        End If
    End Sub

    ''' <summary>Calls apri, which opens the form named nome (of another part, modal or not); passo runs on it, then it is closed.</summary>
    Protected Sub Pilota(ByVal nome As String, ByVal apri As Action, ByVal passo As Action(Of Form))
        Using tPasso As New Timer With {.Interval = 50}
            AddHandler tPasso.Tick, Sub()
                                        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Name = nome AndAlso x.Visible)
                                        If f Is Nothing Then Exit Sub
                                        tPasso.Stop()
                                        passo(f)
                                        If Not f.IsDisposed Then f.Close()
                                    End Sub
            tPasso.Start()
            Con(apri)
        End Using
    End Sub

    ''' <summary>An event of a control as the user raises it, through its On… method.</summary>
    Protected Shared Sub Evento(ByVal c As Control, ByVal metodo As String, Optional ByVal e As EventArgs = Nothing)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>A click on a grid cell (a hidden column's row on its first shown cell), as the user makes it.</summary>
    Protected Shared Sub Clic(ByVal dgv As DataGridView, ByVal colonna As Integer, ByVal riga As Integer)
        dgv.CurrentCell = dgv(If(dgv.Columns(colonna).Visible, colonna, dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index), riga)
        Evento(dgv, "OnCellClick", New DataGridViewCellEventArgs(colonna, riga))
    End Sub

End Class
