''' <summary>
''' Start-up parameters shared by the main program and its parts (GEST_CD, GEST_MOV, ST_RIC): the
''' settings file's [DATABASE] keys give the database and the connection string; the database gives
''' the shared folders (tblCartelleCondivise), the installed modules (tblInstallazioni), the opening
''' hours (tblApplicazioni) and the print header (tblIntestazione). Linked into each part, so each
''' assembly has its own copy: it uses only strConn, FileExists, Nullo and FormattaInOreMinuti, which
''' every part's mdlGenericFunction holds, and its own ADODB objects.
''' </summary>
Module mdlParametriDaMain

    Public Const DRIVER_CONN As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    Public Enum EnumInstallazioni
        CALRARA = 1
        IMPRONTE = 2
        ATTIVITA = 3
        ALLOGGIATI = 4
        SOFTCARD = 5
    End Enum

    Public Structure datiConnessioni
        Dim pathDBomnia, strConnGenerale As String
        Dim pathFotoClienti, pathFotoDipendenti, pathImgArticoli, pathImgPersonalizzate As String
        Dim pathDBclienti, pathDBdipendenti As String
    End Structure
    Public objConnessioni As datiConnessioni

    Public Structure datiInstallazioni
        Dim CALRARA, IMPRONTE, ATTIVITA, ALLOGGIATI, SOFTCARD As Boolean
    End Structure
    Public objInstallazioni As datiInstallazioni

    ''' <summary>True on the PC that holds the database ([DATABASE] Locale=True).</summary>
    Public bSonoServer As Boolean

    ''' <summary>(0, ntipo): the label of a movement type (tipoMovimenti 10 to 13; 0 is a booking).</summary>
    Public vtStrMovimenti(0, 13) As String

    ''' <summary>(row of tblApplicazioni in nTab order, 0 = dalle / 1 = alle), as FormattaInOreMinuti writes them.</summary>
    Public vtOrariApplicazioni(,) As String

    Private pathSoftCard As String = ""

    Private Function getRecordset(ByVal cnTmp As ADODB.Connection, ByVal sql As String) As ADODB.Recordset
        Dim rsTmp As New ADODB.Recordset
        rsTmp.Open(sql, cnTmp, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Return rsTmp
    End Function

    ''' <summary>
    ''' Database path and connection strings from the settings file, then the shared folders from
    ''' tblCartelleCondivise (a network install reaches them under its own installation folder).
    ''' </summary>
    Public Sub SettaPercorsiImpostazioni()
        Dim strInstallazione As String = CaricaImpostazione("DATABASE", "Installazione")
        bSonoServer = (CaricaImpostazione("DATABASE", "Locale") <> "False")
        objConnessioni.pathDBomnia = strInstallazione & "\Data\DB\dbCalrara.mdb"
        strConn = DRIVER_CONN & objConnessioni.pathDBomnia & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"
        objConnessioni.strConnGenerale = strConn
        If strInstallazione = "" OrElse Not FileExists(objConnessioni.pathDBomnia) Then Exit Sub

        Dim cnTmp As New ADODB.Connection
        cnTmp.Open(strConn)
        Try
            Dim rsTmp As ADODB.Recordset = getRecordset(cnTmp, "Select * from tblCartelleCondivise")
            While Not rsTmp.EOF
                Dim strPath As String = Nullo(rsTmp.Fields("pathAssoluto"))
                If Not bSonoServer Then strPath = strInstallazione & "\Data" & Nullo(rsTmp.Fields("pathRelativo"))
                Select Case Nullo(rsTmp.Fields("variabile"))
                    Case "pathFotoClienti" : objConnessioni.pathFotoClienti = strPath
                    Case "pathFotoDipendenti" : objConnessioni.pathFotoDipendenti = strPath
                    Case "pathImgArticoli" : objConnessioni.pathImgArticoli = strPath
                    Case "pathImgPersonalizzate" : objConnessioni.pathImgPersonalizzate = strPath
                    Case "pathDBclienti" : objConnessioni.pathDBclienti = strPath
                    Case "pathDBdipendenti" : objConnessioni.pathDBdipendenti = strPath
                End Select
                rsTmp.MoveNext()
            End While
            rsTmp.Close()
        Finally
            cnTmp.Close()
        End Try
    End Sub

    ''' <summary>
    ''' False when the settings name no database or it can't be read: the main program then asks
    ''' for it (frmConfigurazione).
    ''' </summary>
    Public Function inizializzaParametriXAvvio() As Boolean
        Try
            ' The settings file every part shares, read again at each start of a part.
            SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")
            SettaPercorsiImpostazioni()
            If Not FileExists(objConnessioni.pathDBomnia) Then strConn = "" : Return False

            vtStrMovimenti(0, 0) = "PRENOTAZIONE"
            vtStrMovimenti(0, 10) = "PRENOTAZIONE"
            vtStrMovimenti(0, 11) = "NOLEGGIO"
            vtStrMovimenti(0, 12) = "INGRESSO"
            vtStrMovimenti(0, 13) = "ISCRIZIONE ATTIVITA"

            Dim cnTmp As New ADODB.Connection
            cnTmp.Open(strConn)
            Try
                objInstallazioni = New datiInstallazioni
                Dim rsTmp As ADODB.Recordset = getRecordset(cnTmp, "Select * from tblInstallazioni")
                While Not rsTmp.EOF
                    Select Case CInt(rsTmp.Fields("id").Value)
                        Case EnumInstallazioni.CALRARA : objInstallazioni.CALRARA = True
                        Case EnumInstallazioni.IMPRONTE : objInstallazioni.IMPRONTE = True
                        Case EnumInstallazioni.ATTIVITA : objInstallazioni.ATTIVITA = True
                        Case EnumInstallazioni.ALLOGGIATI : objInstallazioni.ALLOGGIATI = True
                        Case EnumInstallazioni.SOFTCARD
                            objInstallazioni.SOFTCARD = True
                            pathSoftCard = Nullo(rsTmp.Fields("pathassoluto")) & "Softcard.exe"
                    End Select
                    rsTmp.MoveNext()
                End While
                rsTmp.Close()

                rsTmp = getRecordset(cnTmp, "Select dalle, alle from tblApplicazioni order by nTab")
                ReDim vtOrariApplicazioni(Math.Max(rsTmp.RecordCount, 1) - 1, 1)
                For i As Integer = 0 To rsTmp.RecordCount - 1
                    vtOrariApplicazioni(i, 0) = FormattaInOreMinuti(Nullo(rsTmp.Fields("dalle")))
                    vtOrariApplicazioni(i, 1) = FormattaInOreMinuti(Nullo(rsTmp.Fields("alle")))
                    rsTmp.MoveNext()
                Next
                rsTmp.Close()
#If _MyType = "WindowsForms" OrElse _MyType = "WindowsFormsWithCustomSubMain" Then
                ' The programs (not the ST_RIC library) print the firm's header.
                rsTmp = getRecordset(cnTmp, "Select * from tblIntestazione")
                If Not rsTmp.EOF Then
                    intestazioneStampe.nome = Nullo(rsTmp.Fields("nome"))
                    intestazioneStampe.indirizzo = Nullo(rsTmp.Fields("indirizzo"))
                    intestazioneStampe.citta = Nullo(rsTmp.Fields("citta"))
                    intestazioneStampe.tel = Nullo(rsTmp.Fields("tel"))
                    intestazioneStampe.fax = Nullo(rsTmp.Fields("fax"))
                    intestazioneStampe.piva = Nullo(rsTmp.Fields("piva"))
                    intestazioneStampe.logo = Nullo(rsTmp.Fields("pathlogo"))
                End If
                rsTmp.Close()
#End If
            Finally
                cnTmp.Close()
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The nTab of each installed application, each followed by ";" (e.g. "1;3;").</summary>
    Public Sub getApplicazioniInstallate(ByRef stringaApplicazioni As String)
        stringaApplicazioni = ""
        Dim cnTmp As New ADODB.Connection
        cnTmp.Open(strConn)
        Try
            Dim rsTmp As ADODB.Recordset = getRecordset(cnTmp, "Select nTab from tblApplicazioni where bInstallato=true order by nTab")
            While Not rsTmp.EOF
                stringaApplicazioni &= Nullo(rsTmp.Fields("nTab")) & ";"
                rsTmp.MoveNext()
            End While
            rsTmp.Close()
        Finally
            cnTmp.Close()
        End Try
    End Sub

    ''' <summary>The opening hours and map background of one application, to read or update.</summary>
    Public Function getQueryOrarioApplicazioni(ByVal id As Object) As String
        Return "Select dalle, alle, sfondo from tblApplicazioni where id=" & CLng(id)
    End Function

    ''' <summary>Softcard.exe in the folder that tblInstallazioni gives for the SOFTCARD module.</summary>
    Public Function getPathSoftCard() As String
        Return pathSoftCard
    End Function

    ''' <summary>The database shipped with this version needs no patch.</summary>
    Public Sub InstallaPatch()
    End Sub

    Public Function EsisteTabellaDB(ByVal tabella As String, ByVal conn As String) As Boolean
        Dim cnTmp As New ADODB.Connection
        cnTmp.Open(conn)
        Try
            getRecordset(cnTmp, "Select * from " & tabella & " where 1=0").Close()
            Return True
        Catch ex As Exception
            Return False
        Finally
            cnTmp.Close()
        End Try
    End Function

    Public Function EsisteCampoDB(ByVal tabella As String, ByVal campo As String, ByVal conn As String) As Boolean
        Dim cnTmp As New ADODB.Connection
        cnTmp.Open(conn)
        Try
            Dim rsTmp As ADODB.Recordset = getRecordset(cnTmp, "Select * from " & tabella & " where 1=0")
            EsisteCampoDB = False
            For i As Integer = 0 To rsTmp.Fields.Count - 1
                If UCase(rsTmp.Fields(i).Name) = UCase(campo) Then EsisteCampoDB = True
            Next
            rsTmp.Close()
        Finally
            cnTmp.Close()
        End Try
    End Function

End Module
