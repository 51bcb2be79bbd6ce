''' <summary>
''' The jobs of the forms that frmMain opens for bookings, rentals and settings, with the customers
''' Mario Rossi (1) and Anna Bianchi (2).
''' </summary>
Public Class FormsTests
    Inherits Resort

    ''' <summary>
    ''' Each test starts with customers 1 and 2 inserted before Inizializza runs; their codes are
    ''' the cod_cli values the tests read back.
    ''' </summary>
    Public Sub New()
        Esegui("insert into tblClienti (cod_cli,nome,cognome) values (1,'Mario','Rossi'),(2,'Anna','Bianchi')")
        Inizializza()
    End Sub

    <Fact>
    Public Sub SettoriAggiuntaRifiutiEliminazione()
        Dim f As New frmSettori
        ' Sector 1 is linked to map cell 0,0, so the final count shows that deletion clears the
        ' links too.
        Esegui("insert into tblSettoriAccessori (riga,colonna,settore,nTab) values (0,0,1,1)")
        Con(Sub()
                f.Show()
                ' The first save, with no description, is refused; the second stores Prima fila in
                ' red as sector 1; the third, on a new row, is refused for the repeated red.
                f._Toolbar1_Button1.PerformClick()
                f._Toolbar1_Button3.PerformClick()
                f.txtSettore.Text = "Prima fila"
                f.lblColore.BackColor = Color.Red
                f._Toolbar1_Button3.PerformClick()
                f._Toolbar1_Button1.PerformClick()
                f.txtSettore.Text = "Seconda fila"
                f.lblColore.BackColor = Color.Red
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        ' Empty description and a colour already used (the map finds sectors by colour) are refused.
        Assert.Equal({"DATI MANCANTI", "DATI MANCANTI"}, Messaggi)
        ' The colour is stored as its OLE value.
        Assert.Equal("1|Prima fila|" & ColorTranslator.ToOle(Color.Red), Valore("select group_concat(idsettore||'|'||descrizione||'|'||colore) from tblSettori where nTab=1"))
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                Clic(f.msSettori, 0, 0)
                f._Toolbar1_Button5.PerformClick()
            End Sub)
        Assert.Equal(0L, Valore("select count(*) from tblSettori") + Valore("select count(*) from tblSettoriAccessori"))
    End Sub

    <Fact>
    Public Sub StagioniCreateESalvate()
        Dim f As New frmStagioni
        Con(Sub()
                f.Show()
                ' 31/13 is no valid day and month, so the first save gives the first DATI NON
                ' VALIDI.
                f.msStagioni(5, 0).Value = "31/13"
                f._Toolbar1_Button1.PerformClick()
                f.msStagioni(5, 0).Value = ""
                ' With the date cleared, ticking column 7 of row 1 is refused as well.
                f.msStagioni(7, 1).Value = True
                f._Toolbar1_Button1.PerformClick()
                f.msStagioni(7, 1).Value = False
                ' Row 3 gets 1/6 to 30/9 with column 4 ticked; it is saved as stagionale with the
                ' dates padded to 01/06 and 30/09.
                f.msStagioni(2, 3).Value = "1/6"
                f.msStagioni(3, 3).Value = "30/9"
                f.msStagioni(4, 3).Value = True
                f._Toolbar1_Button1.PerformClick()
            End Sub)
        Assert.Equal("DATI NON VALIDI", Messaggi(0))
        Assert.Equal("DATI NON VALIDI", Messaggi(1))
        ' Low, mid and high season then the whole season, in idstagione order as the price code reads them.
        Assert.Equal("Bassa stagione,Media stagione,Alta stagione,stagionale", Valore("select group_concat(descrizione) from (select descrizione from tblStagioni where nTab=1 order by idstagione)"))
        Assert.Equal("01/06|30/09|1|0", Valore("select dal1||'|'||al1||'|'||attiva1||'|'||attiva2 from tblStagioni where descrizione='stagionale'"))
        Dim dal As Date, al As Date
        mdlPublic.setDataStagionale(dal, al)
        Assert.Equal("01/06-30/09", dal.ToString("dd/MM") & "-" & al.ToString("dd/MM"))
    End Sub

    <Fact>
    Public Sub NoleggioRegistratoSaldatoEliminato()
        Dim f As New frmNoleggi
        Con(Sub()
                f.visualizza()
                ' Registers the article Pedalò at 10; the first save after it, with no customer,
                ' brings DATI MANCANTI.
                f.txtArticolo.Text = "Pedalò"
                f.txtPrezzoArticolo.Text = "10"
                f.btnAggiungiArticolo.PerformClick()
                f.cmbArticolo.SelectedIndex = 0
                f.dtDalle.Value = Today.AddHours(9)
                f.dtAlle.Value = Today.AddHours(10.5)
                f._Toolbar1_Button2.PerformClick()
                ' The customer is set on the search control's label, code in Tag and name in Text.
                f.ObjCercaCliente1.lblNome.Tag = "1"
                f.ObjCercaCliente1.lblNome.Text = "Mario Rossi"
                f.cmbArticolo.SelectedIndex = 0
                f.dtDalle.Value = Today.AddHours(9)
                f.dtAlle.Value = Today.AddHours(10.5)
                f._Toolbar1_Button2.PerformClick()
            End Sub)
        Assert.Equal({"DATI MANCANTI"}, Messaggi)
        ' 9:00 to 10:30 is stored as 1 and 30 around the time separator, and 1.5 hours at 10 make
        ' 15.0; saldato starts false.
        Assert.Equal("1|1|1" & mdlGenericFunction.SEPARATORE_ORARIO & "30|15.0|0", Valore("select cod_cli||'|'||idarticolonoleggio||'|'||tempo||'|'||totale||'|'||(saldato<>0) from tblNoleggi where nTab=1"))
        ' The rental's total goes to tblTotali as type 11, NOLEGGIO, with the rental's id in
        ' idpren.
        Assert.Equal("1|15.0|11|1|NOLEGGIO", Valore("select idpren||'|'||totale||'|'||ntipo||'|'||cod_cli||'|'||strTipo from tblTotali"))
        Assert.Equal("Mario Rossi", f.msNoleggi(2, 0).Value)
        Con(Sub()
                Clic(f.msNoleggi, 0, 0)
                f._Toolbar1_Button4.PerformClick()
            End Sub)
        Assert.Equal(1L, Valore("select saldato<>0 from tblNoleggi"))
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                Clic(f.msNoleggi, 0, 0)
                ' Button 3 deletes the rental after the queued Yes; the count sum shows both the
                ' rental and its total are gone.
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.Equal(0L, Valore("select count(*) from tblNoleggi") + Valore("select count(*) from tblTotali"))
    End Sub

    <Fact>
    Public Sub ArchivioDelClienteFiltratoEConferma()
        Dim oggi As String = Today.ToString("yyyy-MM-dd")
        ' Three bookings dated today: customer 1 unconfirmed and customer 2 confirmed on nTab 1,
        ' customer 1 unconfirmed on nTab 2.
        Esegui("insert into tblPrenotazioni (cod_cli,dal,al,dataprenotazione,totale,nTab,bConfermata) values " &
               "(1,'" & oggi & "','" & oggi & "','" & oggi & "','50',1,0),(2,'" & oggi & "','" & oggi & "','" & oggi & "','30',1,1),(1,'" & oggi & "','" & oggi & "','" & oggi & "','20',2,0)")
        Dim f As New frmArchivioPrenotazioni
        f.Show()
        f.visualizza(1)
        Assert.Equal(1, f.msMovimenti.RowCount)
        Assert.Equal("Mario Rossi", f.msMovimenti(2, 0).Value)
        ' Type 2 lists nothing; type 1 lists booking 1 again, which toolbar button 3 then
        ' confirms.
        f.cmbTipo.SelectedIndex = 2
        f._Toolbar1_Button1.PerformClick()
        Assert.Equal(0, f.msMovimenti.RowCount)
        f.cmbTipo.SelectedIndex = 1
        f._Toolbar1_Button1.PerformClick()
        Clic(f.msMovimenti, 0, 0)
        f._Toolbar1_Button3.PerformClick()
        Assert.Equal(1L, Valore("select bConfermata<>0 from tblPrenotazioni where idpren=1"))
    End Sub

    <Fact>
    Public Sub ListinoInUsoUnoSolo()
        Esegui("insert into tblListaListini (id,descrizione,dataCreazione,bAttivo,nTab) values (1,'Base','2026-01-01',1,1),(2,'Speciale','2026-01-01',0,1),(1,'Altro','2026-01-01',1,2)")
        Dim f As New frmAssociazioneListini
        f.visualizza()
        Clic(f.msListini, 0, 1)
        f._Toolbar1_Button1.PerformClick()
        ' Activating list 2 on nTab 1 leaves list 1 there inactive while nTab 2's list stays
        ' active: one list in use per nTab.
        Assert.Equal("2-1,1-2", Valore("select group_concat(id||'-'||nTab) from tblListaListini where bAttivo<>0"))
    End Sub

    <Fact>
    Public Sub ScadenzeCertificati()
        mdlINI.SalvaImpostazione("CERT_SCADENZA", "g_scadenza_giornaliera", "1")
        ' Mario Rossi's certificate expires tomorrow, Anna Bianchi's three days ago.
        Esegui("insert into tblCertificati (cod_cli,scadenza_certificato) values (1,'" & Today.AddDays(1).ToString("yyyy-MM-dd") & "'),(2,'" & Today.AddDays(-3).ToString("yyyy-MM-dd") & "')")
        Dim f As New frmScadenze
        f.visualizza()
        Assert.Equal("Mario Rossi", f.msCertificati(1, 0).Value)
        Assert.EndsWith("Domani", f.msCertificati(2, 0).Value)
        Assert.Equal(1, f.msCertificati.RowCount)
        ' The expired option switches the list to Anna Bianchi.
        f.optScaduti.Checked = True
        Assert.Equal("Anna Bianchi", f.msCertificati(1, 0).Value)
        Assert.StartsWith("Scadenza non impostata", f.lblIscrizioni.Text)
    End Sub

    <Fact>
    Public Sub EditorVisualeSenzaPosizioniSalvate()
        ' The visual editor's db.mdb (in the current folder) before its first save: loading leaves the form empty.
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(cartella, "db.mdb") & ";Version=3")
            ' The schema comes from db.sql in the source tree, run on a new SQLite file named
            ' db.mdb.
            c.Open()
            Using q As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "DB", "db.sql")), c)
                q.ExecuteNonQuery()
            End Using
        End Using
        ' Loading reads db.mdb from the current folder; the Finally restores the folder even when
        ' the assertion fails.
        Dim corrente As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = cartella
        Try
            Dim f As New Form
            mdlEditorPosOggetti.CaricaPosizioneOggetti(f, False)
            Assert.Equal(0, f.Controls.Count)
        Finally
            Environment.CurrentDirectory = corrente
        End Try
    End Sub
End Class
