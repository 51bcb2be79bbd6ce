''' <summary>The booking jobs of the beach map, driven through the booking wizard as the user does.</summary>
Public Class PrenotazioneTests
    Inherits Spiaggia

    ''' <summary>
    ''' Mario Rossi (1) books place 2; each table the save writes is read back as one concatenated
    ''' string, so one Assert checks every column.
    ''' </summary>
    <Fact>
    Public Sub PrenotazioneConPostoPrezzoDiListinoETotale()
        Dim f As frmPrenotazione = Prenota(#6/29/2027#, #7/2/2027#, 2)
        ' 29-30 June at the low price, 1-2 July at the middle one: 2 x 10 + 2 x 15.
        Assert.Equal("1|2027-06-29|2027-07-02|50,00|1", Valore("select cod_cli||'|'||date(dal)||'|'||date(al)||'|'||totale||'|'||bConfermata from tblPrenotazioni"))
        ' The price-list entry is stored with quantity 1 and the whole 50, read back here as 50.0,
        ' unlike the booking's totale above, which reads 50,00.
        Assert.Equal("1|Ombrellone giornaliero|1|50.0", Valore("select idlistino||'|'||descrizione||'|'||nquant||'|'||prezzo from tblPrenotazioniArticoli"))
        ' Article 1 at place 2; the occupants field is a list ending in ';', here -1;, the same
        ' form OccupantiDelPostoSalvatiComeElenco gets as -2; for Anna Bianchi.
        Assert.Equal("1|2|-1;", Valore("select idarticolo||'|'||posto||'|'||idoccupanti from tblPrenotazioniPosti"))
        ' One row per day with both ends included, so the four days from the 29th to the 2nd.
        Assert.Equal(4L, Valore("select count(*) from tblPrenotazioniDate where idpren=1"))
        ' The totals table types a booking as 10, PRENOTAZIONE; FormsTests finds 11, NOLEGGIO, for
        ' a rental.
        Assert.Equal("50.0|10|PRENOTAZIONE", Valore("select totale||'|'||ntipo||'|'||strTipo from tblTotali where idpren=1"))
        Assert.Equal("1", f.lblCodPren.Text)
        Assert.True(f.panButtonDettagli.Enabled)
    End Sub

    ''' <summary>
    ''' Reopens booking 1, applies -10% and saves, prints, then deletes it.
    ''' </summary>
    <Fact>
    Public Sub RiaperturaConScontoPercentualeEEliminazione()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 1))
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                f.visualizza(1, Nothing, False)
                Assert.Equal("Mario Rossi", f.ObjCercaCliente1.lblNome.Text)
                ' Column 8 of the summary shows the saved total: 2 days at 10 plus 2 at 15.
                Assert.Equal("50,00", f.msRiepilogo(8, 0).Value)
                ' The discount is taken from the label's text: 50,00 less 10% gives the 45,00
                ' checked after the save.
                f.lblSconto.Text = "-10%"
                f.cmdSceltaAzzeraConto.PerformClick()
                AggiungiOmbrellone(f)
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        Assert.Equal("45,00", f.lblPrzScontato.Text)
        ' bPerc 1 marks a percentage; the discount stays as the text -10%, and pagato holds the
        ' discounted 45,00, which also replaces the total in tblTotali.
        Assert.Equal("1|-10%|45,00", Valore("select bPerc||'|'||sconto||'|'||pagato from tblSconti where idpren=1"))
        Assert.Equal(45.0, Valore("select totale from tblTotali where idpren=1"))
        Con(Sub() f.cmdRicercaStampa.PerformClick())
        Assert.Equal(1L, Valore("select count(*) from tblProgressiviStampe where idpren=1"))
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub() f.cmdRicercaElimina.PerformClick())
        ' The sum of the four counts is 0 only if deletion emptied bookings, places, totals and
        ' discounts alike.
        Assert.Equal(0L, Valore("select (select count(*) from tblPrenotazioni)+(select count(*) from tblPrenotazioniPosti)+(select count(*) from tblTotali)+(select count(*) from tblSconti)"))
    End Sub

    <Fact>
    Public Sub RicaricoMostratoEAnnullatoSenzaPerdereLaVariazione()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 1))
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Dim mostrato As String = ""
        Con(Sub()
                f.visualizza(1, Nothing, False)
                f.lblSconto.Text = "+10%"
                ' The handler runs when the frmSceltaOrario dialog opens: it captures the price
                ' shown, then cancels.
                Azioni(GetType(frmSceltaOrario)) = Sub(d)
                                                       mostrato = DirectCast(d, frmSceltaOrario).lblScontato.Text
                                                       DirectCast(d, frmSceltaOrario).cmdRicercaAnnulla.PerformClick()
                                                   End Sub
                f.cmdRicercaApplicaSconto.PerformClick()
            End Sub)
        ' 10% on 50,00 marks the total up to 55,00; cancelling keeps the markup.
        Assert.Equal("55,00", mostrato)
        Assert.Equal("+10%", f.lblSconto.Text)
        Assert.Equal("55,00", f.lblPrzScontato.Text)
    End Sub

    <Fact>
    Public Sub GiorniSelezionatiContanoPerPrezzoEDate()
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                PrenotaInPeriodoSel(#6/29/2027#, #7/2/2027#, "1", Nothing, 1)
                f.btnRicercaAvanzataGiorni.PerformClick()
                ' June is the sixth row of the year; 30 June is left out.
                Clic(f.dgvCalendario, 30, 5)
                f.btnRicercaConferma.PerformClick()
                AggiungiOmbrellone(f)
                Clic(f.msMappaArticoli, 0, 0)
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        ' Only the selected days are priced: the June day at 10 and the two July days at 15 each,
        ' 40 in all, over 3 days.
        Assert.Equal("40,00|1|3", Valore("select totale||'|'||bGiorniSelezionati||'|'||nGiorni from tblPrenotazioni"))
        Assert.Equal("2027-06-29,2027-07-01,2027-07-02", Valore("select group_concat(d) from (select date(data) as d from tblPrenotazioniDate order by data)"))
    End Sub

    <Fact>
    Public Sub PostoOccupatoNelPeriodoNonSiRiassegna()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 1))
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Con(Sub()
                ' The new booking covers only the 1st of July, inside the period already taken by
                ' place 1.
                PrenotaInPeriodoSel(#7/1/2027#, #7/1/2027#, "1", Nothing, 2)
                AggiungiOmbrellone(f)
                Clic(f.msMappaArticoli, 0, 0)
            End Sub)
        ' The map paints place 1 with the occupied legend's colour and place 2 with the free
        ' one's.
        Assert.Equal(f.lblLegendaOccupato.BackColor, f.msMappaArticoli(0, 0).Style.BackColor)
        Assert.Equal(f.lblLegendaLibero.BackColor, f.msMappaArticoli(1, 0).Style.BackColor)
        Assert.Contains("POSTO OCCUPATO", Messaggi)
        ' The refused click leaves the selection's place column at 0.
        Assert.Equal("0", f.msSelezionePosti(nColPosto, 0).Value.ToString)
    End Sub

    <Fact>
    Public Sub OccupantiDelPostoSalvatiComeElenco()
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                PrenotaInPeriodoSel(#6/29/2027#, #7/2/2027#, "1", Nothing, 2)
                AggiungiOmbrellone(f)
                ' Picks place 3, then opens the occupants list from its cell and takes its first
                ' row.
                Clic(f.msMappaArticoli, 2, 0)
                Clic(f.msSelezionePosti, nColOccupanti, 0)
                Clic(f.gridOccupanti, 0, 0)
                f.btnRicercaConfermaOccupanti.PerformClick()
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        Assert.Equal("Anna Bianchi", f.msSelezionePosti(nColOccupanti, 0).Value)
        ' The place row of place 3 stores Anna Bianchi as -2;, under a booking of customer 2.
        Assert.Equal("2|3|-2;", Valore("select p.cod_cli||'|'||posto||'|'||idoccupanti from tblPrenotazioniPosti inner join tblPrenotazioni p using (idpren)"))
    End Sub

End Class
