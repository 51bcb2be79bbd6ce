''' <summary>The gate jobs, through frmIngressi, the customer card, the archive and mdlImpronte.</summary>
Public Class IngressiTests
    Inherits Cancello

    ''' <summary>
    ''' Cassa opens frmIngressi in manual-entry mode on customer code 1. The tests call it again
    ''' after each state change, so the form reads the booking and daily row as they stand at that
    ''' moment.
    ''' </summary>
    Private Function Cassa() As frmIngressi
        Dim f As frmIngressi = Calrara.My.MyProject.Forms.frmIngressi
        Con(Sub() f.visualizzaPerIngressoManuale("1"))
        Return f
    End Function

    <Fact>
    Public Sub IngressoUscitaRicevutaEliminazioneDallaCassa()
        ' AggiornaIngressi builds today's daily list from the seeded booking. The assertion
        ' expects customer 1 linked to booking 1 and not yet entered (bEntrato 0).
        mdlImpronte.AggiornaIngressi()
        Assert.Equal("1|0", Valore("select idpren||'|'||bEntrato from tblIngressiGiornalieri where cod_cliente=1"))
        Dim f = Cassa()
        ' The price is typed with a decimal comma. The entry row and the total below both expect
        ' it stored as 5.0.
        f.txtPrezzoIngresso.Text = "5,00"
        ' Two answers, OK then Yes, are queued before the click because the registration raises
        ' its dialogs in that order.
        Risposte.Enqueue(DialogResult.OK)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                f.toolRegIngresso.PerformClick()
                ' Booking 1 limits the entries: the desk confirms the decrement.
                Assert.True(f.panIngressiLimitati.Visible)
                ' Picking row 0 selects booking 1 in the limited-entries panel. Confirming records
                ' the entry against that booking and uses up one of its entries.
                f.dgvIngressiLimitati.Rows(0).Selected = True
                f.cmdRicercaConferma.PerformClick()
            End Sub)
        ' One entry row is expected: customer 1, price 5.0, not paid (0), tab 1, not made by
        ' fingerprint (0).
        Assert.Equal("1|5.0|0|1|0", Valore("select cod_cli||'|'||prezzo||'|'||saldato||'|'||nTab||'|'||bImpronta from tblIngressi"))
        ' The entry also writes a total on booking 1 with type 12 and label INGRESSO, carrying the
        ' same 5.0.
        Assert.Equal("5.0|12|1|INGRESSO", Valore("select totale||'|'||ntipo||'|'||cod_cli||'|'||strTipo from tblTotali where idpren=1"))
        Assert.Equal("1", Valore("select bEntrato||'' from tblIngressiGiornalieri where cod_cliente=1"))
        ' The remaining entries go from the seeded 3 to 2 after this one entry.
        Assert.Equal(2L, Valore("select nIngressiRimanenti from tblPrenotazioni"))
        ' Exit acts on the selected entry: it fills oraOut, sets terminata, and marks the daily
        ' row as left.
        Con(Sub() f.toolRegUscita.PerformClick())
        Assert.Equal("1|1", Valore("select (oraOut is not null)||'|'||terminata from tblIngressi"))
        Assert.Equal("1", Valore("select bUscito||'' from tblIngressiGiornalieri where cod_cliente=1"))
        ' The receipt is only printed to check that the click completes; nothing about it is
        ' asserted.
        Con(Sub() f.StampaRicevutaDellingressoSelezionatoToolStripMenuItem.PerformClick())
        ' This Yes answers the confirmation raised by the delete button that follows.
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub() f._Toolbar1_Button3.PerformClick())
        ' Deleting the entry also removes its total. Adding both counts checks both tables in one
        ' query, so the sum must be 0.
        Assert.Equal(0L, Valore("select (select count(*) from tblIngressi)+(select count(*) from tblTotali)"))
    End Sub

    <Fact>
    Public Sub PrenotazioneBloccataRifiutataColMotivoESbloccata()
        mdlImpronte.AggiornaIngressi()
        Dim f = Cassa()
        ' Ticking cell (0,0) marks customer 1's daily row as selected for the block command.
        f.dgvIngressiGiornaliero.Item(0, 0).Value = True
        ' When frmMotiviBlocco opens, this action types the reason and confirms it in the
        ' operator's place.
        Azioni(GetType(frmMotiviBlocco)) = Sub(d)
                                                CType(d, frmMotiviBlocco).txtMotivi.Text = "Quota non pagata"
                                                CType(d, frmMotiviBlocco).cmdRicercaConferma.PerformClick()
                                            End Sub
        Con(Sub() f.cmdSceltaBloccaSelezionati.PerformClick())
        ' Blocking sets bBloccata on the booking and stores the typed reason in noteBlocco.
        Assert.Equal("1|Quota non pagata", Valore("select bBloccata||'|'||noteBlocco from tblPrenotazioni"))
        ' The desk is reopened so it loads the booking now blocked.
        f = Cassa()
        Con(Sub() f.toolRegIngresso.PerformClick())
        ' The refused entry shows INGRESSO BLOCCATO and leaves the reason in
        ' strMotiviBloccoIngresso, and no entry row is written.
        Assert.Contains("INGRESSO BLOCCATO", Messaggi)
        Assert.Contains("Quota non pagata", mdlImpronte.strMotiviBloccoIngresso)
        Assert.Equal(0L, Valore("select count(*) from tblIngressi"))
        f.dgvIngressiGiornaliero.Item(0, 0).Value = True
        ' Unblocking clears both the flag and the reason; the note is left as empty text, not
        ' null.
        Con(Sub() f.cmdSceltaSbloccaSelezionati.PerformClick())
        Assert.Equal("0|", Valore("select bBloccata||'|'||noteBlocco from tblPrenotazioni"))
        ' A blocking rule refuses him at the desk too, as at the gate.
        Regola(7)
        ' Rule 7 is given Telefono as a required profile field. Customer 1 has no telephone, so
        ' the desk refuses him again.
        mdlINI.SalvaImpostazione("DATI_PROFILO", "campi", "Telefono")
        f = Cassa()
        Con(Sub() f.toolRegIngresso.PerformClick())
        ' Expecting exactly two blocked messages shows that a second refusal came from the rule,
        ' not a leftover from the earlier block.
        Assert.Equal(2, Messaggi.Where(Function(m) m = "INGRESSO BLOCCATO").Count)
        Assert.Equal(0L, Valore("select count(*) from tblIngressi"))
    End Sub

    <Fact>
    Public Sub SchedaClienteMessaggiEAnomalie()
        ' One positive message not yet delivered, plus a blocked booking, give the card one
        ' message and one anomaly.
        Esegui("insert into tblComunicazioniCliente (cod_cliente,comunicazione,bPositiva,bComunicata) values (1,'Auguri',1,0);" &
               "update tblPrenotazioni set bBloccata=1, noteBlocco='Documento scaduto'")
        Dim f As frmSchedaCliente = Calrara.My.MyProject.Forms.frmSchedaCliente
        f.visualizza("1")
        Assert.Equal("Auguri", f.lstComunicazioni.Items(0).Text)
        ' The anomaly list must carry the block reason text.
        Assert.Contains(f.lstAnomalie.Items.Cast(Of ListViewItem), Function(i) i.Text.Contains("Documento scaduto"))
        f.lstComunicazioni.Items(0).Selected = True
        ' With the message selected, ToolStripButton6 deletes it from tblComunicazioniCliente.
        f.ToolStripButton6.PerformClick()
        Assert.Equal(0L, Valore("select count(*) from tblComunicazioniCliente"))
    End Sub

    ''' <summary>A click on the item of barra tagged tag, which the form handles through ItemClicked.</summary>
    Private Shared Sub Voce(ByVal barra As ToolStrip, ByVal tag As String)
        ' The item is found by its Tag. First throws if no item carries that tag, so a wrong tag
        ' fails the test at this step.
        Dim e As New ToolStripItemClickedEventArgs(barra.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag))
        ' OnItemClicked is protected, so it is reached by reflection to raise ItemClicked, where
        ' the form dispatches on the tag.
        barra.GetType().GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(barra, {e})
    End Sub

    <Fact>
    Public Sub ArchivioNotificheComunicataEliminata()
        ' A notification with operation 3 and result 1. The archive must show it as Ingresso in
        ' sub-item 3.
        Esegui("insert into tblNotifiche (fonte,operazione,data,ora,dato,risultato) values ('X',3,'" & oggi & "','1899-12-30 09:00:00','0001','1');" &
               "insert into tblComunicazioniCliente (cod_cliente,comunicazione,bPositiva) values (1,'Ciao',1)")
        Dim f As frmNotifiche = Calrara.My.MyProject.Forms.frmNotifiche
        f.Show()
        Assert.Equal("Ingresso", f.lstNotifiche.Items(0).SubItems(3).Text)
        ' Tab 1 holds the messages. Refreshing after switching tabs loads that tab's list.
        f.TabControl1.SelectedIndex = 1
        Voce(f.ToolStrip2, "aggiorna")
        f.lstComunicazioni.Items(0).Checked = True
        Con(Sub() f.btnImpostaComunicazioniSelezionate.PerformClick())
        ' Marking the message as communicated sets bComunicata and fills its date.
        Assert.Equal("1|1", Valore("select bComunicata||'|'||(data is not null) from tblComunicazioniCliente"))
        f.TabControl1.SelectedIndex = 0
        Voce(f.ToolStrip2, "aggiorna")
        f.lstNotifiche.Items(0).Checked = True
        ' Deletion acts on the checked notification and empties tblNotifiche.
        Con(Sub() Voce(f.ToolStrip2, "elimina"))
        Assert.Equal(0L, Valore("select count(*) from tblNotifiche"))
    End Sub

    <Fact>
    Public Sub RegistrazioneImprontaIngressoDalLettoreEVarcoManuale()
        ' Avvia starts the fingerprint host on the test database file under cartella. Its requests
        ' and answers then travel through tblNotifiche.
        GestioneImpronte.mdlHost.Avvia(IO.Path.Combine(cartella, "Data", "DB", "dbCalrara.mdb"))
        ' A registration request for reader FIM01. Once the host answers, template 0001 is stored
        ' as the result of operation 1.
        mdlImpronte.InviaRichiestaNotifica(tipoNotifica.REGISTRAZIONE, "", "FIM01")
        GestioneImpronte.mdlHost.RispondiRichieste()
        Assert.Equal("0001", Valore("select risultato from tblNotifiche where operazione=1"))
        mdlImpronte.AggiornaIngressi()
        ' Open hours may reach the daily list as empty text: no time, as Calrara reads them.
        Esegui("update tblIngressiGiornalieri set dalle='', alle=''")
        ' LetturaImpronta accepts template 0001 because customer 1 holds today's booking with
        ' entries left.
        Assert.True(GestioneImpronte.mdlHost.LetturaImpronta("0001", ""))
        ' ControllaNotificheImpronte processes the reading and records the entry with the template
        ' as nID.
        mdlImpronte.ControllaNotificheImpronte()
        Assert.Equal("1|0001", Valore("select cod_cli||'|'||nID from tblIngressi"))
        ' The host marks the reading done once Calrara has answered it: the map shows it as the last one.
        GestioneImpronte.mdlHost.RispondiRichieste()
        Assert.EndsWith("Ingresso - MARIO ROSSI - Operazione autorizzata", mdlImpronte.getUltimaNotifica(0))
        ' The fingerprint entry uses up one entry, taking the count from 3 to 2.
        Assert.Equal(2L, Valore("select nIngressiRimanenti from tblPrenotazioni"))
        ' Anna has no booking: the gate stays shut and nothing is recorded.
        Esegui("update tblClienti set idtemplate='0002' where cod_cli=2")
        ' Customer 2 now owns template 0002 but has no booking, so the reading is refused and the
        ' entry count stays at 1.
        Assert.False(GestioneImpronte.mdlHost.LetturaImpronta("0002", ""))
        mdlImpronte.ControllaNotificheImpronte()
        Assert.Equal(1L, Valore("select count(*) from tblIngressi"))
        ' When frmLettori opens, this action selects row 0 through the protected OnCellClick and
        ' confirms, choosing the first reader.
        Azioni(GetType(frmLettori)) = Sub(d)
                                           Dim l = CType(d, frmLettori)
                                           l.msLettori.CurrentCell = l.msLettori(0, 0)
                                           l.msLettori.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l.msLettori, {New DataGridViewCellEventArgs(0, 0)})
                                           l.cmdRicercaConferma.PerformClick()
                                       End Sub
        ' The manual gate command for template 0001 is sent as operation 6 to the chosen reader
        ' FIM01. The host's answer sets its result to 1.
        Con(Sub() mdlImpronte.AttivaIngressoUscitaManuale("0001"))
        GestioneImpronte.mdlHost.RispondiRichieste()
        Assert.Equal("0001|FIM01|1", Valore("select dato||'|'||destinazione||'|'||risultato from tblNotifiche where operazione=6"))
    End Sub

End Class
