Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own settings folder (XDG_CONFIG_HOME is %APPDATA% under Mono) whose
''' Calrara\config.ini names a database built from 007_Calrara/Data/DB/dbCalrara.sql, with the
''' ALLOGGIATI module (its guest types, countries, towns and documents come with the schema) and tab 1. Message boxes
''' and other dialogs, and the trial's notice, get the queued answers (OK when none is left).
''' </summary>
Public MustInherit Class Albergo
    Implements IDisposable

    Protected ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly radice As IO.DirectoryInfo
    Protected ReadOnly Risposte As New Queue(Of DialogResult)
    Protected ReadOnly oggi As String = Today.ToString("dd/MM/yyyy")
    Private ReadOnly db As SqliteConnection

    Protected Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        radice = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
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
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(4,'ALLOGGIATI')")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlPublic.nTabSelezionato = 1
        mdlPublic.inizializzaAlloggiati()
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

    ''' <summary>
    ''' Customer 1: Mario Rossi, head of family (card 1, living in Rome), and his daughter Lucia,
    ''' born in France (card 2, no residence or document), with the stays given as "id,'data_in'".
    ''' </summary>
    Protected Sub Ospiti(ParamArray soggiorni() As String)
        Esegui("insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi');" &
               "insert into tblAlloggiatiSchedeAlloggiati values " &
               "(1,1,'CAPO FAMIGLIA','Rossi','Mario','M','1970-05-04 00:00:00','ROMA','RM','ITALIA','ITALIA','ROMA','RM','ITALIA','Via Roma 1','CARTA DI IDENTITA''','AB123','ROMA','RM',1)," &
               "(2,1,'FAMILIARE','Rossi','Lucia','F','2005-09-10 00:00:00','','','FRANCIA','ITALIA',null,null,null,null,null,null,null,null,0)")
        For Each s As String In soggiorni
            Esegui("insert into tblAlloggiatiCheck (id,data_in,ora_in,data_out,ora_out) values (" & s & ",'10:00','','')")
        Next
    End Sub

    ''' <summary>Runs passo while dialogs get the queued answers; modal forms it opens of type T get azione first.</summary>
    Protected Sub Con(ByVal passo As Action)
        Con(Of Form)(passo, Nothing)
    End Sub

    Protected Sub Con(Of T As Form)(ByVal passo As Action, ByVal azione As Action(Of T))
        Using tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, Sub()
                                           For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                               If azione IsNot Nothing AndAlso TypeOf f Is T AndAlso f.Visible AndAlso f.Modal Then
                                                   ' Run from the form's queue, so that the timer goes on answering the boxes it opens.
                                                   Dim a As Action(Of T) = azione
                                                   azione = Nothing
                                                   f.BeginInvoke(a, f)
                                               ElseIf f.Modal AndAlso (f.GetType().Namespace.StartsWith("System.Windows.Forms") OrElse TypeOf f Is frmMsgDemo) Then
                                                   f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
                                               End If
                                           Next
                                       End Sub
            tDialoghi.Start()
            passo()
        End Using
    End Sub

    ''' <summary>Types the name into a file dialog and confirms it, as the user does.</summary>
    Protected Shared Sub Salva(ByVal d As Form, ByVal file As String)
        Const privato As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dialogo As Object = d.GetType().GetField("owner", privato).GetValue(d)
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", privato).GetValue(dialogo), ComboBox).Text = file
        DirectCast(d.AcceptButton, Button).PerformClick()
    End Sub

End Class
