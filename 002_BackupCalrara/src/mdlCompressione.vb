''' <summary>
''' Compresses and decompresses single files with GZip, and reports problems in message boxes
''' instead of returning them to the caller. Comprimi reads the whole source into memory and writes
''' it through a GZipStream layered over the destination file. Decomprimi streams the archive back
''' out in 4 KB blocks. Both open the GZipStream with leaveOpen True, so each closes its underlying
''' file stream itself in a Finally block.
''' </summary>
Module mdlCompressione

    Public Sub ComprimiFile()
        Dim nFilePath As String = String.Empty
        Dim nFilePathCompresso As String = String.Empty
        Dim ofLoad As OpenFileDialog = New OpenFileDialog
        ofLoad.Filter = "*.*|*.*"
        ofLoad.Title = "Seleziona il file che vuoi comprimere"
        ' If this dialog is cancelled, nFilePath stays empty and the second dialog is still shown.
        If ofLoad.ShowDialog = Windows.Forms.DialogResult.OK Then nFilePath = ofLoad.FileName
        Dim ofSave As OpenFileDialog = New OpenFileDialog
        ofSave.Title = "Nome del file compresso"
        If ofSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim nInfoFile As IO.FileInfo = New IO.FileInfo(ofSave.FileName)
            nFilePathCompresso = ofSave.FileName
            ' The chosen name gets a .zip extension, e.g. "C:\tmp\dati" becomes "C:\tmp\dati.zip".
            nFilePathCompresso = IO.Path.ChangeExtension(ofSave.FileName, ".zip")
        End If
    End Sub

    Public Sub Comprimi(origine As String, Destinazione As String)
        If IO.File.Exists(origine) = False Then
            MessageBox.Show("File da comprimere inesistente")
            Return
        End If

        Dim buffer As Byte() = Nothing
        Dim FiAppoggio As IO.FileStream = Nothing
        Dim Archivio As IO.FileStream = Nothing
        Dim Compressione As IO.Compression.GZipStream = Nothing

        Try

            FiAppoggio = New IO.FileStream(origine, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
            ' ReDim sets an upper bound, so the buffer is one byte longer than the file; only the
            ' pf bytes actually read are compressed.
            ReDim buffer(CInt(FiAppoggio.Length))
            Dim pf As Integer = FiAppoggio.Read(buffer, 0, buffer.Length)

            Archivio = New IO.FileStream(Destinazione, IO.FileMode.Create, IO.FileAccess.Write)
            Compressione = New IO.Compression.GZipStream(Archivio, IO.Compression.CompressionMode.Compress, True)

            Compressione.Write(buffer, 0, pf)

        Catch ex As ApplicationException
            MessageBox.Show("Errore: " & ex.Message, "Compressione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not FiAppoggio Is Nothing Then FiAppoggio.Close()
            ' The GZipStream is closed before Archivio: with leaveOpen True, closing it writes its
            ' remaining data and footer into the still-open file, which Archivio.Close then
            ' flushes.
            If Not Compressione Is Nothing Then Compressione.Close()
            If Not Archivio Is Nothing Then Archivio.Close()
        End Try

    End Sub

    Public Sub Decomprimi(Origine As String, Destinazione As String)

        If IO.File.Exists(Origine) = False Then
            MessageBox.Show("File da decomprimere inesistente")
            Return
        End If

        Dim FiOrigine As IO.FileStream = Nothing
        Dim FiDestinazione As IO.FileStream = Nothing
        Dim Decompressione As IO.Compression.GZipStream = Nothing
        Dim Buffer() As Byte = Nothing

        Try

            FiOrigine = New IO.FileStream(Origine, IO.FileMode.Open)
            Decompressione = New IO.Compression.GZipStream(FiOrigine, IO.Compression.CompressionMode.Decompress, True)

            'legge il contenuto decompresso a blocchi e lo scrive nel file di destinazione
            Buffer = New Byte(4095) {}
            Dim pLetti As Integer = 0

            While True
                pLetti = Decompressione.Read(Buffer, 0, Buffer.Length)
                If pLetti = 0 Then Exit While
                ' The destination is created only when the first decompressed block arrives, so
                ' FileMode.Create truncates an existing file just before the first write.
                If FiDestinazione Is Nothing Then FiDestinazione = New IO.FileStream(Destinazione, IO.FileMode.Create)
                FiDestinazione.Write(Buffer, 0, pLetti)
            End While

            ' When the archive decompresses to nothing, the loop never opened the destination, so
            ' it is created here as an empty file.
            If FiDestinazione Is Nothing Then FiDestinazione = New IO.FileStream(Destinazione, IO.FileMode.Create)
            FiDestinazione.Flush()


        Catch ex As Exception
            MessageBox.Show("Errore " & ex.Message, "Decompressione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not FiOrigine Is Nothing Then FiOrigine.Close()
            If Not Decompressione Is Nothing Then Decompressione.Close()
            If Not FiDestinazione Is Nothing Then FiDestinazione.Close()
        End Try

    End Sub
End Module
