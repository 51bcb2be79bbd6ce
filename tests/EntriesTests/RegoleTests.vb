''' <summary>
''' The entry rules of frmFiltriIngresso and how ControllaFiltriIngresso applies each one to Mario
''' (1) for Amministratore: the refusal branch, then the acceptance once the cause is gone.
''' </summary>
Public Class RegoleTests
    Inherits Cancello

    ''' <summary>
    ''' Passa runs ControllaFiltriIngresso for user 1 and template 0001 and returns its verdict
    ''' through the captured esito.
    ''' </summary>
    Private Function Passa() As Boolean
        Dim esito As Boolean
        Con(Sub() esito = mdlImpronte.ControllaFiltriIngresso(False, "1", "0001"))
        Return esito
    End Function

    <Fact>
    Public Sub RegoleAttivatePerUtenteConParametri()
        ' These locals carry results out of the form action, so they can be asserted after the
        ' form closes. errore stays empty unless the action throws.
        Dim visibile As Boolean, errore As String = "", riletto As String = ""
        ' Answers OK, OK, No are queued in the order the rule edits raise their dialogs.
        Risposte.Enqueue(DialogResult.OK) : Risposte.Enqueue(DialogResult.OK) : Risposte.Enqueue(DialogResult.No)
        Azioni(GetType(frmFiltriIngresso)) = Sub(d)
                                                  Dim f = CType(d, frmFiltriIngresso)
                                                  Try
                                                  ' Rule 9 is picked by its Tag. Editing it must dock
                                                  ' panScadenza at the top, which visibile records.
                                                  Dim voce = f.lstFiltriUtente.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = "9")
                                                  voce.Selected = True
                                                  f.cmdSceltaModifica.PerformClick()
                                                  visibile = f.panScadenza.Dock = DockStyle.Top
                                                  f.radioGiorniScadenza.Checked = True
                                                  f.txtGiorniScadenza.Text = "30"
                                                  f.cmbCountDownScadenza.Text = "5"
                                                  f.chkPrivatoPositivo.Checked = False
                                                  f.chkPrivatoNegativo.Checked = True
                                                  ' The first confirm saves 30 days, with a warning 5
                                                  ' days ahead, under CERT_SCADENZA. It also stores
                                                  ' the negative note as private.
                                                  f.cmdSceltaConfermaModificaRegola.PerformClick()
                                                  ' The negative box is unticked before editing again.
                                                  ' Reopening rule 9 must reload both boxes from the
                                                  ' saved notes, so riletto reads False|True.
                                                  f.chkPrivatoNegativo.Checked = False
                                                  voce.Selected = True
                                                  f.cmdSceltaModifica.PerformClick()
                                                  riletto = f.chkPrivatoPositivo.Checked & "|" & f.chkPrivatoNegativo.Checked
                                                  f.cmdSceltaConfermaModificaRegola.PerformClick()
                                                  ' Checking rule 9 and confirming enables it for user
                                                  ' 1 in tblRegoleUtenti.
                                                  f.lstFiltriUtente.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = "9").Checked = True
                                                  f.cmdRicercaConferma.PerformClick()
                                                  Catch ex As Exception
                                                      ' Any exception is kept with its trace and the form
                                                      ' closed, so the failure shows up in the assertion
                                                      ' on errore.
                                                      errore = ex.ToString : f.Close()
                                                  End Try
                                              End Sub
        Con(Sub() Calrara.My.MyProject.Forms.frmFiltriIngresso.visualizza("1", "Amministratore"))
        Assert.Equal("", errore)
        Assert.True(visibile)
        Assert.Equal("9|1", Valore("select idregola||'|'||bAbilitato from tblRegoleUtenti where idutente=1"))
        Assert.Equal("30|5", mdlINI.CaricaImpostazione("CERT_SCADENZA", "g_scadenza_giornaliera") & "|" & mdlINI.CaricaImpostazione("CERT_SCADENZA", "g_avviso"))
        ' The self-join pairs rule 9's positive note (p) with its negative note (n). abs turns a
        ' true stored as -1 into 1, so the expected text is 0|1.
        Assert.Equal("0|1", Valore("select abs(p.bPrivato)||'|'||abs(n.bPrivato) from tblRegoleNote p, tblRegoleNote n where p.idregola=9 and n.idregola=9 and p.bPositivo=1 and n.bPositivo=0"))
        Assert.Equal("False|True", riletto)
    End Sub

    <Fact>
    Public Sub SchedaClienteDopoLeRegoleDellUtente()
        ' The rules form leaves the shared rs on its last rule and closes the connection, which closes rs as in ADO: the card must not read its counters from it.
        Regola(8)
        ' Rule 8 is enabled with a registration dated today. After the rules form is cancelled,
        ' the card must still count 1 message for customer 1.
        Esegui("update tblClienti set dataiscrizione=date('now') where cod_cli=1")
        Azioni(GetType(frmFiltriIngresso)) = Sub(d) CType(d, frmFiltriIngresso).cmdRicercaAnnulla.PerformClick()
        Con(Sub() Calrara.My.MyProject.Forms.frmFiltriIngresso.visualizza("1", "Amministratore"))
        Assert.Equal(1S, mdlImpronte.getCountMessaggiSchedaCliente("1"))
    End Sub

    <Fact>
    Public Sub ScadenzeDiCertificatoEIscrizione()
        Regola(9)
        ' Certificate rule 9 is set to a 1-day expiry setting.
        mdlINI.SalvaImpostazione("CERT_SCADENZA", "g_scadenza_giornaliera", "1")
        ' With no certificate he passes, and the positive message's expiry tag goes without a date.
        Esegui("update tblRegoleNote set descrizione='Certificato in scadenza [scadenza certificato]', bAttiva=1 where idregola=9 and bPositivo=1")
        Assert.True(Passa())
        ' Without a certificate he passes. The positive note is saved as a message with its tag
        ' removed, keeping the trailing space.
        Assert.Equal("Certificato in scadenza ", Valore("select comunicazione from tblComunicazioniCliente"))
        ' A certificate that expired yesterday refuses him, and Certificato scaduto appears in
        ' strMotiviBloccoIngresso.
        Esegui("insert into tblCertificati (cod_cli,scadenza_certificato) values (1,date('now','-1 day'))")
        Assert.False(Passa())
        Assert.Contains("Certificato scaduto", mdlImpronte.strMotiviBloccoIngresso)
        ' A date ten days ahead makes the certificate valid again.
        Esegui("update tblCertificati set scadenza_certificato=date('now','+10 day')")
        Assert.True(Passa())
        ' The rules are cleared so that only rule 8, registration expiry, applies.
        Esegui("delete from tblRegoleUtenti")
        Regola(8)
        ' Monthly validity is set to 1. A registration two months old is past it, so he is
        ' refused; with 12 months it is within, so he passes.
        mdlINI.SalvaImpostazione("ISCRIZ_SCADENZA", "g_scadenza_mensile", "1")
        Esegui("update tblClienti set dataiscrizione=date('now','-2 month') where cod_cli=1")
        Assert.False(Passa())
        Assert.Contains("Iscrizione scaduta", mdlImpronte.strMotiviBloccoIngresso)
        mdlINI.SalvaImpostazione("ISCRIZ_SCADENZA", "g_scadenza_mensile", "12")
        Assert.True(Passa())
    End Sub

    <Fact>
    Public Sub SaldoContiEPassaggioLibero()
        Regola(2)
        ' Rule 2 with an unpaid total of 10 on booking 1 refuses him. Adding rule 11 lets him pass
        ' despite the debt.
        Esegui("insert into tblTotali (idpren,totale,ntipo,cod_cli,strTipo,nTab) values (1,'10',10,1,'PRENOTAZIONE',1)")
        Assert.False(Passa())
        Regola(11)
        Assert.True(Passa())
        ' Rule 11 is removed, and an advance of 10 is added to match the total of 10. The balance
        ' settles, so rule 2 alone now passes him.
        Esegui("delete from tblRegoleUtenti where idregola=11;" &
               "insert into tblAcconti (idpren,acconto,data,ntipo,cod_cli,nTab) values (1,'10','" & oggi & "',10,1,1)")
        Assert.True(Passa())
    End Sub

    <Fact>
    Public Sub DatiProfiloMancanti()
        Regola(7)
        mdlINI.SalvaImpostazione("DATI_PROFILO", "campi", "Telefono")
        Assert.False(Passa())
        ' Any telephone value satisfies the Telefono field that rule 7 requires.
        Esegui("update tblClienti set telefono='0612345' where cod_cli=1")
        Assert.True(Passa())
    End Sub

    <Fact>
    Public Sub OrarioDiApertura()
        ' Rule 1 checks opening hours: the seeded window of 00:00–23:59 lets him in.
        Regola(1)
        Assert.True(Passa())
        Esegui("update tblApplicazioni set dalle='1899-12-30 23:58:00' where id=1")
        ' inizializzaParametriXAvvio reloads the hours from tblApplicazioni. Without it, the 23:58
        ' start would not be read.
        mdlParametriDaMain.inizializzaParametriXAvvio()
        Assert.False(Passa())
    End Sub

    <Fact>
    Public Sub MargineOrarioSulPrenotatoDelGiorno()
        ' The booked start is ten minutes from now, kept as a time on the 1899-12-30 base date
        ' like the other hours.
        Dim dalle As String = Now.AddMinutes(10).ToString("1899-12-30 HH:mm:00")
        Esegui("insert into tblIngressiGiornalieri (cod_cliente,dalle,idingresso,idpren,bBloccato,bEntrato,bUscito,data) values (1,'" & dalle & "',1,1,0,0,0,'" & oggi & "');" &
               "update tblFiltriIngresso set margine_in=5")
        ' With margin 5, a start at 10:10 opens the gate at 10:05, so 10:00 is refused with Nessun
        ' ingresso prenotato. With margin 15 the gate opens at 9:55, so he passes.
        Assert.False(mdlImpronte.ControllaFiltriIngresso(False, "1", "0001", True))
        Assert.Contains("Nessun ingresso prenotato", mdlImpronte.strMotiviBloccoIngresso)
        Esegui("update tblFiltriIngresso set margine_in=15")
        Assert.True(mdlImpronte.ControllaFiltriIngresso(False, "1", "0001", True))
    End Sub

End Class
