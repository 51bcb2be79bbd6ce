''' <summary>
''' Stands in for the fingerprint/turnstile host program ("Gestione Impronte.exe"), which drives the
''' fingerprint readers (FIM) and the gate, and talks to Calrara only through the tables
''' tblNotifiche, tblHost and tblImpostazioni. There is no reader or gate here: the enrolled
''' fingerprint ids are kept in a file beside the database, and a line typed on the console
''' ("0003" or "0003 FIM02") stands for that finger laid on a reader.
''' It answers the requests addressed to its readers (destinazione = tblImpostazioni.idfim):
''' registration gets a new fingerprint id in risultato, deletion is confirmed with the deleted id
''' ('0' when it was not enrolled), forced entry/exit opens the gate and is marked done ('1').
''' A finger read becomes an INGRESSO/USCITA notification (after the reader's direction) whose
''' risultato is '1' when the gate lets it through: exits always, entries when today's
''' tblIngressiGiornalieri holds an unblocked row for that fingerprint within its hours
''' (tblFiltriIngresso's margins around dalle/alle). Once Calrara has answered such a notification
''' (bResponso), the host marks it done (bElaborato), as Calrara marks the answered requests of its own.
''' Start: Gestione Impronte.exe [path of dbCalrara.mdb]; without it the path comes from config.ini.
''' </summary>
Public Module mdlHost
    Public Const NOME_HOST As String = "GESTIONE_IMPRONTE"
    Public strConn As String
    Private fileImpronte As String
    Private ReadOnly letture As New Queue(Of String)

    Public Sub Main(ByVal args() As String)
        Dim percorso As String
        If args.Length > 0 Then
            percorso = args(0)
        Else
            SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")
            percorso = CaricaImpostazione("DATABASE", "Installazione") & "\Data\DB\dbCalrara.mdb"
        End If
        Avvia(percorso)
        AddHandler Console.CancelKeyPress, Sub() Esegui("UPDATE tblImpostazioni SET bAperto=@p0", False)
        Console.WriteLine("Host impronte su " & percorso & ". Lettori: " & String.Join(", ", Lettori().Keys) & ". Scrivere un id impronta [lettore] per simulare un dito sul lettore.")
        Dim t As New Threading.Thread(Sub()
                                          Dim riga As String = Console.ReadLine()
                                          While riga IsNot Nothing
                                              SyncLock letture : letture.Enqueue(riga) : End SyncLock
                                              riga = Console.ReadLine()
                                          End While
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Do
            Try
                RispondiRichieste()
                Dim riga As String = Nothing
                SyncLock letture
                    If letture.Count > 0 Then riga = letture.Dequeue()
                End SyncLock
                If riga IsNot Nothing AndAlso riga.Trim <> "" Then
                    Dim p() As String = riga.Trim.Split(" "c)
                    Console.WriteLine("Lettura " & p(0) & ": " & If(LetturaImpronta(p(0), If(p.Length > 1, p(1), "")), "varco aperto", "accesso negato"))
                End If
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    ''' <summary>
    ''' Opens on the database file: a host with no reader configures one entry reader, its readers
    ''' are marked open (bAperto, what frmLettori lists) and it registers itself in tblHost.
    ''' </summary>
    Public Sub Avvia(ByVal percorsoDb As String)
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & percorsoDb
        fileImpronte = IO.Path.Combine(IO.Path.GetDirectoryName(percorsoDb.Replace("\"c, IO.Path.DirectorySeparatorChar)), "GestioneImpronte.txt")
        If Lettori().Count = 0 Then
            Esegui("INSERT INTO tblImpostazioni (idfim,nomeFIM,direzione_in,porta_com,bAperto) VALUES (@p0,@p1,@p2,@p3,@p4)", "FIM01", "Lettore ingresso", True, "COM1", True)
        End If
        Esegui("UPDATE tblImpostazioni SET bAperto=@p0", True)
        If Esegui("SELECT idhost FROM tblHost WHERE idhost=@p0", NOME_HOST).Count = 0 Then
            Esegui("INSERT INTO tblHost (idhost,ultimoIDnotifica) VALUES (@p0,@p1)", NOME_HOST, 0)
        End If
    End Sub

    ''' <summary>The readers (idfim) with their direction: True for entry.</summary>
    Public Function Lettori() As Dictionary(Of String, Boolean)
        Dim d As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        For Each r As DataRow In Esegui("SELECT idfim,direzione_in FROM tblImpostazioni")
            d(CStr(r(0))) = CBool(r(1))
        Next
        Return d
    End Function

    ''' <summary>Answers every unread request of another source addressed to one of the readers; marks done its own notifications that Calrara answered.</summary>
    Public Sub RispondiRichieste()
        Esegui("UPDATE tblNotifiche SET bElaborato=@p0 WHERE fonte=@p1 AND bResponso=@p0", True, NOME_HOST)
        Dim lett = Lettori()
        Dim ultimo As Integer = 0
        For Each r As DataRow In Esegui("SELECT idnotifica,operazione,dato,destinazione FROM tblNotifiche WHERE fonte<>@p0 AND bLetto=@p1 AND bResponso=@p1 ORDER BY idnotifica", NOME_HOST, False)
            If Not lett.ContainsKey(CStr(r(3))) Then Continue For
            Dim risultato As String
            Select Case CInt(r(1))
                Case 1 ' REGISTRAZIONE
                    risultato = Registra()
                Case 2 ' CANCELLAZIONE
                    risultato = Cancella(CStr(r(2)))
                Case 6, 7 ' INGRESSO_FORZATO, USCITA_FORZATA
                    risultato = "1"
                Case Else
                    Continue For
            End Select
            Esegui("UPDATE tblNotifiche SET bLetto=@p0, bResponso=@p0, risultato=@p1 WHERE idnotifica=@p2", True, risultato, r(0))
            ultimo = CInt(r(0))
            Console.WriteLine("Richiesta " & r(0).ToString & " (operazione " & r(1).ToString & ", lettore " & r(3).ToString & "): " & risultato)
        Next
        If ultimo > 0 Then Esegui("UPDATE tblHost SET ultimoIDnotifica=@p0 WHERE idhost=@p1", ultimo, NOME_HOST)
    End Sub

    Private Function Impronte() As List(Of String)
        If Not IO.File.Exists(fileImpronte) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(fileImpronte))
    End Function

    ''' <summary>Enrols a new fingerprint: the next 4-digit id after the highest enrolled one.</summary>
    Private Function Registra() As String
        Dim ids = Impronte()
        Dim n As Integer = 0
        For Each s In ids
            n = Math.Max(n, CInt(Val(s)))
        Next
        Dim id As String = Format(n + 1, "0000")
        ids.Add(id)
        IO.File.WriteAllLines(fileImpronte, ids)
        Return id
    End Function

    Private Function Cancella(ByVal id As String) As String
        Dim ids = Impronte()
        If Not ids.Remove(id) Then Return "0"
        IO.File.WriteAllLines(fileImpronte, ids)
        Return id
    End Function

    ''' <summary>A finger laid on a reader (the first one when none is named): notifies Calrara and tells whether the gate opens.</summary>
    Public Function LetturaImpronta(ByVal id As String, ByVal idfim As String) As Boolean
        Dim lett = Lettori()
        If idfim = "" Then idfim = lett.Keys.First
        Dim ingresso As Boolean = lett(idfim)
        Dim bOK As Boolean = Impronte().Contains(id) AndAlso (Not ingresso OrElse Permesso(id))
        Esegui("INSERT INTO tblNotifiche (fonte,operazione,data,ora,dato,risultato,destinazione,bLetto,bResponso,bElaborato) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p7,@p7)",
               NOME_HOST, If(ingresso, 3, 4), Date.Today, Date.FromOADate(0) + Now.TimeOfDay, id, If(bOK, "1", "0"), idfim, False)
        Return bOK
    End Function

    ''' <summary>Today's permission of the fingerprint: an unblocked daily row whose hours, widened by the margins, hold the current time.</summary>
    Private Function Permesso(ByVal id As String) As Boolean
        Dim margineIn As Integer = 0, margineOut As Integer = 0
        For Each m As DataRow In Esegui("SELECT margine_in,margine_out FROM tblFiltriIngresso")
            margineIn = CInt(Val(m(0).ToString)) : margineOut = CInt(Val(m(1).ToString))
        Next
        Dim adesso As TimeSpan = Now.TimeOfDay
        For Each r As DataRow In Esegui("SELECT dalle,alle FROM tblIngressiGiornalieri WHERE idimpronta=@p0 AND bBloccato=@p1 AND data=@p2", id, False, Date.Today)
            If Orario(r(0)).Add(TimeSpan.FromMinutes(-margineIn)) <= adesso AndAlso (r(1).ToString = "" OrElse adesso <= Orario(r(1)).Add(TimeSpan.FromMinutes(margineOut))) Then Return True
        Next
        Return False
    End Function

    ''' <summary>An empty or missing time (Calrara's open hours) is no time.</summary>
    Private Function Orario(ByVal v As Object) As TimeSpan
        If v.ToString = "" Then Return TimeSpan.Zero
        If TypeOf v Is Date Then Return CDate(v).TimeOfDay
        Return CDate(CStr(v).Replace(".", ":")).TimeOfDay
    End Function

    ''' <summary>Runs sql with @p0, @p1… bound in order to valori; a SELECT returns its rows.</summary>
    Private Function Esegui(ByVal sql As String, ByVal ParamArray valori() As Object) As DataRowCollection
        Dim cnx As New OleDbConnection(strConn)
        cnx.Open()
        Try
            Dim cmd As New OleDbCommand(sql, cnx)
            For i As Integer = 0 To valori.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            If Not sql.StartsWith("SELECT") Then cmd.ExecuteNonQuery() : Return Nothing
            Dim ds As New DataSet
            Call New OleDbDataAdapter(cmd).Fill(ds)
            Return ds.Tables(0).Rows
        Finally
            cnx.Close()
        End Try
    End Function
End Module
