''' <summary>
''' The movements, deposits and balances as Calrara reaches them through cls_Mov. The data: application 1
''' installed, customers Mario Rossi (cod_cli 1) and Anna Bianchi, booking 1 of Mario Rossi on application 1,
''' from yesterday to in five days, total 100, deposit of 30 today.
''' </summary>
Public Class MovimentiTests
    Inherits Resort

    ''' <summary>
    ''' Each test gets its own seeded copy of this data. `oggi` is today at midnight in the text
    ''' form the inserts use, so the booking runs from yesterday to five days ahead and always
    ''' includes the day the test runs.
    ''' </summary>
    Public Sub New()
        Dim oggi As String = Today.ToString("yyyy-MM-dd") & " 00:00:00"
        Esegui("update tblApplicazioni set bInstallato=1 where id=1; insert into tblApplicazioniInstallazioni values (1,1);" &
               "insert into tblInstallazioni (id,applicazione) values (1,'CALRARA'),(3,'ATTIVITA');" &
               "insert into tblClienti (cod_cli,nome,cognome,indirizzo,citta) values (1,'Mario','Rossi','Via Roma 1','ROMA'),(2,'Anna','Bianchi','Via Po 2','MILANO')")
        ' The booking total is stored as the text '100,00' with an Italian decimal comma, while
        ' tblTotali holds 100 as a number. The single deposit of 30 is dated today, and its time
        ' is a time-only value on the 1899-12-30 base date.
        Esegui("insert into tblPrenotazioni (idpren,cod_cli,dal,al,dataprenotazione,totale,nTab,bConfermata) values (1,1,'" &
               Today.AddDays(-1).ToString("yyyy-MM-dd") & " 00:00:00','" & Today.AddDays(5).ToString("yyyy-MM-dd") & " 00:00:00','" & oggi & "','100,00',1,1);" &
               "insert into tblTotali values (1,100,10,1,'PRENOTAZIONE',1,0);" &
               "insert into tblAcconti values (1,30,'" & oggi & "','1899-12-30 10:00:00',10,1,1)")
        ' Comes after both batches of inserts, so it runs on the fully seeded tables.
        Inizializza()
    End Sub

    <Fact>
    Public Sub ContoDelClienteDaiMovimenti()
        ' All three are ByRef outputs and are overwritten by each call below.
        Dim acconti, totale, saldo As Double
        Dim c As New cls_Mov
        ' For customer 1 the deposits are 30 and the total is 100, so the balance is 100 - 30 =
        ' 70.
        c.RicavaContoCliente(1, 0, acconti, totale, saldo)
        Assert.Equal({30.0, 100.0, 70.0}, {acconti, totale, saldo})
        ' The same customer with the list "2;" gets zeros in all three outputs, because booking 1
        ' sits in nTab 1 and that list does not include 1.
        c.RicavaContoGestioniCliente(1, 0, acconti, totale, saldo, "2;")
        Assert.Equal({0.0, 0.0, 0.0}, {acconti, totale, saldo})
    End Sub

    <Fact>
    Public Sub MovimentiDelClienteEFiltriSalvatiAllaChiusura()
        ' These are filled inside the form callback and checked only after Pilota returns, once
        ' the form has closed.
        Dim riga As String() = Nothing, acconti As String = "", generale As String() = Nothing
        ' The queued Yes answers the first dialog the run raises; with it, the closing writes the
        ' filters to config.ini, as checked at the end.
        Risposte.Enqueue(DialogResult.Yes)
        Pilota("frmMovimenti", Sub() Call New cls_Mov().MostraMovimenti(1, 1),
            Sub(f As frmMovimenti)
                ' Loads the per-booking rows. Columns 0, 4, 5, 8 and 9 of row 0 hold the customer,
                ' the balance, the total, the state and the operation.
                f._Toolbar1_Button1.PerformClick()
                riga = {f.msMovimenti.Item(0, 0).Value, f.msMovimenti.Item(4, 0).Value, f.msMovimenti.Item(5, 0).Value, f.msMovimenti.Item(8, 0).Value, f.msMovimenti.Item(9, 0).Value}
                acconti = f.lblAcconti.Text
                ' Switches to the general view and reloads. Row 0 then sums by gestione: total
                ' 100, deposits 30, balance 70.
                f._Toolbar1_Button7_ButtonMenu2.PerformClick()
                f._Toolbar1_Button1.PerformClick()
                generale = {f.msMovimenti.Item(0, 0).Value, f.msMovimenti.Item(1, 0).Value, f.msMovimenti.Item(2, 0).Value, f.msMovimenti.Item(3, 0).Value}
            End Sub)
        ' 30 paid against 100 leaves 70 owed, hence DEBITO.
        Assert.Equal({"Mario Rossi", "70,00", "100,00", "DEBITO", "PRENOTAZIONE"}, riga)
        Assert.Equal("30,00", acconti)
        Assert.Equal({"Gestione 1", "100,00", "30,00", "70,00"}, generale)
        ' The file is read after the form has closed, so it holds what the closing saved: the
        ' chosen customer and the tab list "1;".
        Dim ini As String = IO.File.ReadAllText(IO.Path.Combine(cartella, "Calrara", "config.ini"))
        Assert.Contains("idcli=1", ini)
        Assert.Contains("lstTab=1;", ini)
    End Sub

    <Fact>
    Public Sub MovimentiConAbbuonoNeiTotali()
        Dim totali As String() = Nothing
        ' Adds a discount of 20 to the booking's totals row.
        Esegui("update tblTotali set abbuono=20 where idpren=1")
        Risposte.Enqueue(DialogResult.No)
        Pilota("frmMovimenti", Sub() Call New cls_Mov().MostraMovimenti(1, 1),
            Sub(f As frmMovimenti)
                f._Toolbar1_Button1.PerformClick()
                totali = {f.lblTotale.Text, f.lblAcconti.Text, f.lblAbbuoni.Text}
            End Sub)
        ' The three labels stay separate: the total remains 100 and the deposits 30, with the
        ' discount of 20 shown on its own rather than taken off either figure.
        Assert.Equal({"100,00", "30,00", "20,00"}, totali)
    End Sub

    <Fact>
    Public Sub AccontoOltreIlSaldoVaACreditoSulContoScelto()
        Risposte.Enqueue(DialogResult.Yes)
        ' MostraAcconti takes cod_cli 1 and booking 1.
        Pilota("frmAcconti", Sub() Call New cls_Mov().MostraAcconti(1, 1, "10", 1, True),
            Sub(f As frmAcconti)
                ' 100 paid against the 70 still owed leaves an excess of 30.
                f.txtVersato.Text = "100,00"
                ' Confirming with an excess opens frmCrediti, so a nested Pilota drives it from
                ' inside the deposit form.
                Pilota("frmCrediti", Sub() f._cmdSceltaConferma_0.PerformClick(),
                    Sub(c As frmCrediti)
                        ' Picks the first account listed to receive the excess.
                        c.dgvConti.Rows(0).Selected = True
                        c.btnConferma.PerformClick()
                    End Sub)
            End Sub)
        ' The booking gets only what it was owed: the existing 30 plus 70 makes 100.
        Assert.Equal(100.0, Valore("select sum(acconto) from tblAcconti where idpren=1"))
        ' The excess of 30 is stored as a deposit with idpren 0, tied only to tab 1 and the
        ' customer.
        Assert.Equal(30.0, Valore("select sum(acconto) from tblAcconti where idpren=0 and nTab=1 and cod_cli=1"))
        Assert.True(CBool(Valore("select saldato from tblPrenotazioni where idpren=1")))
    End Sub

    <Fact>
    Public Sub AbbuonoPoiSaldoDelConto()
        Pilota("frmAcconti", Sub() Call New cls_Mov().MostraAcconti(1, 1, "10", 1, True),
            Sub(f As frmAcconti)
                ' The discount is saved first, before the settle button is pressed.
                f.txtAbbuono.Text = "20"
                f.btnAbbuono.PerformClick()
                f._cmdSceltaConferma_2.PerformClick()
            End Sub)
        ' The discount is stored in tblTotali, yet the deposits still rise to the full 100 total,
        ' so the discount does not reduce what is recorded as paid.
        Assert.Equal(20.0, Valore("select abbuono from tblTotali where idpren=1"))
        Assert.Equal(100.0, Valore("select sum(acconto) from tblAcconti where idpren=1"))
        Assert.True(CBool(Valore("select saldato from tblPrenotazioni where idpren=1")))
    End Sub

    <Fact>
    Public Sub DettagliAccontiModificaUnImporto()
        Dim operazione As String = ""
        ' The details open modeless.
        Call New cls_Mov().MostraDettagliAcconti(1)
        ' Single also checks that exactly one details form is open.
        Dim f As frmDettagliAcconti = Application.OpenForms.OfType(Of frmDettagliAcconti)().Single()
        ' Column 5 of the first row holds the operation type of the deposit.
        operazione = f.msAcconti.Item(5, 0).Value
        ' Selecting the row is what fills the edit field.
        Clic(f.msAcconti, 0, 0)
        f.txtAccontoMod.Text = "50,00"
        Con(AddressOf f.cmdSceltaConferma.PerformClick)
        Assert.Equal("PRENOTAZIONE", operazione)
        ' The one deposit row of 30 now reads 50; no row is added.
        Assert.Equal(50.0, Valore("select acconto from tblAcconti where idpren=1"))
    End Sub

    <Fact>
    Public Sub RicercaClienteSulTestoDigitato()
        Dim trovati As String = ""
        ' The search form writes its result back onto this control.
        Dim ctl As New objCercaCliente
        Pilota("frmRicercaCliente", Sub() ctl.RicercaCliente(),
            Sub(f As frmRicercaCliente)
                ' Setting the text alone runs the search. "ross" matches only Mario Rossi, so the
                ' count label reads "1".
                f.txtRicerca.Text = "ross"
                trovati = f.lblTotRicerca.Text
                Clic(f.dgvRicerca, 0, 0)
                f.cmdRicercaConferma.PerformClick()
            End Sub)
        Assert.Equal("1", trovati)
        ' The chosen customer's full name goes into the label's text and the cod_cli into its Tag.
        Assert.Equal({"Mario Rossi", "1"}, {ctl.lblNome.Text, ctl.lblNome.Tag})
    End Sub

End Class
