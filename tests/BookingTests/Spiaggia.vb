Imports Mono.Data.Sqlite

' The program keeps its connection, recordsets and tab in shared modules: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs on its own settings folder (XDG_CONFIG_HOME, %APPDATA% under Mono) naming a
''' database built from 007_Calrara/Data/DB/dbCalrara.sql, with the customers Mario Rossi (1) and
''' Anna Bianchi (2), the numbered article Ombrellone (1, category Spiaggia) at places 1, 2 and 3 of
''' the map, the seasons (low May-June, mid July, high August) and the active price list 1 with the
''' entry "Ombrellone giornaliero" (1) at 10, 15 and 20 € a day. The booking wizard is driven as the
''' user does, while a timer answers message boxes and print previews with the queued answers (OK
''' when none is left).
''' </summary>
Public MustInherit Class Spiaggia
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
        Esegui("insert into tblInstallazioni (id,applicazione) values (1,'CALRARA');" &
               "insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi'),(2,'Anna','Bianchi');" &
               "insert into tblCategorieArticoli (id,descrizione,nTab) values (1,'Spiaggia',1);" &
               "insert into tblArticoliPrenotazione (idaccessorio,descrizione,colore,quantita,bNumero,bDisattivato,usaIcona,max_occupanti,idcat,nTab) values (1,'Ombrellone','255',0,1,0,-1,4,1,1);" &
               "insert into tblSituazioneAccessori (riga,colonna,tipo,cod_accessorio,visualizzato,occupato,idpren,nTab) values (0,0,1,1,'1',0,0,1),(0,1,1,2,'2',0,0,1),(0,2,1,3,'3',0,0,1);" &
               "insert into tblStagioni (descrizione,dal1,al1,attiva1,attiva2,nTab) values ('bassa','01/05','30/06',1,0,1),('media','01/07','31/07',1,0,1),('alta','01/08','31/08',1,0,1);" &
               "insert into tblListaListini (id,descrizione,bAttivo,nTab) values (1,'Estate',1,1);" &
               "insert into tblListino (idrif,descrizione,idarticolo,quantita,ore,idfascia,idformula,giorno,idsettore,prezzo1,prezzo2,prezzo3,nTab) values (1,'Ombrellone giornaliero','-1;','-1;',0,0,0,0,0,'10,00','15,00','20,00',1)")
        mdlGenericFunction.InizializzaSeparatoreOrario()
        mdlParametriDaMain.inizializzaParametriXAvvio()
        mdlPublic.getImpostazioni()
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

    ''' <summary>Runs passo while the message boxes it opens get the queued answers.</summary>
    Protected Sub Con(ByVal passo As Action)
        Using tDialoghi As New Timer With {.Interval = 50}
            AddHandler tDialoghi.Tick, AddressOf RispondiDialoghi
            tDialoghi.Start()
            passo()
        End Using
    End Sub

    Private Sub RispondiDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso (f.GetType().Namespace.StartsWith("System.Windows.Forms") OrElse TypeOf f Is PrintPreviewDialog) Then
                Messaggi.Add(f.Text)
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>A click on a grid cell, as the user makes it.</summary>
    Protected Shared Sub Clic(ByVal dgv As DataGridView, ByVal colonna As Integer, ByVal riga As Integer)
        If dgv.Columns(colonna).Visible Then dgv.CurrentCell = dgv(colonna, riga)
        Evento(dgv, "OnCellClick", New DataGridViewCellEventArgs(colonna, riga))
    End Sub

    Protected Shared Sub Evento(ByVal c As Control, ByVal metodo As String, ByVal e As EventArgs)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' In the wizard open from dal to al: picks Ombrellone in the tree and its price-list entry,
    ''' adds it, goes on to the places, where the map opens on the row without a place.
    ''' </summary>
    Friend Shared Sub AggiungiOmbrellone(ByVal f As frmPrenotazione)
        Dim nodo As TreeNode = f.treeCat.Nodes("1").Nodes("1")
        Evento(f.treeCat, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 1, 0, 0))
        Clic(f.msListino, 0, 0)
        f.btnAggiungi.PerformClick()
        f._cmdRicercaSpostamento_1.PerformClick()
    End Sub

    ''' <summary>A new booking for Mario Rossi of place posto from dal to al, saved; returns the wizard.</summary>
    Friend Function Prenota(ByVal dal As Date, ByVal al As Date, ByVal posto As Integer) As frmPrenotazione
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                PrenotaInPeriodoSel(dal, al, "1", Nothing, 1)
                AggiungiOmbrellone(f)
                Clic(f.msMappaArticoli, posto - 1, 0)
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        Return f
    End Function

    ''' <summary>Closes the wizard with the close button, answering yes.</summary>
    Friend Sub Chiudi(ByVal f As frmPrenotazione)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub() f.cmdRicercaEsci.PerformClick())
    End Sub

End Class
