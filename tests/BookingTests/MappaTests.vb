''' <summary>
''' The beach map (frmMappaMain) on the bookings of the wizard: its icons are files of the
''' articles' folder, named with the backslash path the program keeps.
''' </summary>
Public Class MappaTests
    Inherits Spiaggia

    Public Sub New()
        Using b As New Bitmap(1, 1)
            b.Save(IO.Path.Combine(cartella, "o.png"))
        End Using
        Esegui("update tblCartelleCondivise set pathAssoluto='" & cartella & "\' where variabile='pathImgArticoli';" &
               "update tblArticoliPrenotazione set usaIcona=0, icolibero='o.png', icooccupato='o.png'")
        mdlParametriDaMain.inizializzaParametriXAvvio()
    End Sub

    ''' <summary>The map, open as in the main window, showing dal to al (and dalle to alle).</summary>
    Private Shared Function Mappa(ByVal dal As Date, ByVal al As Date, Optional ByVal dalle As Object = Nothing, Optional ByVal alle As Object = Nothing) As frmMappaMain
        Dim f As frmMappaMain = Calrara.My.MyProject.Forms.frmMappaMain
        f.Show()
        CaricaMappaMain(dal, al, dalle, alle)
        Return f
    End Function

    Private Shared Function Posto(ByVal f As frmMappaMain, ByVal n As String) As clsOggettoMappa
        Return f.panOggettiMappa.Controls.OfType(Of clsOggettoMappa)().Single(Function(o) o.Descrizione = n)
    End Function

    <Fact>
    Public Sub MappaDelPeriodoConOccupatiFiltriConteggioERicercaCliente()
        ' The booking saved with the map open refreshes it (its loop over the open forms once ended the program).
        Dim f As frmMappaMain = Mappa(#6/30/2027#, #6/30/2027#)
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 2))
        With Posto(f, "2")
            Assert.Equal("Occupato|Mario Rossi|1", .Stato & "|" & .Cliente & "|" & .CodiceCliente)
            Assert.Same(.ImmagineOccupato, .Immagine)
            Assert.NotNull(.Immagine)
        End With
        Assert.Equal("Libero", Posto(f, "1").Stato)
        Assert.Equal("0|0,1|1,0|0", Valore("select group_concat(s) from (select occupato||'|'||idpren as s from tblSituazioneAccessori order by colonna)"))
        Assert.Equal("1", f.lstOccupazioni.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Ombrellone").SubItems(1).Text)

        ' The customer search window: "Rossi" typed, the first row picked.
        Pilota("frmRicercaCliente", AddressOf f.ObjCercaCliente1.btnCerca.PerformClick,
               Sub(r)
                   r.Controls.Find("txtRicerca", True)(0).Text = "Rossi"
                   Evento(r.Controls.Find("dgvRicerca", True)(0), "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
               End Sub)
        Assert.Equal(Color.LightGray, Posto(f, "2").BackColor)
        Assert.Equal(Color.Transparent, Posto(f, "1").BackColor)

        ' Only offers: the confirmed booking leaves its place free.
        f.cmbTipoPrenotazione.SelectedIndex = 1
        Assert.Equal("Libero", Posto(f, "2").Stato)

        ' A forced redraw disposes every old place and draws the map anew.
        Dim vecchi As List(Of clsOggettoMappa) = f.panOggettiMappa.Controls.OfType(Of clsOggettoMappa)().ToList()
        f.aggiornaSituazione(True)
        Assert.All(vecchi, Sub(o) Assert.True(o.IsDisposed))
        Assert.Equal(3, f.panOggettiMappa.Controls.OfType(Of clsOggettoMappa)().Count())
    End Sub

    <Fact>
    Public Sub PostoAOreOccupatoSoloNelleSueOre()
        Esegui("insert into tblListino (idlistino,descrizione,idarticolo,quantita,ore,idfascia,idformula,giorno,idsettore,prezzo1,nTab) values (2,'Ombrellone a ore','-1;','-1;',3,0,0,0,0,'5,00',1);" &
               "insert into tblPrenotazioni (idpren,cod_cli,dal,al,bConfermata,terminata,nTab) values (1,2,'2027-06-30 00:00:00','2027-06-30 00:00:00',1,0,1);" &
               "insert into tblPrenotazioniArticoli (idpren,idlistino,descrizione,nquant,dalle,alle) values (1,2,'Ombrellone a ore',1,'09:00','12:00');" &
               "insert into tblPrenotazioniPosti (idpren,idlistino,idarticolo,posto) values (1,2,1,'3');" &
               "insert into tblPrenotazioniDate values (1,'2027-06-30 00:00:00')")
        Assert.Equal("Occupato", Posto(Mappa(#6/30/2027#, #6/30/2027#, "10:00", "11:00"), "3").Stato)
        Assert.Equal("Libero", Posto(Mappa(#6/30/2027#, #6/30/2027#, "13:00", "14:00"), "3").Stato)
    End Sub

    <Fact>
    Public Sub PostoDelMercolediOccupatoNelSuoGiorno()
        ' 30 June 2027 is a Wednesday (giorno 3): the one-day search tests that day too.
        Esegui("insert into tblListino (idlistino,descrizione,idarticolo,quantita,ore,idfascia,idformula,giorno,idsettore,prezzo1,nTab) values (2,'Ombrellone del mercoledì','-1;','-1;',0,0,0,3,0,'5,00',1);" &
               "insert into tblPrenotazioni (idpren,cod_cli,dal,al,bConfermata,terminata,nTab) values (1,2,'2027-06-01 00:00:00','2027-07-31 00:00:00',1,0,1);" &
               "insert into tblPrenotazioniArticoli (idpren,idlistino,descrizione,nquant,dalle,alle) values (1,2,'Ombrellone del mercoledì',1,'','');" &
               "insert into tblPrenotazioniPosti (idpren,idlistino,idarticolo,posto) values (1,2,1,'3');" &
               "insert into tblPrenotazioniDate values (1,'2027-06-30 00:00:00')")
        Assert.Equal("Occupato", Posto(Mappa(#6/30/2027#, #6/30/2027#), "3").Stato)
        Assert.Equal("Libero", Posto(Mappa(#7/1/2027#, #7/1/2027#), "3").Stato)
    End Sub

    <Fact>
    Public Sub OperazioniRapideSulPostoOccupatoESulLibero()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 2))
        ' The places' codes no longer match their labels, as after a place before them is removed from the map.
        Esegui("update tblSituazioneAccessori set cod_accessorio=cod_accessorio-1")
        Dim f As frmMappaMain = Mappa(#6/30/2027#, #6/30/2027#)
        Evento(Posto(f, "2"), "OnClick", EventArgs.Empty)
        Assert.False(f.cmdRicercaOpRapida_4.Visible)
        ' The place's calendar (of 2027) marks its booking; a click on 30 June shows that booking.
        Assert.NotEqual(Color.White, f.dgvCalendario(30, 5).Style.BackColor)
        f.txtStatoAccessorio.Text = ""
        Clic(f.dgvCalendario, 30, 5)
        Assert.StartsWith("Ombrellone 2 - OCCUPATO" & vbNewLine & "Cliente: Mario Rossi (codice: 1)", f.txtStatoAccessorio.Text)
        Con(AddressOf f.cmdRicercaOpRapida_0.PerformClick)
        Dim p As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Assert.Equal("1|Mario Rossi", p.lblCodPren.Text & "|" & p.ObjCercaCliente1.lblNome.Text)
        Chiudi(p)
        ' Pagamento: a deposit of 20 € on the booking in the customer's account (GEST_MOV), then its receipt.
        Pilota("frmAcconti", AddressOf f.cmdRicercaOpRapida_1.PerformClick,
               Sub(a)
                   a.Controls.Find("txtVersato", True)(0).Text = "20,00"
                   CType(a.Controls.Find("_cmdSceltaConferma_0", True)(0), Button).PerformClick()
               End Sub)
        Assert.Equal(20.0, Valore("select sum(acconto) from tblAcconti where idpren=1"))
        Con(AddressOf f.cmdRicercaOpRapida_2.PerformClick)
        Assert.Equal(1L, Valore("select count(*) from tblProgressiviStampe where idpren=1"))

        Evento(Posto(f, "1"), "OnClick", EventArgs.Empty)
        Con(AddressOf f.cmdRicercaOpRapida_4.PerformClick)
        p = Calrara.My.MyProject.Forms.frmPrenotazione
        Assert.Equal("-|30/06/2027", p.lblCodPren.Text & "|" & p.dtPren_0.Text)
    End Sub

End Class
