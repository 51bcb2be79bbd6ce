Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own settings folder (XDG_CONFIG_HOME is %APPDATA% under Mono) whose
''' Calrara\config.ini names a database built from 007_Calrara/Data/DB/dbCalrara.sql, holding the
''' customers Mario Rossi (1) and Anna Bianchi (2); the current tab is 1. Message boxes opened by
''' a step get the queued answers (OK when none is left) and their captions are kept.
''' </summary>
Public MustInherit Class Banco
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly Messaggi As New List(Of String)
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
        Esegui("insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi'),(2,'Anna','Bianchi')")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlPublic.nTabSelezionato = 1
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

    ''' <summary>Runs passo while the message boxes it opens get the queued answers.</summary>
    Protected Sub Con(ByVal passo As Action)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal AndAlso f.GetType().Namespace.StartsWith("System.Windows.Forms") Then
                                           Messaggi.Add(f.Text)
                                           f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
                                       End If
                                   Next
                               End Sub
            t.Start()
            passo()
        End Using
    End Sub

    ''' <summary>A click on a grid row, as the user makes it.</summary>
    Protected Shared Sub Clic(ByVal dgv As DataGridView, ByVal riga As Integer)
        dgv.CurrentCell = dgv(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, riga)
        dgv.Rows(riga).Selected = True
        dgv.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(0, riga)})
    End Sub
End Class
