''' <summary>The jobs of the ATTIVITA module, driven through its forms as the user does.</summary>
Public Class AttivitaTests
    Inherits Palestra

    <Fact>
    Public Sub SaleAggiuntaModificaEliminazione()
        ' A fresh frmSale is created with New, so the state of the shared default instance does
        ' not carry into this test.
        Dim f As New frmSale
        Con(Sub()
                f.Show()
                ' Button1 and Button3 are used here as new and save. The assertion below confirms
                ' this: the fixture room plus one added room, with no duplicate from the second
                ' save.
                f._Toolbar1_Button1.PerformClick()
                f.txtSala.Text = "Sala pesi"
                f._Toolbar1_Button3.PerformClick()
                ' Saved again while still shown, the new room is updated, not added twice.
                f._Toolbar1_Button3.PerformClick()
                ' Clic on row 0, column 1 of the grid picks a room, which is then renamed. The
                ' expected result leaves "Sala A" (id 1) untouched and gives the added room, id 2,
                ' the new name.
                Clic(f.dgvSale, 0, 1)
                f.txtSala.Text = "Sala corsi"
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        ' Rows are joined in id order, so exactly "Sala A,Sala corsi" means two rows in nTab 1. A
        ' second insert from the repeated save would have made three names.
        Assert.Equal("Sala A,Sala corsi", Valore("select group_concat(descrizione) from (select descrizione from tblSale where nTab=1 order by id)"))
        ' Button5 deletes the current room: the count drops from 2 to 1, and the grid is reloaded
        ' to the single remaining row.
        Con(Sub() f._Toolbar1_Button5.PerformClick())
        Assert.Equal(1L, Valore("select count(*) from tblSale"))
        Assert.Equal(1, f.dgvSale.RowCount)
    End Sub

    <Fact>
    Public Sub AttivitaAggiuntaModificaEliminazione()
        Dim f As New frmAttivita
        ' Two answers are queued for the dialogs the steps below raise, taken in order: OK first,
        ' then Yes.
        Risposte.Enqueue(DialogResult.OK)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                f.Show()
                f._Toolbar1_Button1.PerformClick()
                f.txtAttivita.Text = "Zumba"
                ' The price is typed with a decimal comma as the user enters it. The assertion
                ' expects it stored as 15.5.
                f.txtPrezzo.Text = "15,50"
                f.txtMaxPartecipanti.Text = "12"
                f._Toolbar1_Button3.PerformClick()
                ' Row 0, column 2 of the grid selects the added activity before it is renamed.
                Clic(f.dgvAttivita, 0, 2)
                f.txtAttivita.Text = "Zumba kids"
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        ' The fixture holds Yoga (id 1) and Pilates (id 2), so the added activity gets id 3. The
        ' row must show the rename, the price 15.5 and the maximum of 12.
        Assert.Equal("Zumba kids|15.5|12", Valore("select descrizione||'|'||prezzo||'|'||nmax from tblAttivita where id=3"))
        Con(Sub() f._Toolbar1_Button5.PerformClick())
        ' After Button5, only the added activity is gone; ids 1 and 2 are left for the other
        ' checks.
        Assert.Equal(0L, Valore("select count(*) from tblAttivita where id=3"))
    End Sub

    <Fact>
    Public Sub IscrizioneConQuotaNelTotaleENellElenco()
        Dim f As frmIscrizioni = Calrara.My.MyProject.Forms.frmIscrizioni
        Con(Sub()
                f.Show()
                ' The customer picker is filled directly, with the cod_cli in Tag and the name in
                ' Text, instead of through a search.
                f.ObjCercaCliente1.lblNome.Tag = "1"
                f.ObjCercaCliente1.lblNome.Text = "Mario Rossi"
                f.lstAttivita.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Yoga").Checked = True
                f.txtQuota.Text = "10"
                f.dtAl.Value = Today.AddMonths(1)
                f._Toolbar1_Button2.PerformClick()
            End Sub)
        ' Worked total: Yoga's price 30 from the fixture plus the fee of 10 gives 40.0. The
        ' registration is also stored as not settled (saldato 0).
        Assert.Equal("1|-0;-1;|40.0|10.0|0", Valore("select cod_cli||'|'||idattivita||'|'||totale||'|'||quota||'|'||saldato from tblIscrizioni where nTab=1"))
        ' The registration writes one row in tblTotali: idpren 1 (the new registration), the total
        ' 40.0, type 13, customer 1 and the label ISCRIZIONE ATTIVITA.
        Assert.Equal("1|40.0|13|1|ISCRIZIONE ATTIVITA", Valore("select idpren||'|'||totale||'|'||ntipo||'|'||cod_cli||'|'||strTipo from tblTotali"))
        Dim l As frmElencoIscrizioni = Calrara.My.MyProject.Forms.frmElencoIscrizioni
        l.Show()
        l.visualizza()
        ' The list shows surname before name, one fee row per activity, the amount with a decimal
        ' comma and "NO" for an unpaid registration.
        Assert.Equal({"Rossi Mario", "QUOTA ISCRIZIONE - Yoga", "40,00", "NO"}, {l.msIscrizioni(2, 0).Value, l.msIscrizioni(6, 0).Value, l.msIscrizioni(7, 0).Value, l.msIscrizioni(8, 0).Value})

        ' The customer's movements in GEST_MOV, opened from the list.
        Dim movimento As Object() = Nothing
        ' The current cell on row 0 tells the list whose movements to open.
        l.msIscrizioni.CurrentCell = l.msIscrizioni(2, 0)
        ' The movements form is handled only as a Form here, so its toolbar and grid are reached
        ' by name with a recursive Controls.Find.
        Pilota("frmMovimenti", Sub() l._Toolbar1_Button6.PerformClick(),
               Sub(m)
                   CType(m.Controls.Find("Toolbar1", True)(0), ToolStrip).Items("_Toolbar1_Button1").PerformClick()
                   Dim g As DataGridView = m.Controls.Find("msMovimenti", True)(0)
                   ' The row count and the name, amount, sign and type cells of the first movement
                   ' are captured for the assertion after the form is closed.
                   movimento = {g.RowCount, g(0, 0).Value, g(5, 0).Value, g(8, 0).Value, g(9, 0).Value}
               End Sub)
        ' Exactly one movement is expected: the 40,00 registration total, recorded as a debt for
        ' Mario Rossi.
        Assert.Equal({1, "Mario Rossi", "40,00", "DEBITO", "ISCRIZIONE ATTIVITA"}, movimento)
    End Sub

    <Fact>
    Public Sub CalendarioSettimanaleCopiaSpostaStampaEAssegnazioneAllaSala()
        Dim c As frmCalendarioAttivita = Calrara.My.MyProject.Forms.frmCalendarioAttivita
        ' Two answers are queued for the confirmations raised by the calendar steps, OK then Yes.
        Risposte.Enqueue(DialogResult.OK)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                c.Show()
                c._Toolbar1_Button1.PerformClick()
                c.cmbCalendario.Text = "Invernale"
                c._Toolbar1_Button3.PerformClick()
                ' Index 0 selects "Invernale", the only calendar just saved.
                c.cmbCalendario.SelectedIndex = 0
                c.lblDalle.Text = "09:00"
                c.lblAlle.Text = "10:00"
                c.cmbAttivita.Text = "Yoga"
                ' This adds the 09:00–10:00 Yoga slot to the selected calendar.
                c._cmdSceltaOperazione_0.PerformClick()
                c.ToolStripButton12.PerformClick()
                c.ToolStripButton1.PerformClick()
                c._chkGiorno_3.Checked = True
                c.cmdRicercaConferma.PerformClick()
                c.cmbGiorno.SelectedIndex = 2
                c.ToolStripButton1.PerformClick()
                ' The second confirm runs with _optCoSp_1 chosen and a different day checked. The
                ' assertion below expects rows only on days 1 and 5.
                c._optCoSp_1.Checked = True
                c._chkGiorno_3.Checked = False
                c._chkGiorno_5.Checked = True
                c.cmdRicercaConferma.PerformClick()
                c._Toolbar1_Button6.PerformClick()
            End Sub)
        ' Rows are joined in day order. "1|…,5|…" means one slot on day 1 and one on day 5, both
        ' 09:00–10:00.
        Assert.Equal("1|09:00|10:00,5|09:00|10:00", Valore("select group_concat(giorno||'|'||daora||'|'||aora) from (select * from tblCalendarioAttivita order by giorno)"))
        ' Day 1 is shown as LUNEDI' with the activity in column 3, and day 5 as VENERDI' on the
        ' next row.
        Assert.Equal({"LUNEDI'", "Yoga", "VENERDI'"}, {c.grid(0, 0).Value, c.grid(3, 0).Value, c.grid(0, 1).Value})

        Dim d As frmDisegnaCalendarioAttivita = Calrara.My.MyProject.Forms.frmDisegnaCalendarioAttivita
        Con(Sub()
                d.Show()
                d.cmbCalendario.SelectedIndex = 0
                ' The validity period runs from seven days before today to seven days after, so
                ' any day of the current week falls inside it.
                d.dtDal.Value = Today.AddDays(-7)
                d.dtAl.Value = Today.AddDays(7)
                d._Toolbar1_Button1.PerformClick()
            End Sub)
        ' Column 4, row 0 of the week grid holds the time range and the activity, split by a line
        ' break.
        Assert.Equal("09:00 - 10:00" & vbNewLine & "Yoga", d.msSettimana(4, 0).Value)
        ' Saving writes one validity row linking calendar 1 to room 1 in tab 1.
        Assert.Equal("1|1|1", Valore("select idcalendario||'|'||idsala||'|'||nTab from tblCalendarioValidita"))

        Dim m As frmMainAttività = Apri()
        ' Weekday with Monday first returns 1 to 7, so 1 − Weekday moves back to this week's
        ' Monday. For example, on a Thursday Weekday is 4 and AddDays(-3) lands on Monday.
        m.DateTimePicker1.Value = Today.AddDays(1 - Weekday(Today, FirstDayOfWeek.Monday))
        ' "max 10" comes from Yoga's nmax in the fixture, and the label names the calendar active
        ' on that Monday.
        Assert.Equal({"09:00 - 10:00", "Yoga (max 10 partecipanti)", "Invernale"}, {m.msOrario(0, 0).Value, m.msOrario(1, 0).Value, m.lblCalendarioAttivo.Text})

        ' One more Yes is queued for the confirmation of the deletion below.
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                d.dgvValidita.CurrentCell = d.dgvValidita(1, 0)
                d._Toolbar1_Button2.PerformClick()
            End Sub)
        ' Deleting the validity row removes it from the table and leaves the grid empty.
        Assert.Equal(0L, Valore("select count(*) from tblCalendarioValidita"))
        Assert.Equal(0, d.dgvValidita.RowCount)
    End Sub

    <Fact>
    Public Sub IngressoInSalaDalloSchermoAttivita()
        Dim oggi As String = "'" & Today.ToString("yyyy-MM-dd") & " 00:00:00'"
        ' The slot spans 00:00–23:59 on today's weekday and the validity covers only today. The
        ' slot is therefore current whatever time the test runs. The registration's '-1;' names
        ' Yoga (id 1).
        Esegui("insert into tblCalendari values (1,'Invernale',1);" &
               "insert into tblCalendarioAttivita values (1,1,1," & Weekday(Today, FirstDayOfWeek.Monday) & ",'00:00','23:59',1);" &
               "insert into tblCalendarioValidita values (1,1," & oggi & "," & oggi & ",1);" &
               "insert into tblIscrizioni (cod_cli,dataiscrizione,dal,al,idattivita,nTab) values (1," & oggi & "," & oggi & "," & oggi & ",'-1;',1)")
        Dim m As frmMainAttività = Apri()
        ' One registration for today's slot gives one expected entry.
        Assert.Equal({"Yoga (max 10 partecipanti)", "Rossi Mario", "1"}, {m.msOrario(1, 0).Value, m.dgvIscritti(1, 0).Value, m.lblIngressiPrevisti.Text})
        Con(Sub() Premi(m.btnRegistraIngresso))
        Dim i As frmIngressi = Calrara.My.MyProject.Forms.frmIngressi
        ' The entry form opens with the room already chosen on the ATTIVITA screen.
        Assert.Equal("Sala A", i.cmbSale.Text)
        ' frmMain, which shows it in a tab, is not on screen in a test: the form is shown on its own.
        i.Parent = Nothing
        ' Top-level forms cannot have a parent, so Parent is cleared before TopLevel is set. Hide
        ' and Show then put the form back on screen as a window of its own.
        i.TopLevel = True
        i.Hide()
        Con(AddressOf i.Show)
        ' The search button opens frmRicercaCliente. Row 0, Mario Rossi, is then picked and
        ' confirmed, filling the entry form's customer.
        Pilota("frmRicercaCliente", Sub() Premi(i.ObjCercaCliente1.btnCerca),
               Sub(r)
                   Clic(CType(r, frmRicercaCliente).dgvRicerca, 0, 0)
                   CType(r, frmRicercaCliente).cmdRicercaConferma.PerformClick()
               End Sub)
        Con(Sub() i.toolRegIngresso.PerformClick())
        ' The entry records customer 1 in room 1, tab 1.
        Assert.Equal("1|1|1", Valore("select cod_cli||'|'||idsala||'|'||nTab from tblIngressi"))
        Con(Sub() Premi(m.btnAggiorna))
        ' After the refresh, the registered customer shows as entered in Sala A. The counter reads
        ' 1 entered out of Yoga's maximum of 10.
        Assert.Equal({"Entrato", "Sala A", "1/10"}, {m.dgvIscritti(2, 0).Value, m.dgvIscritti(3, 0).Value, m.lblStatoIngressi.Text})
    End Sub

    ''' <summary>
    ''' The ATTIVITA screen as its Load leaves it, on the first room. That Load runs the licence check,
    ''' which wants the program's own folder, so the test fills the room picker the same way instead.
    ''' </summary>
    Private Function Apri() As frmMainAttività
        Dim m As frmMainAttività = Calrara.My.MyProject.Forms.frmMainAttività
        Con(Sub()
                ' The room picker is filled from the current tab's rooms ordered by name.
                VisualizzaInCombo(m.cmbSale, "Select * from tblSale where nTab=" & nTabSelezionato & " order by descrizione", "descrizione", Nothing, "")
                ' Index 0 is "Sala A", the fixture's only room.
                m.cmbSale.SelectedIndex = 0
            End Sub)
        Return m
    End Function

    ''' <summary>A click on a button of a form that is not on screen.</summary>
    Private Shared Sub Premi(ByVal b As Button)
        ' Button.PerformClick raises Click only when the button can be selected, which a button on
        ' a hidden form cannot. The protected OnClick, reached by reflection, raises Click
        ' regardless.
        b.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub IscrizioneIncompletaNonSiSalva()
        Dim f As frmIscrizioni = Calrara.My.MyProject.Forms.frmIscrizioni
        Con(Sub()
                f.Show()
                f.lstAttivita.Items(0).Checked = True
                ' The first save has an activity checked but no customer.
                f._Toolbar1_Button2.PerformClick()
                f.ObjCercaCliente1.lblNome.Tag = "1"
                f.ObjCercaCliente1.lblNome.Text = "Mario Rossi"
                f.dtDal.Value = Today.AddDays(1)
                ' The second save has a customer but a start date of tomorrow.
                f._Toolbar1_Button2.PerformClick()
                f.dtDal.Value = Today
                f.lstAttivita.Items(0).Checked = False
                ' The third save has the date restored but no activity checked. Each save meets
                ' exactly one fault.
                f._Toolbar1_Button2.PerformClick()
            End Sub)
        ' The messages are expected in the order the three faults were met, and none of the saves
        ' writes a row.
        Assert.Equal({"NESSUN CLIENTE SELEZIONATO", "ERRORE!", "NESSUNA ATTIVITA' SELEZIONATA"}, Messaggi)
        Assert.Equal(0L, Valore("select count(*) from tblIscrizioni"))
    End Sub

    <Fact>
    Public Sub IscrizioneRiapertaSiAggiornaConUnSoloTotale()
        Dim oggi As String = "'" & Today.ToString("yyyy-MM-dd") & " 00:00:00'"
        ' Registration 5 starts at 30 for Yoga, with 10 entries of which 4 remain. It also has a
        ' matching tblTotali row.
        Esegui("insert into tblIscrizioni (id,cod_cli,dataiscrizione,dal,al,totale,idattivita,quota,nIngressi,nIngressiRimanenti,nAzzeramento,nTab) values (5,1," & oggi & "," & oggi & "," & oggi & ",30,'-1;',0,10,4,0,1);" &
               "insert into tblTotali values (5,30,13,1,'ISCRIZIONE ATTIVITA',1,0)")
        Dim f As frmIscrizioni = Calrara.My.MyProject.Forms.frmIscrizioni
        Dim selezionate As String = ""
        Con(Sub()
                f.visualizza(5)
                ' The checked activities are read right after loading, to show that the stored
                ' '-1;' is shown as Yoga.
                selezionate = String.Join(",", f.lstAttivita.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
                f.lstAttivita.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Pilates").Checked = True
                f.txtIngressi.Text = "12"
                f._Toolbar1_Button2.PerformClick()
            End Sub)
        Assert.Equal("Yoga", selezionate)
        ' Worked total: Yoga 30 plus Pilates 20 gives 50.0. There is still one row, updated in
        ' place, and the remaining entries are reset from 4 to the new 12.
        Assert.Equal("1|-2;-1;|50.0|12|12", Valore("select count(*)||'|'||max(idattivita)||'|'||max(totale)||'|'||max(nIngressi)||'|'||max(nIngressiRimanenti) from tblIscrizioni"))
        ' The registration's total row is updated rather than duplicated: one row for idpren 5,
        ' now 50.0.
        Assert.Equal("1|50.0", Valore("select count(*)||'|'||max(totale) from tblTotali where idpren=5 and ntipo=13"))
    End Sub

    <Fact>
    Public Sub ElencoFiltraPerPeriodoEAttivitaEdEliminaConTotale()
        Dim oggi As String = "'" & Today.ToString("yyyy-MM-dd") & " 00:00:00'"
        Dim anno As String = "'" & Today.AddYears(-1).ToString("yyyy-MM-dd") & " 00:00:00'"
        ' Registration 1 is dated today (Yoga, 30) and registration 2 a year ago (Pilates, 20).
        ' Registration 2 also has a daily entry and its own total.
        Esegui("insert into tblIscrizioni (id,cod_cli,dataiscrizione,dal,al,totale,idattivita,nTab) values (1,1," & oggi & "," & oggi & "," & oggi & ",30,'-1;',1),(2,1," & anno & "," & anno & "," & anno & ",20,'-2;',1);" &
               "insert into tblTotali values (1,30,13,1,'ISCRIZIONE ATTIVITA',1,0),(2,20,13,1,'ISCRIZIONE ATTIVITA',1,0);" &
               "insert into tblIngressiGiornalieri (cod_cliente,idpren,tipopren) values (1,2,13)")
        Dim l As frmElencoIscrizioni = Calrara.My.MyProject.Forms.frmElencoIscrizioni
        Dim righe As New List(Of String)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                l.Show()
                l.visualizza()
                ' The default period holds only today's registration, so the first listing is "1".
                righe.Add(String.Join(",", l.msIscrizioni.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)))
                ' An activity added since the list opened is named and offered at the next Cerca.
                Esegui("insert into tblAttivita (id,descrizione,nTab) values (3,'Zumba',1); update tblIscrizioni set idattivita='-1;-3;' where id=1")
                ' Moving the start two years back brings in the year-old registration, giving
                ' "1,2".
                l.dtDal.Value = Today.AddYears(-2)
                l._Toolbar1_Button1.PerformClick()
                righe.Add(String.Join(",", l.msIscrizioni.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)))
                ' The list must name both of registration 1's activities, and its activity picker
                ' now holds 3 items: Yoga, Pilates and the new Zumba.
                righe.Add(l.msIscrizioni(6, 0).Value & "," & l.lstAttivita.Items.Count)
                l.lstAttivita.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Pilates").Checked = True
                ' Filtering on Pilates leaves only registration 2.
                l._Toolbar1_Button1.PerformClick()
                righe.Add(String.Join(",", l.msIscrizioni.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)))
                l.msIscrizioni.CurrentCell = l.msIscrizioni(2, 0)
                ' Button4 deletes the selected registration after the queued Yes.
                l._Toolbar1_Button4.PerformClick()
            End Sub)
        Assert.Equal({"1", "1,2", "Yoga - Zumba,3", "2"}, righe)
        ' Only registration 1 is left, with its total. Registration 2's total and daily entry go
        ' with it.
        Assert.Equal("1|1|0", Valore("select (select group_concat(id) from tblIscrizioni)||'|'||(select group_concat(idpren) from tblTotali)||'|'||(select count(*) from tblIngressiGiornalieri)"))
        Assert.Equal(0, l.msIscrizioni.RowCount)
    End Sub

End Class
