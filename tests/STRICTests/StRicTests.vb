Imports Mono.Data.Sqlite
Imports NPOI.SS.UserModel
Imports ST_RIC

''' <summary>
''' Each test gets its own database, built from the program's schema, and a settings file that
''' points at it (inizializzaParametriXAvvio reads it at every call into cls_StRic).
''' </summary>
Public Class StRicTests

    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly pathDb As String = IO.Path.Combine(cartella, "Data", "DB", "dbCalrara.mdb")

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(pathDb))
        Dim schema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "007_Calrara", "Data", "DB", "dbCalrara.sql")
        Esegui(IO.File.ReadAllText(schema))
        ' Under Mono %APPDATA% is XDG_CONFIG_HOME: the settings go in its Calrara folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cartella)
        SetIniPath(IO.Path.Combine(cartella, "Calrara"), "config.ini")
        SalvaImpostazione("DATABASE", "Installazione", cartella)
        SalvaImpostazione("DATABASE", "Locale", "True")
    End Sub

    Private Function Esegui(sql As String, Optional scalare As Boolean = False) As Object
        Using db As New SqliteConnection("Data Source=" & pathDb & ";Version=3")
            db.Open()
            Using cmd As New SqliteCommand(sql, db)
                If scalare Then Return cmd.ExecuteScalar()
                cmd.ExecuteNonQuery()
                Return Nothing
            End Using
        End Using
    End Function

    ''' <summary>Closes every window shown by the call: the preview is modal.</summary>
    Private Sub ChiudendoLeFinestre(azione As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        azione()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub RicevutaNuovaPrendeIlNumeroSuccessivoERistampaTieneIlSuo()
        Esegui("INSERT INTO tblTotali (idpren,totale,ntipo,cod_cli,strTipo,nTab) VALUES (7,12.5,12,1,'INGRESSO',1), (8,30,13,1,'CORSO',1)")

        ChiudendoLeFinestre(Sub() Call New cls_StRic().StampaReport("RICEVUTA 'INGRESSO'", 7, 12, 1, "Spiaggia"))
        ChiudendoLeFinestre(Sub() Call New cls_StRic().StampaReport("RICEVUTA 'INGRESSO'", 7, 12, 1, "Spiaggia"))
        ChiudendoLeFinestre(Sub() Call New cls_StRic().StampaReport("RICEVUTA 'ISCRIZIONE'", 8, 13, 1, "Spiaggia"))

        ' The first receipt ever is number 1; a reprint keeps its number and adds no row.
        Assert.Equal(1L, CLng(Esegui("SELECT ultima_ricevuta FROM tblProgressiviStampe WHERE idpren=7", True)))
        Assert.Equal(2L, CLng(Esegui("SELECT ultima_ricevuta FROM tblProgressiviStampe WHERE idpren=8", True)))
        Assert.Equal(2L, CLng(Esegui("SELECT count(*) FROM tblProgressiviStampe", True)))
    End Sub

    ''' <summary>The workbook Excel shows: the stand-in writes it to the temporary folder.</summary>
    Private Function EsportaELeggi(strCampi As Object) As ISheet
        Dim prima = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Cartel*.xls")
        Dim cn As New ADODB.Connection
        cn.Open("Data Source=" & pathDb)
        Dim rs As New ADODB.Recordset
        rs.Open("Select cod_cli, nome, telefono from tblClienti order by cod_cli", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Call New cls_StRic().EsportaExcel(rs, "Clienti", strCampi)
        cn.Close()
        Dim nuovo As String = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Cartel*.xls").Except(prima).Single()
        Using fs As New IO.FileStream(nuovo, IO.FileMode.Open, IO.FileAccess.Read)
            Return WorkbookFactory.Create(fs).GetSheetAt(0)
        End Using
    End Function

    <Fact>
    Public Sub EsportaRecordsetScriveIntestazioniEUnaRigaPerRecord()
        Esegui("INSERT INTO tblClienti (cod_cli,nome,telefono) VALUES (1,'Mario','0612'), (2,'Anna',NULL)")

        Dim foglio As ISheet = EsportaELeggi(Nothing)
        Assert.Equal({"cod_cli", "nome", "telefono"}, foglio.GetRow(0).Cells.Select(Function(c) c.StringCellValue))
        ' Numbers are written as text, so leading zeros stay; a Null field leaves its cell empty.
        Assert.Equal({"1", "Mario", "0612"}, foglio.GetRow(1).Cells.Select(Function(c) c.StringCellValue))
        Assert.Equal({"2", "Anna"}, foglio.GetRow(2).Cells.Select(Function(c) c.StringCellValue))
        Assert.Null(foglio.GetRow(3))

        foglio = EsportaELeggi("Codice,Nome,Telefono")
        Assert.Equal({"Codice", "Nome", "Telefono"}, foglio.GetRow(0).Cells.Select(Function(c) c.StringCellValue))
    End Sub

End Class
