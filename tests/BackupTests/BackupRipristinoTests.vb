Imports Backup_Calrara

''' <summary>
''' frmBackup on a settings folder of its own (XDG_CONFIG_HOME is %APPDATA% under Mono) whose
''' Calrara\Data\DB holds dbCalrara.mdb. The folder dialogs choose the queued folders; message boxes
''' answer OK (Sì to opening the backup folder) and their captions are kept.
''' </summary>
Public Class BackupRipristinoTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets a random temporary folder, and Dispose deletes it with all contents.
    ''' </summary>
    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly installazione As String = IO.Path.Combine(cartella, "Calrara")
    Private ReadOnly db As String = IO.Path.Combine(installazione, "Data", "DB", "dbCalrara.mdb")
    Private ReadOnly cartelle As New Queue(Of String)
    Private ReadOnly messaggi As New List(Of String)
    Private ReadOnly f As New frmBackup
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 5001 bytes.
    ''' </summary>
    Private ReadOnly dati(5000) As Byte

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(db))
        IO.File.WriteAllText(IO.Path.Combine(installazione, "config.ini"), "[DATABASE]" & vbLf & "Installazione=" & installazione & vbLf & "Locale=True" & vbLf)
        ' The variable is set before f.Show, so anything the form reads on loading resolves under
        ' cartella.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
        ' The fixed seed gives known content, which is compared byte for byte after the restore.
        Call New Random(3).NextBytes(dati)
        IO.File.WriteAllBytes(db, dati)
        Con(Sub() f.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        IO.Directory.Delete(cartella, True)
    End Sub

    Private Sub Con(ByVal passo As Action)
        ' Every 50 ms the timer answers each open modal form while passo blocks in its dialog. It
        ' is disposed when passo returns, so a dialog opened later is left unanswered.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' The list is snapshotted because setting DialogResult closes
                                   ' the form and changes OpenForms.
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       ' For a form of type DialogForm, the private field owner is
                                       ' read by reflection to find which component opened it.
                                       Dim dialogo As Object = If(frm.GetType().Name = "DialogForm", frm.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Nothing)
                                       If TypeOf dialogo Is FolderBrowserDialog Then
                                           ' Dequeue throws on an empty queue, so a test must
                                           ' enqueue one folder for each folder dialog it
                                           ' triggers.
                                           DirectCast(dialogo, FolderBrowserDialog).SelectedPath = cartelle.Dequeue()
                                       Else
                                           messaggi.Add(frm.Text)
                                       End If
                                       frm.DialogResult = If(frm.Text = "BACKUP", DialogResult.Yes, DialogResult.OK)
                                   Next
                               End Sub
            t.Start()
            passo()
        End Using
    End Sub

    <Fact>
    Public Sub BackupPoiRipristinoRestituisceLoStessoDatabase()
        Dim backup As String = IO.Path.Combine(cartella, "Backup")
        IO.Directory.CreateDirectory(backup)
        cartelle.Enqueue(backup)
        Con(Sub() f.btnBackup.PerformClick())
        ' One gzip archive per database, in the day's folder; opening that folder (Sì) needs Windows.
        Dim percorso As String = IO.Directory.GetDirectories(backup).Single()
        Assert.Equal({"dbCalrara.zip"}, IO.Directory.GetFiles(percorso).Select(Function(x) IO.Path.GetFileName(x)))
        Assert.Equal({"ESITO BACKUP", "BACKUP", "ERRORE APERTURA CARTELLA"}, messaggi)

        IO.File.WriteAllText(db, "modificato")
        cartelle.Enqueue(percorso)
        messaggi.Clear()
        ' The restore reads the day's folder queued above and must report success without any
        ' message box.
        Con(Sub() Assert.True(f.RipristinoDatabase()))
        Assert.Empty(messaggi)
        Assert.Equal(dati, IO.File.ReadAllBytes(db))
    End Sub

    <Fact>
    Public Sub CondivisioneScriveIlBatchESegnalaCheNonParte()
        ' The only message box expected is the failure to run the batch file.
        Con(Sub() f.btnCondividiDatabase.PerformClick())
        ' NET SHARE and CACLS are Windows': here running the batch file fails and is reported.
        Assert.Equal({"ERRORE CONDIVISIONE"}, messaggi)
        Assert.Equal("@echo off" & vbNewLine & "NET SHARE %1=%2 /UNLIMITED" & vbNewLine & "CACLS %2 /T /E /G everyone:F",
                     IO.File.ReadAllText(IO.Path.Combine(installazione, "CreaCartella.bat")))
    End Sub

End Class
