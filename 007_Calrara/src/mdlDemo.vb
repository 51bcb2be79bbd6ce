''' <summary>
''' Prepares an installed copy for a first run, and starts a normal run through the licence check.
''' ImpostaAvvioDemo sets the three Data folders under the INI file's folder and points strConn at
''' the Calrara database. It then, in order, rewrites the shared-folder rows, writes the
''' installation rows, adds a print header if none exists, and stores the wiz setting. The write
''' steps depend on strConn and on the folder fields being set first. scriviModulo is public and
''' reads tmpPathDB, which is still empty if ImpostaAvvioDemo has not run. Dec turns a dot-separated
''' list of hex numbers into text.
''' </summary>
Friend Module mdlDemo

    Dim strTmp As String
    Public infodemo As String = "000038000006000035000001000024000008000030000001000020000004000025000002000033000003000038000006000041000000000041000014000000000014000027000036000024000022000024000046000031000024000020000033000033000024000014000000000005000000-00001000000000003000000000006000000000000000000000003000014000000000014000006000014000000000010000001000010000002000010000003000010000004000010000005000010000006000010000014000001-00003-00001-00003-00001-00003-00001000014000000000010000001000010000002000010"
    Dim nomePc As String = Environ("COMPUTERNAME")

    Private tmpPathDB As String = ""
    Private tmpPathImg As String = ""
    Private tmpPathFP As String = ""

    Private Function TestoSql(ByVal valore As String) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal: l'Aquila
        ' becomes l''Aquila. Paths and server names pass through it, while strApp and strDB are
        ' written into SQL as they are.
        Return Replace(valore, "'", "''")
    End Function

    ' prevede che Calrara sia già installato, recupera quindi anche il suo path
    Public Function ImpostaAvvioDemo() As String

        ' strTmp is the INI file's folder, ending in a backslash because the Data subfolders are
        ' appended straight after it. scriviInfoInDB reuses strTmp as scratch, so this base folder
        ' does not last past the next call.
        strTmp = GetPercorsoFile(INI.PercorsoIni, True)


        tmpPathDB = strTmp & "Data\DB\"
        tmpPathImg = strTmp & "Data\IMG\"
        tmpPathFP = strTmp & "Data\FP\"

        ' in Calrara recupera il path su cui è installato a path del DB
        objConnessioni.pathDBomnia = CaricaImpostazione("DATABASE", "Installazione") & "\Data\DB\dbCalrara.mdb"
        ' Every query below goes through strConn, so it must be set before the three write steps.
        ' The database path comes from the Installazione setting, not from the INI folder used for
        ' the Data folders.
        strConn = DRIVER_CONN & objConnessioni.pathDBomnia & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"

        scriviInfoInDB()

        scriviInDbInstallazioni()

        scriviIntestazioneStampe()

        ' Marks the setup wizard as done; INI.Salva is called afterwards so this setting is among
        ' the values saved.
        SalvaImpostazione("wiz", "wiz", "1")
        INI.Salva()

        ' Callers always get this fixed text as the result of a demo start.
        Return "Amministratore"

    End Function

    ''' <summary>
    ''' Points each tblCartelleCondivise row whose variabile names an image, database or fingerprint
    ''' folder at this machine's Data folders. Rows with other names are left unchanged, and an
    ''' empty table means nothing is written.
    ''' </summary>
    Private Sub scriviInfoInDB()

        Dim strSql As String = "Select * from tblCartelleCondivise"
        Dim rsTmp As New DataSet
        Dim strP As String = ""

        If bNotDatasetEof(rsTmp, strSql, strConn, Nothing) Then


            For Each rigaTmp As DataRow In rsTmp.Tables(0).Rows

                strTmp = rigaTmp.Item("variabile").ToString

                ' Several names share one folder; a name not listed skips the row through Continue
                ' For.
                Select Case strTmp
                    Case "pathFotoClienti", "pathFotoDipendenti", "pathImgArticoli", "pathImgPersonalizzate"
                        strP = tmpPathImg
                    Case "objConnessioni.pathDBclienti", "objConnessioni.pathDBdipendenti", "pathDBclienti", "pathDBdipendenti"
                        strP = tmpPathDB
                    Case "pathFileImpronte"
                        strP = tmpPathFP
                    Case Else
                        Continue For
                End Select

                strSql = "UPDATE tblCartelleCondivise SET pathAssoluto='" & TestoSql(strP) & "',"

                ' pathAssoluto keeps the trailing backslash, which is removed only for the
                ' relative part. For example, C:\App\Data\IMG\ becomes C:\App\Data\IMG, and
                ' pathRelativo becomes \IMG\ when GetNomeFile gives the last segment.
                If strP.EndsWith("\") Then strP = getStringaSenzaFinale(strP, 1)

                ' nomeServer is always this computer's name here, whereas scriviModulo takes it
                ' from a UNC database path.
                strSql &= "pathRelativo='" & "\" & TestoSql(GetNomeFile(strP, False)) & "\',nomeServer='" & TestoSql(nomePc) & "' WHERE variabile='" & TestoSql(strTmp) & "'"
                EseguiQueryDataset(strSql, False, strConn)

            Next

            rsTmp.Clear()

        End If

    End Sub

    ''' <summary>
    ''' Writes the two fixed applications first, then one row per numeric add-on id above IMPRONTE.
    ''' Blank or non-numeric entries, such as the empty one after a trailing semicolon, are skipped.
    ''' A repeated id is simply written again, which then updates the row.
    ''' </summary>
    Private Sub scriviInDbInstallazioni()

        scriviModulo(EnumInstallazioni.CALRARA)
        scriviModulo(EnumInstallazioni.IMPRONTE)
        ' The licence's other add-ons (ids, e.g. "1;3;") are the modules inside Calrara.
        For Each strId As String In Split(infoLicenza.strAddons, ";")
            If IsNumeric(strId) AndAlso CInt(strId) > EnumInstallazioni.IMPRONTE Then scriviModulo(CInt(strId))
        Next


    End Sub

    ''' <summary>
    ''' Inserts or updates the tblInstallazioni row for one id. If the path setting for CALRARA or
    ''' IMPRONTE is empty, nothing is written. Other ids use the executable's path, which is never
    ''' empty.
    ''' </summary>
    Public Sub scriviModulo(ByVal id As EnumInstallazioni)
        Dim strSvr As String = ""
        Dim strPath As String = ""
        Dim strApp As String = ""
        Dim strDB As String = ""

        ' facendo la query veloce subito, mi installa il modulo per altri utenti connessi
        Select Case id
            Case EnumInstallazioni.CALRARA
                strPath = CaricaImpostazione("path", "pCalrara")
                strApp = "Calrara"
                strDB = "dbCalrara.mdb"
                If tmpPathDB = "" Then
                    tmpPathDB = GetPercorsoFile(strPath, True)
                End If
            Case EnumInstallazioni.IMPRONTE
                strPath = CaricaImpostazione("path", "pImpronta")
                strApp = "Gestione Impronte"
                strDB = "dbCalrara.mdb"
            Case Else
                ' The modules inside Calrara (ATTIVITA, ALLOGGIATI) are in its program's folder.
                strPath = Application.ExecutablePath
                strApp = id.ToString()
                strDB = "dbCalrara.mdb"
        End Select

        If strPath <> "" Then
            ' The server is the host of a UNC database folder. For example, \\srv\share\Data\DB\
            ' loses its last character, then its first two, and is cut before the first backslash,
            ' giving srv. A local path gives this computer's name instead.
            strSvr = getStringaSenzaFinale(tmpPathDB, 1)

            If strSvr.StartsWith("\\") Then
                strSvr = Mid(strSvr, 3)
                strSvr = Mid(strSvr, 1, InStr(strSvr, "\") - 1)
            Else
                strSvr = nomePc
            End If

            ' Falls back to the program path when no database folder is known yet.
            tmpPathDB = IIf(tmpPathDB = "", strPath, tmpPathDB)

            Dim strSql As String = "Select * from tblInstallazioni where id=" & id

            Dim rsTmp As New DataSet

            ' An existing row keeps its application and path columns; only the server and database
            ' columns are changed.
            If bNotDatasetEof(rsTmp, strSql, strConn, Nothing) Then
                strSql = "UPDATE tblInstallazioni SET nomeServer='" & TestoSql(strSvr) & "',pathDB='" & TestoSql(tmpPathDB) & "',nomeDB='" & strDB & "' " &
                " WHERE id=" & id
                rsTmp.Clear()
            Else
                Dim strTmp1 As String = ""
                Dim strTmp2 As String = ""
                ' A path ending in a backslash is taken as a folder; otherwise it is a file, and
                ' its folder is used. If GetPercorsoFile returns the containing folder,
                ' C:\Prog\Calrara\Calrara.exe gives C:\Prog\Calrara\ and the relative part
                ' \Calrara\.
                If strPath.EndsWith("\") Then
                    strTmp1 = strPath
                    strTmp2 = "\" & GetNomeFile(strPath, False) & "\"
                Else
                    strTmp1 = GetPercorsoFile(strPath, True)
                    strTmp2 = "\" & GetNomeFile(GetPercorsoFile(strPath, False), False) & "\"
                End If

                strSql = "INSERT INTO tblInstallazioni (id,applicazione,pathassoluto,pathrelativo,nomeserver,pathdb,nomedb)" &
            " VALUES (" & id & ",'" & strApp & "','" & TestoSql(strTmp1) & "','" & TestoSql(strTmp2) & "','" & TestoSql(strSvr) & "','" & TestoSql(tmpPathDB) & "','" & strDB & "')"
            End If

            EseguiQueryDataset(strSql, False, strConn)

        End If


    End Sub

    Private Sub scriviIntestazioneStampe()
        Dim tmp As String = "Select * from tblIntestazione"
        Dim rs As New DataSet

        ' Only an empty tblIntestazione gets the placeholder header, so a header already entered
        ' is kept on later runs. The logo path is rebuilt from the INI folder because strTmp no
        ' longer holds it.
        If Not bNotDatasetEof(rs, tmp, strConn, Nothing) Then
            tmp = "INSERT INTO tblIntestazione (nome,indirizzo,citta,tel,fax,piva,pathlogo) " &
                "VALUES ('Nome azienda','Indirizzo azienda','Città azienda','Telefono azienda','Fax azienda','P.IVA azienda','" & TestoSql(GetPercorsoFile(INI.PercorsoIni, True) & "Data\IMG\Immagini personalizzate\logo_def.jpg") & "')"

            EseguiQueryDataset(tmp, False, strConn)

        End If

    End Sub

    ''' <summary>
    ''' Records the start time in dtAp and sets the INI path before the lock setup, then returns the
    ''' licence check's result. Any exception is shown in a message box, and an empty string is
    ''' returned instead.
    ''' </summary>
    Public Function ImpostaAvvioIniziale(ByVal strKey As String) As String
        Try
            dtAp = FormattaPersonale(Now, 1)

            SettaPathIniCalrara()
            ' mi apre chiave e legge file su disco se esiste
            myInitLock()

            Return checkAndManageLicense(True, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return String.Empty
    End Function

    ''' <summary>
    ''' Reads each dot-separated part as a hexadecimal number and divides it by 11 to get one
    ''' character code. For example, the part 4D is 77, and 77 / 11 = 7 gives Chr(7). The characters
    ''' are joined in order, and strdata is not changed despite ByRef.
    ''' </summary>
    Public Function Dec(ByRef strdata As String) As String

        Dim strArray() As String = Nothing, strTmp As String = Nothing
        Dim i As Integer

        strArray = Split(strdata, ".")

        For i = LBound(strArray) To UBound(strArray)
            strTmp = strTmp + Chr(CInt("&h" & strArray(i)) / 11)
        Next i

        Dec = strTmp

    End Function

End Module
