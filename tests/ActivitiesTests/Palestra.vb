Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs on its own settings folder (XDG_CONFIG_HOME, which is %APPDATA% under Mono) with
''' Calrara\config.ini naming a database built from 007_Calrara/Data/DB/dbCalrara.sql, with the
''' ATTIVITA module, application 1 installed and current (nTab 1), the customer Mario Rossi (cod_cli 1), the
''' room "Sala A" (id 1) and the activities Yoga (id 1, 30 €, max 10) and Pilates (id 2, 20 €).
''' Forms are driven while a timer answers message boxes and other dialogs with the queued answers
''' (OK when none is left), keeping their captions.
''' </summary>
Public MustInherit Class Palestra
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
        Esegui("update tblApplicazioni set bInstallato=1 where id=1; insert into tblApplicazioniInstallazioni values (1,1);" &
               "insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(3,'ATTIVITA');" &
               "insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi');" &
               "insert into tblSale (id,descrizione,nTab) values (1,'Sala A',1);" &
               "insert into tblAttivita (id,descrizione,prezzo,nmax,nTab) values (1,'Yoga',30,10,1),(2,'Pilates',20,0,1)")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlPublic.nTabSelezionato = 1
        mdlPublic.strTabSelezionato = "CALRARA"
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

    ''' <summary>Runs passo while the dialogs it opens get the queued answers.</summary>
    Protected Sub Con(ByVal passo As Action)
        Using tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, AddressOf RispondiDialoghi
            tDialoghi.Start()
            passo()
        End Using
    End Sub

    ''' <summary>Answers the innermost dialog only: the print preview may open an error box over itself.</summary>
    Private Sub RispondiDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.GetType().Namespace.StartsWith("System.Windows.Forms"))
        If f Is Nothing Then Exit Sub
        Messaggi.Add(f.Text)
        f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
    End Sub

    ''' <summary>Calls apri, which opens the modal form named nome of another part; passo runs on it, then it is closed.</summary>
    Protected Sub Pilota(ByVal nome As String, ByVal apri As Action, ByVal passo As Action(Of Form))
        Using tPasso As New Timer With {.Interval = 50}
            AddHandler tPasso.Tick, Sub()
                                        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Name = nome AndAlso x.Visible)
                                        If f Is Nothing Then Exit Sub
                                        tPasso.Stop()
                                        passo(f)
                                        f.Close()
                                    End Sub
            tPasso.Start()
            Con(apri)
        End Using
    End Sub

    ''' <summary>A click on a grid cell, as the user makes it.</summary>
    Protected Shared Sub Clic(ByVal dgv As DataGridView, ByVal riga As Integer)
        dgv.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(0, riga)})
    End Sub

End Class
