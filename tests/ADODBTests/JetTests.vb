' Runs SQL given in the first commit through the ADODB/Jet stand-in, on a database made from dbCalrara.sql.
Imports ADODB

Public Class JetTests
    Implements IDisposable

    Private ReadOnly file As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".mdb")
    Private ReadOnly strConn As String

    Public Sub New()
        Dim dir = AppContext.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(dir, "007_Calrara", "Data", "DB", "dbCalrara.sql"))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file & ";Version=3")
            db.Open()
            Using c As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(dir, "007_Calrara", "Data", "DB", "dbCalrara.sql")), db)
                c.ExecuteNonQuery()
            End Using
        End Using
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Jet OLEDB:Database Password=x;"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(file)
    End Sub

    Private Function Apri(ByVal sql As String, ByVal cn As Connection) As Recordset
        Dim rs As New Recordset
        rs.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        Return rs
    End Function

    <Fact>
    Public Sub RecordsetScriveLeRigheNellaTabella()
        Dim cn As Connection = New ConnectionClass
        cn.Open(strConn)
        ' frmConfigurazione: a new user, then MoveLast reads its autonumber
        Dim rs = Apri("Select * from tblUtenti", cn)
        rs.AddNew()
        rs.Fields(1).Value = "mario" : rs.Fields(2).Value = "pw" : rs.Fields(3).Value = True
        rs.Update()
        rs.MoveLast()
        Assert.Equal(2, rs.Fields(0).Value)
        Assert.Equal(2, rs.RecordCount)
        ' a second updatable recordset on the same connection, through a SELECT without the key
        Dim rs2 = Apri("Select x2 from tblUtenti where x1='mario'", cn)
        rs2.Fields(0).Value = "nuova"
        rs2.Update()
        ' field writes then MoveNext without Update (frmClienteDip.3)
        rs.MoveFirst()
        rs.Fields("x6").Value = "Admin" : rs.MoveNext()
        rs.Close() : rs2.Close()
        rs = Apri("SELECT x2, x3, x6 FROM tblUtenti WHERE x3=true ORDER BY id", cn)
        Assert.Equal("Admin", rs!x6.Value)
        rs.MoveNext()
        Assert.Equal("nuova", rs("X2").Value)
        Assert.Equal(True, rs(1).Value)
        Assert.Equal(DataTypeEnum.adBoolean, rs.Fields(1).Type)
        cn.Close()
    End Sub

    <Fact>
    Public Sub DateJetEItalianeSiConfrontano()
        Dim cn As New Connection
        cn.Open(strConn)
        cn.Execute("INSERT INTO tblPrenotazioniDate (idpren, data) VALUES (7, '25/12/2024')")
        cn.Execute("INSERT INTO tblPrenotazioniDate (idpren, data) VALUES (8, '02/01/2025')")
        ' mdlFunzioniQuery.getQueryDateSelezionateIDInterno: #MM/dd/yyyy#, both ends included
        Dim rs = Apri("SELECT DISTINCT idpren FROM tblPrenotazioniDate WHERE " & " data BETWEEN #12/01/2024# AND #12/25/2024# ", cn)
        Assert.Equal(1, rs.RecordCount)
        Assert.Equal(7, rs("idpren").Value)
        rs = Apri("Select data from tblPrenotazioniDate where idpren=8", cn)
        Assert.Equal(New Date(2025, 1, 2), rs("data").Value)
    End Sub

    <Fact>
    Public Sub IIfFormatEConcatenazione()
        Dim cn As New Connection
        cn.Open(strConn)
        cn.Execute("INSERT INTO tblClienti (nome, cognome) VALUES ('Mario', 'Rossi')")
        cn.Execute("INSERT INTO tblIngressi (cod_cli, data, oraIn, prezzo, saldato) VALUES (1, #12/25/2024#, #09:00:00#, '12,50', true)")
        cn.Execute("INSERT INTO tblFasceOrarie (dalle, alle) VALUES (#08:30:00#, null)")
        ' 004 mdlXQuery.getQueryIngressi
        Dim rs = Apri("SELECT tblIngressi.data, tblIngressi.cod_cli, tblClienti.nome + ' ' + " &
                 "tblClienti.cognome AS nominativo, tblIngressi.idingresso, tblIngressi.oraIn, " &
                 "tblIngressi.oraOut, tblIngressi.prezzo, iif(tblIngressi.saldato,'SALDATO','DEBITO') AS saldato, tblAcconti.acconto " &
                 "FROM (tblIngressi LEFT JOIN tblAcconti ON tblIngressi.idingresso = tblAcconti.idpren) " &
                 "INNER JOIN tblClienti ON tblIngressi.cod_cli = tblClienti.cod_cli ", cn)
        Assert.Equal("Mario Rossi", rs!nominativo.Value)
        Assert.Equal("SALDATO", rs!saldato.Value)
        Assert.Equal(12.5, rs!prezzo.Value)
        ' getCampoDaRs with getStrFormatoFascia: Null & ' - ' gives " - "
        rs = Apri("Select format(tblFasceOrarie.dalle,'hh:mm') & ' - ' & format(tblFasceOrarie.alle,'hh:mm') as Fascia from tblFasceOrarie where id=1", cn)
        Assert.Equal("08:30 - ", rs(0).Value)
    End Sub

    <Fact>
    Public Sub QuerySalvataConNomiATreParti()
        Dim cn As New Connection
        cn.Open(strConn)
        cn.Execute("INSERT INTO tblClienti (nome, cognome) VALUES ('Mario', 'Rossi')")
        cn.Execute("INSERT INTO tblPrenotazioni (cod_cli, nTab, dal) VALUES (1, 2, #07/01/2024#)")
        ' mdlPublic.getQueryPrenotazioniFiltrata: the view's "tblPrenotazioni.idpren" and tblPrenotazioni.nTab outside FROM
        Dim rs = Apri("SELECT DISTINCT queryPrenotazioniSconti.tblPrenotazioni.idpren, queryPrenotazioniSconti.cod_cli, " _
                        & "queryPrenotazioniSconti.dal FROM queryPrenotazioniSconti " _
                        & "LEFT JOIN tblAcconti " _
                        & "ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren " _
                        & "WHERE tblPrenotazioni.terminata=false AND tblPrenotazioni.nTab=2 ORDER BY queryPrenotazioniSconti.tblPrenotazioni.idpren", cn)
        Assert.Equal(1, rs.RecordCount)
        Assert.Equal(1, rs("tblPrenotazioni.idpren").Value)
        Assert.Equal(New Date(2024, 7, 1), rs("dal").Value)
    End Sub

    <Fact>
    Public Sub OleDbFillEIdentity()
        Dim conn As New OleDb.OleDbConnection(strConn)
        conn.Open()
        ' mdlParametriConnessioni.EseguiQueryDataset with bCatturaID (rule 5 is one of the schema's rules)
        Call New OleDb.OleDbCommand("INSERT INTO tblRegoleUtenti (idutente, idregola, bAbilitato) VALUES (1, 5, true)", conn).ExecuteNonQuery()
        Assert.Equal(1, CType(New OleDb.OleDbCommand("SELECT@@IDENTITY", conn).ExecuteScalar, Integer))
        ' ApriDataset with mdlImpronte's rule query: Jet names the doubled column "tblRegole.idregola"
        Dim ds As New DataSet
        Call New OleDb.OleDbDataAdapter("SELECT tblRegole.*, tblRegoleUtenti.*  FROM tblRegole INNER JOIN tblRegoleUtenti ON tblRegole.idregola = tblRegoleUtenti.idregola  WHERE idutente=1 AND bAbilitato=true ORDER BY tblRegole.idregola", conn).Fill(ds)
        conn.Close()
        Assert.Equal("5", ds.Tables(0).Rows(0)("tblRegole.idregola").ToString)
        Assert.Equal(True, ds.Tables(0).Rows(0)("bAbilitato"))
    End Sub

End Class
