''' <summary>
''' Backs up and restores the Access .mdb databases in the folder held in
''' ImpostazioniINI.strPathDatabase, and shares that folder on the network. On load it points the
''' INI helper at config.ini under the roaming AppData\Calrara folder and loads the saved settings,
''' which supply the database path that every button depends on. Backup makes a dated subfolder
''' inside a folder the user picks, then passes each .mdb to Comprimi with a .zip name. Restore
''' passes each matching .zip from a picked folder to Decomprimi, which writes into the database
''' folder. Both return Boolean, and the button handlers show success only on True.
''' </summary>
Public Class frmBackup


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The INI path must be set first, because CaricaImpostazioniSalvate reads its settings
        ' from that file.
        SettaPathIniCalrara()
        CaricaImpostazioniSalvate()


        Me.lblTitolo.Text &= Space(1) & My.Application.Info.Version.ToString(3)

    End Sub


    Public Sub SettaPathIniCalrara()
        SetIniPath(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click

        ' BackupDatabase fills this ByRef. It stays empty when the check fails or the folder
        ' choice is cancelled, so no offer to open a folder is made.
        Dim pathBackup As String = String.Empty

        If BackupDatabase(pathBackup) Then
            MessageBox.Show("Backup eseguito correttamente.", "ESITO BACKUP", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not String.IsNullOrEmpty(pathBackup) Then
                If MessageBox.Show("Aprire la cartella con il backup appena creato?", "BACKUP", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The folder opens in the Windows shell; where there is none the error is reported.
                    Try
                        Process.Start(pathBackup)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "ERRORE APERTURA CARTELLA", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        End If

    End Sub

    Private Sub btnRipristino_Click(sender As Object, e As EventArgs) Handles btnRipristino.Click
        If RipristinoDatabase() Then
            MessageBox.Show("Ripristino eseguito correttamente.", "ESITO RIPRISTINO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnCondividiDatabase_Click(sender As Object, e As EventArgs) Handles btnCondividiDatabase.Click
        CondividiCartellaDatabase()
    End Sub

    Private Sub CondividiCartellaDatabase()
        If Not DirectoryExists(ImpostazioniINI.strPathDatabase) Then
            MessageBox.Show("Cartella dei database non trovata. Se è la prima volta che il programma viene aperto occorre prima salvare le impostazioni.", "ESITO CONDIVISIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The folder is shared under the name Calrara. CancellaFileBat runs only after
        ' CondividiCartella reports success.
        If CondividiCartella("Calrara", getPercorsoCondivisione()) Then
            MessageBox.Show("Cartella condivisa correttamente!", "ESITO CONDIVISIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CancellaFileBat()
        End If

    End Sub

    ''' <summary>
    ''' p gets the new backup folder, with a trailing backslash, before any copying starts. The
    ''' caller receives it even when some files fail.
    ''' </summary>
    Public Function BackupDatabase(ByRef p As String) As Boolean

        If Not DirectoryExists(ImpostazioniINI.strPathDatabase) Then
            MessageBox.Show("Database non trovati. Se è la prima volta che il programma viene aperto occorre prima salvare le impostazioni.", "ESITO BACKUP", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' An empty strOldPath makes a cancelled dialog return empty, which falls through to Return
        ' False.
        Dim NomeCartellaBackup As String = SfogliaCartelle(String.Empty, "")
        If Not String.IsNullOrEmpty(NomeCartellaBackup) Then
            ' Slashes are stripped from the short date because they cannot appear in a folder
            ' name. A second backup on the same day reuses the same folder, since CreaCartella
            ' skips folders that already exist.
            Dim strPathBackupNuovo As String = NomeCartellaBackup & "\Backup-Calrara-" & Now.ToShortDateString().Replace("/", "")
            CreaCartella(NomeCartellaBackup, "Backup-Calrara-" & Now.ToShortDateString().Replace("/", ""))
            strPathBackupNuovo &= "\"

            p = strPathBackupNuovo
            Dim riuscito As Boolean = True

            'Copio i database nella cartella appena creata

            For Each strPathDatabase As String In IO.Directory.GetFiles(ImpostazioniINI.strPathDatabase)
                Try
                    ' EndsWith is case-sensitive, so a file ending in .MDB is not backed up.
                    If strPathDatabase.EndsWith(".mdb") Then
                        FileCopy(strPathDatabase, strPathBackupNuovo & GetNomeFile(strPathDatabase, False))
                        ' The source is the live database, not the copy. The zip name comes from
                        ' swapping ".mdb" for ".zip" in the full path and taking the file name:
                        ' C:\Dati\db1.mdb gives db1.zip.
                        Comprimi(strPathDatabase, strPathBackupNuovo & My.Computer.FileSystem.GetFileInfo(strPathDatabase.Replace(My.Computer.FileSystem.GetFileInfo(strPathDatabase).Extension, ".zip")).Name)
                        My.Computer.FileSystem.DeleteFile(strPathBackupNuovo & GetNomeFile(strPathDatabase, False))
                    End If
                Catch ex As Exception
                    ' A failure here affects only this file. The loop moves on to the others, but
                    ' the method then returns False.
                    MessageBox.Show("Impossibile fare un backup del database. Uno o più utenti sono correntemente connessi.", "ESITO BACKUP", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    riuscito = False
                End Try

            Next

            Return riuscito

        End If

        Return False

    End Function


    Public Function RipristinoDatabase() As Boolean

        If Not DirectoryExists(ImpostazioniINI.strPathDatabase) Then
            MessageBox.Show("Cartella dei database non trovata. Se è la prima volta che il programma viene aperto occorre prima salvare le impostazioni.", "ESITO RIPRISTINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Dim NomeCartellaBackup As String = SfogliaCartelle(String.Empty, "")
        If Not String.IsNullOrEmpty(NomeCartellaBackup) Then
            Dim percFinaleDatabase As String = ImpostazioniINI.strPathDatabase
            ' Adds the separator so that the file name appended below forms a valid path.
            If Not percFinaleDatabase.EndsWith("\") Then
                percFinaleDatabase &= "\"
            End If
            Dim dbEstratti As Boolean = False

            'Copio tutti i database contenuti del backup 
            For Each strPathDatabase As String In IO.Directory.GetFiles(NomeCartellaBackup)
                Try
                    If My.Computer.FileSystem.GetFileInfo(strPathDatabase).Extension = ".zip" Then
                        ' Only zips whose name contains lowercase "db" are restored. For example,
                        ' db1.zip is written out as db1.mdb in the database folder.
                        If My.Computer.FileSystem.GetFileInfo(strPathDatabase).Name.Contains("db") Then
                            Decomprimi(strPathDatabase, percFinaleDatabase & My.Computer.FileSystem.GetFileInfo(strPathDatabase.Replace(".zip", ".mdb")).Name)
                            dbEstratti = True
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show("Impossibile fare un ripristino del database. Uno o più utenti sono correntemente connessi.", "ESITO RIPRISTINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The first failure stops the restore. Databases already extracted in earlier
                    ' passes stay replaced.
                    Return False
                End Try
            Next
            If Not dbEstratti Then
                MessageBox.Show("Nessun database trovato al percorso selezionato.", "ESITO RIPRISTINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return dbEstratti
        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns strOldPath when the dialog is cancelled. cartellaIniziale is used only if that
    ''' folder exists.
    ''' </summary>
    Public Function SfogliaCartelle(strOldPath As String, Optional cartellaIniziale As String = "") As String

        Dim dlgSfoglia As New FolderBrowserDialog()

        dlgSfoglia.Description = "Seleziona una cartella"

        If Not String.IsNullOrEmpty(cartellaIniziale) AndAlso DirectoryExists(cartellaIniziale) Then
            dlgSfoglia.SelectedPath = cartellaIniziale
        End If
        'Controllo se l'utente conferma la scelta del percorso, oppure seleziona annulla
        If dlgSfoglia.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'Restituisco il percorso completo della cartella selezionata
            Return dlgSfoglia.SelectedPath
        End If
        Return strOldPath
    End Function

    Public Sub CreaCartella(path As String, nome As String)
        ' The parts are joined with a backslash, so path should not already end with one.
        Dim strPath As String = path & "\" & nome
        If Not DirectoryExists(strPath) Then
            IO.Directory.CreateDirectory(strPath)
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        End
    End Sub
End Class
