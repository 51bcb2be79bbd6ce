Imports System.Globalization
Imports Mono.Data.Sqlite

''' <summary>
''' A database built from 007_Calrara/Data/DB/dbCalrara.sql, read through the ADODB stand-in with
''' the SELECTs that the program sends.
''' </summary>
Public Class SchemaTests
    Implements IDisposable

    ''' <summary>
    ''' Despite the .mdb name, the constructor creates this file as a SQLite database (Version=3)
    ''' and then opens it through cn.
    ''' </summary>
    Private ReadOnly percorso As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".mdb")
    ''' <summary>
    ''' A single connection is shared by Aggiungi, Apri and every query of a test; it is opened in
    ''' New and closed in Dispose.
    ''' </summary>
    Private ReadOnly cn As New ADODB.Connection

    Public Sub New()
        ' This walks up from the test binaries' folder until it finds the schema script; if no
        ' parent holds it, Parent becomes Nothing and reading FullName throws.
        Dim cartella As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(cartella.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql"))
            cartella = cartella.Parent
        End While
        Using db As New SqliteConnection("Data Source=" & percorso & ";Version=3")
            db.Open()
            ' The whole schema script runs as one command, so its seed rows (the administrator and
            ' the eight applications) exist before each test.
            Using c As New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(cartella.FullName, "007_Calrara", "Data", "DB", "dbCalrara.sql")), db)
                c.ExecuteNonQuery()
            End Using
        End Using
        ' The Data Source part points cn at the file just built; the provider and password parts
        ' are passed as written.
        cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & percorso & ";Jet OLEDB:Database Password=x;")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' cn is closed before the file is deleted.
        cn.Close()
        IO.File.Delete(percorso)
    End Sub

    ''' <summary>Adds a row as the program does: AddNew, field values by name, Update.</summary>
    Private Sub Aggiungi(ByVal tabella As String, ParamArray ByVal campiValori() As Object)
        Dim rs As New ADODB.Recordset
        ' The recordset opens on the whole table with a keyset cursor and optimistic locking,
        ' which lets AddNew and Update write the row.
        rs.Open("Select * from " & tabella, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        ' campiValori alternates a field name and its value: with ("nome", "MARIO") the loop runs
        ' once with i = 0. An odd count makes i + 1 fall outside the array. Fields left unnamed
        ' get whatever the table gives them.
        For i As Integer = 0 To campiValori.Length - 1 Step 2
            rs.Fields(campiValori(i)).Value = campiValori(i + 1)
        Next
        rs.Update()
        rs.Close()
    End Sub

    Private Function Apri(ByVal sql As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        ' The recordset is left open for the caller; only cn is closed, in Dispose.
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Return rs
    End Function

    <Fact>
    Public Sub AmministratoreEntraSenzaPasswordEVedeOgniApplicazione()
        ' frmLogIn.login and frmMain.CaricaApplicazioniTabDaMain
        Dim rs = Apri("Select * from tblUtenti where x1 = 'Amministratore'")
        ' The schema seeds exactly one Amministratore, with an empty x2 and x3, x4 and the sixth
        ' field all true.
        Assert.Equal(1, rs.RecordCount)
        Assert.Equal("", rs.Fields("x2").Value)
        Assert.True(rs.Fields("x3").Value)
        Assert.True(rs.Fields("x4").Value)
        Assert.True(rs.Fields(5).Value)
        Dim id = rs.Fields("id").Value

        rs = Apri("Select * from tblApplicazioni order by nTab")
        Dim abilitazioni = Apri("Select * from tblAbilitazioniUtenti where idutente=" & id)
        ' Each of the eight applications has one enablement row for the administrator.
        Assert.Equal(8, rs.RecordCount)
        Assert.Equal(rs.RecordCount, abilitazioni.RecordCount)
        ' Both recordsets advance together, so the enablement rows, read without ORDER BY, must
        ' come back in the applications' nTab order, each with the id of the application in the
        ' same position.
        For nTab As Integer = 1 To 8
            Assert.Equal(nTab, rs.Fields("nTab").Value)
            Assert.Equal(rs.Fields(0).Value, abilitazioni.Fields("idapplicazione").Value)
            rs.MoveNext()
            abilitazioni.MoveNext()
        Next
    End Sub

    <Fact>
    Public Sub QueryArticoliCategorieDaiArticoliNumeratiDellaGestione()
        ' frmDisegnaArticoli.CaricaAccessori
        Aggiungi("tblCategorieArticoli", "id", 1, "descrizione", "SPIAGGIA", "nTab", 1)
        ' Only OMBRELLONE passes the filter: LETTINO has bNumero False and CABINA is on tab 2.
        Aggiungi("tblArticoliPrenotazione", "descrizione", "OMBRELLONE", "quantita", 50, "bNumero", True, "usaIcona", 0, "idcat", 1, "nTab", 1)
        Aggiungi("tblArticoliPrenotazione", "descrizione", "LETTINO", "quantita", 20, "bNumero", False, "usaIcona", 0, "idcat", 1, "nTab", 1)
        Aggiungi("tblArticoliPrenotazione", "descrizione", "CABINA", "quantita", 9, "bNumero", True, "usaIcona", 0, "nTab", 2)

        ' The WHERE text is built by concatenation, with nTab inserted as a number.
        Dim rs = Apri("Select * from queryArticoliCategorie " & " where nTab=" & 1 & " and usaIcona>=0 and usaIcona<>3 and bNumero=true order by descrizione")

        Assert.Equal(1, rs.RecordCount)
        Assert.Equal("OMBRELLONE", rs("descrizione").Value)
        Assert.Equal(50, rs("quantita").Value)
    End Sub

    <Fact>
    Public Sub QueryListinoArticoliCategorieLegaIlListinoAiSuoiArticoli()
        ' getQueryArticoliListino as mdlEditorFunzioniOggetti calls it for price list 1
        Aggiungi("tblArticoliPrenotazione", "idaccessorio", 1, "descrizione", "OMBRELLONE", "nTab", 1)
        Aggiungi("tblArticoliPrenotazione", "idaccessorio", 3, "descrizione", "LETTINO", "nTab", 1)
        Aggiungi("tblArticoliPrenotazione", "idaccessorio", 11, "descrizione", "CABINA", "nTab", 1)
        ' idarticolo lists article ids, each written as minus the id and followed by a semicolon:
        ' list 1 names 3 (LETTINO) and 11 (CABINA), list 2 names 1 (OMBRELLONE), which idrif=1
        ' leaves out.
        Aggiungi("tblListino", "idrif", 1, "descrizione", "GIORNALIERO", "idarticolo", "-3;-11;", "nTab", 1)
        Aggiungi("tblListino", "idrif", 2, "descrizione", "CABINE", "idarticolo", "-1;", "nTab", 1)

        Dim rs = Apri("Select distinct queryArticoliCategorie.descrizione,idaccessorio,icolibero,icooccupato,bnumero from queryListinoArticoliCategorie " _
                      & " where tblListino.nTab=" & 1 & " and queryArticoliCategorie.nTab=" & 1 & " and bDisattivato=0 " & " and idrif=" & 1 _
                      & " order by " & "queryArticoliCategorie." & "descrizione")

        ' Rows added without a bDisattivato value still pass bDisattivato=0, and the ORDER BY on
        ' descrizione puts CABINA before LETTINO.
        Assert.Equal(2, rs.RecordCount)
        Assert.Equal("CABINA", rs.Fields(0).Value)
        Assert.Equal(11, rs("idaccessorio").Value)
        rs.MoveNext()
        Assert.Equal("LETTINO", rs.Fields(0).Value)
    End Sub

    <Fact>
    Public Sub QueryPrenotazioniScontiDaLePrenotazioniConIlLoroSconto()
        ' getQueryPrenotazioniFiltrata (no customer name) for this month, bookings not ended
        Dim oggi As Date = Date.Today
        ' The first booking takes idpren 1, which the discount row below refers to.
        Aggiungi("tblPrenotazioni", "cod_cli", 5, "dal", oggi, "al", oggi.AddDays(3), "terminata", False, "nTab", 1)
        Aggiungi("tblSconti", "idpren", 1, "bPerc", True, "sconto", "-10%")
        ' cod_cli 6 is on tab 2 and cod_cli 8 has ended, so both are left out; cod_cli 7 stays
        ' with no discount.
        Aggiungi("tblPrenotazioni", "cod_cli", 6, "dal", oggi, "al", oggi, "terminata", False, "nTab", 2)
        Aggiungi("tblPrenotazioni", "cod_cli", 7, "dal", oggi, "al", oggi, "terminata", False, "nTab", 1)
        Aggiungi("tblPrenotazioni", "cod_cli", 8, "dal", oggi, "al", oggi, "terminata", True, "nTab", 1)
        ' AddDays(1 - Day) goes back to the 1st: on the 17th it adds -16. Adding a month and
        ' taking off a day gives the month's last day. Both are written month-first in the
        ' invariant culture, as #...# date literals expect.
        Dim da = oggi.AddDays(1 - oggi.Day).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
        Dim a = oggi.AddDays(1 - oggi.Day).AddMonths(1).AddDays(-1).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)

        ' The three OR conditions keep a booking that starts in the month, ends in it, or spans
        ' all of it.
        Dim rs = Apri("SELECT DISTINCT queryPrenotazioniSconti.tblPrenotazioni.idpren, queryPrenotazioniSconti.cod_cli, " _
                        & "queryPrenotazioniSconti.note, queryPrenotazioniSconti.dal, queryPrenotazioniSconti.al, " _
                        & "queryPrenotazioniSconti.dataprenotazione, queryPrenotazioniSconti.totale, " _
                        & "queryPrenotazioniSconti.saldato,  queryPrenotazioniSconti.sconto, " _
                        & "queryPrenotazioniSconti.ricarico, queryPrenotazioniSconti.pagato " _
                        & "FROM queryPrenotazioniSconti " _
                        & "LEFT JOIN tblAcconti " _
                        & "ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren " _
                        & "WHERE " & "tblPrenotazioni" & ".terminata=false" _
                        & " AND " & "(dal BETWEEN #" & da & "# AND #" & a & "#" _
                        & " or al BETWEEN #" & da & "# AND #" & a & "#" _
                        & " or dal <= #" & da & "# AND al >= #" & a & "#)" _
                        & " AND tblPrenotazioni.nTab=" & 1 & " ORDER BY queryPrenotazioniSconti.tblPrenotazioni.idpren")

        Assert.Equal(2, rs.RecordCount)
        ' The key is read by its qualified name, tblPrenotazioni.idpren.
        Assert.Equal(1, rs.Fields("tblPrenotazioni.idpren").Value)
        Assert.Equal("-10%", rs.Fields("sconto").Value)
        Assert.Equal(oggi, rs.Fields("dal").Value)
        rs.MoveNext()
        Assert.Equal(7, rs.Fields("cod_cli").Value)
        ' The left join keeps a booking that has no discount row, with a Null sconto.
        Assert.True(IsDBNull(rs.Fields("sconto").Value))
    End Sub

    <Fact>
    Public Sub QueryPrenotazioniSettoriDaCelleConClienteOccupantiESettore()
        ' frmMappaMain.aggiornaSituazione
        Aggiungi("tblClienti", "nome", "MARIO", "cognome", "ROSSI")
        ' The customer added above takes cod_cli 1, which this booking refers to.
        Aggiungi("tblPrenotazioni", "cod_cli", 1, "note", "fila 1", "dal", Date.Today, "al", Date.Today, "nTab", 1)
        Aggiungi("tblPrenotazioniPosti", "idpren", 1, "idarticolo", 4, "posto", "12", "idoccupanti", "-1;")
        ' This second seat of the booking matches no shown cell, and the count of two rows
        ' asserted below shows that it adds none.
        Aggiungi("tblPrenotazioniPosti", "idpren", 1, "idarticolo", 4, "posto", "14", "idoccupanti", "-2;")
        Aggiungi("tblSettori", "descrizione", "PRIMA FILA", "colore", "255", "nTab", 1)
        Aggiungi("tblSettoriAccessori", "riga", 0, "colonna", 0, "settore", 1, "nTab", 1)
        Aggiungi("tblSituazioneAccessori", "riga", 0, "colonna", 0, "tipo", 4, "visualizzato", "12", "occupato", True, "idpren", 1, "nTab", 1)
        Aggiungi("tblSituazioneAccessori", "riga", 0, "colonna", 1, "tipo", 4, "visualizzato", "13", "occupato", False, "idpren", 0, "nTab", 1)
        ' Tab 2's cell is left out by nTab = 1, so only the two cells of tab 1 remain.
        Aggiungi("tblSituazioneAccessori", "riga", 0, "colonna", 0, "tipo", 4, "visualizzato", "1", "idpren", 0, "nTab", 2)

        Dim rs = Apri("Select * from queryPrenotazioniSettori " & " WHERE nTab = " & 1 & " order by colonna")

        Assert.Equal(2, rs.RecordCount)
        Assert.Equal("MARIO", rs("nome").Value)
        Assert.Equal("ROSSI", rs("cognome").Value)
        Assert.Equal(1, rs("cod_cli").Value)
        Assert.Equal("fila 1", rs("note").Value)
        Assert.Equal("-1;", rs("idoccupanti").Value)
        Assert.Equal("255", rs("colore").Value)
        Assert.True(rs("occupato").Value)
        rs.MoveNext()
        Assert.Equal("13", rs("visualizzato").Value)
        ' The free cell at column 1 has no booking and no sector, so its customer and colour
        ' fields come back Null.
        Assert.True(IsDBNull(rs("nome").Value))
        Assert.True(IsDBNull(rs("colore").Value))
    End Sub

    <Fact>
    Public Sub QueryPresenzeContaChiEOggiNellaSalaENonEUscito()
        ' mdlImpronte.ControllaNumeroIngressi
        Aggiungi("tblIngressi", "cod_cli", 1, "data", Date.Today, "oraIn", Date.Now, "idsala", 2)
        Aggiungi("tblIngressi", "cod_cli", 2, "data", Date.Today, "oraIn", Date.Now, "idsala", 2)
        ' Only cod_cli 1 and 2 count: 3 has left, 4 entered yesterday and 5 is in room 1.
        Aggiungi("tblIngressi", "cod_cli", 3, "data", Date.Today, "oraIn", Date.Now, "oraOut", Date.Now, "idsala", 2)
        Aggiungi("tblIngressi", "cod_cli", 4, "data", Date.Today.AddDays(-1), "oraIn", Date.Now, "idsala", 2)
        Aggiungi("tblIngressi", "cod_cli", 5, "data", Date.Today, "oraIn", Date.Now, "idsala", 1)

        Dim rs = Apri("Select * from queryPresenze where idsala=" & 2)

        Assert.Equal(1, rs.RecordCount)
        ' presenze is compared as text, so the test does not depend on the numeric type of the
        ' count.
        Assert.Equal("2", rs.Fields("presenze").Value.ToString)
    End Sub

End Class
