Imports NPOI.SS.UserModel

''' <summary>The jobs of the ALLOGGIATI module, driven through its forms as the user does.</summary>
Public Class AlloggiatiTests
    Inherits Albergo

    <Fact>
    Public Sub NuovoClienteResidenteAlleEsteroRifiutatoSenzaDocumentoPoiSalvatoConOspite()
        ' Customer 9 has card 1: born in Germany, living in France, with a passport issued in
        ' France.
        Esegui("insert into tblClienti (cod_cli,nome,cognome,ndoc) values (9,'Anna','Bianchi','XY987');" &
               "insert into tblAlloggiatiSchedeAlloggiati values (1,9,'OSPITE SINGOLO','Bianchi','Anna','F','1980-02-03 00:00:00','','','GERMANIA','GERMANIA'," &
               "'','','FRANCIA','Rue de Paris 1','PASSAPORTO ORDINARIO','XY987','FRANCIA','',1)")
        Dim c As New frmCheck
        Dim rifiutata As Boolean, righePrima As Long = -1, capo As String = ""
        Con(Sub() c.visualizza(True, ""))
        ' Clicking the new-customer button opens frmSchedaAlloggiato, and the first such modal
        ' form gets the steps below.
        Con(Of frmSchedaAlloggiato)(AddressOf c.cmdNuovoCliente.PerformClick,
            Sub(f)
                f.txtNome.Text = "Mario" : f.txtCognome.Text = "Rossi" : f.txtCittadinanza.Text = "ITALIA"
                f.txtLuogoNascita.Text = "ROMA" : f.txtProvNascita.Text = "RM"
                ' Residence is set abroad while the document number is left empty.
                f.radioLR2.Checked = True : f.txtLuogoResidenza.Text = "FRANCIA"
                f.txtTipoDoc.Text = "CARTA DI IDENTITA'" : f.txtLuogoRDoc.Text = "ROMA" : f.txtProvRDoc.Text = "RM"
                f.cmdRicercaInserisci.PerformClick()
                ' A refused save leaves the card open with the number field in red.
                rifiutata = f.Visible AndAlso f.txtNumeroDoc.BackColor = Color.Red
                ' The count is taken between the two saves. 1 means the refused save wrote nothing
                ' and only Anna's card exists.
                righePrima = CLng(Valore("select count(*) from tblAlloggiatiSchedeAlloggiati"))
                f.txtNumeroDoc.Text = "AB123"
                f.cmdRicercaInserisci.PerformClick()
            End Sub)
        Assert.True(rifiutata)
        Assert.Equal(1L, righePrima)
        ' The new customer's code is looked up by name and document, since it is assigned by the
        ' save.
        Dim idCliente As Object = Valore("select cod_cli from tblClienti where nome='Mario' and cognome='Rossi' and ndoc='AB123'")
        ' A head guest living abroad keeps the country of residence and the document.
        Assert.Equal(idCliente & "|OSPITE SINGOLO||FRANCIA|AB123|1", Valore("select idcliente||'|'||tipo_alloggiato||'|'||comune_residenza||'|'||stato_residenza||'|'||numero_doc||'|'||bcapo from tblAlloggiatiSchedeAlloggiati where id=2"))

        ' Reopened, the card of a guest born and living abroad, with a document issued abroad, shows
        ' those places and saves an edited address with them.
        Con(Of frmSchedaAlloggiato)(Sub() Calrara.My.MyProject.Forms.frmSchedaAlloggiato.visualizza(9, tipoOspite.ALLOGGIATO, 1),
            Sub(f)
                ' Only the address is edited. The expected row shows that the foreign birth,
                ' residence and issue places are kept with it.
                f.txtIndirizzo.Text = "Rue de Lyon 2"
                f.cmdRicercaInserisci.PerformClick()
                If f.Visible Then f.Close()
            End Sub)
        ' Abroad places are kept as states with empty town and province, and card 1 stays a head
        ' guest (bcapo 1).
        Assert.Equal("|GERMANIA|||FRANCIA|Rue de Lyon 2|FRANCIA||1", Valore("select comune_nascita||'|'||stato_nascita||'|'||comune_residenza||'|'||prov_residenza||'|'||stato_residenza||'|'||indirizzo||'|'||luogo_rilascio_doc||'|'||prov_rilascio_doc||'|'||bcapo from tblAlloggiatiSchedeAlloggiati where id=1"))

        ' A companion of the new customer names its head guest and is listed with him for the check IN.
        Con(Of frmSchedaAlloggiato)(AddressOf c.cmdNuovoOspite.PerformClick,
            Sub(f)
                ' The companion's card names the head guest before anything is typed.
                capo = f.lblCapo.Text
                f.txtNome.Text = "Lucia" : f.txtCognome.Text = "Rossi" : f.txtCittadinanza.Text = "ITALIA"
                f.txtLuogoNascita.Text = "ROMA" : f.txtProvNascita.Text = "RM"
                f.cmdRicercaInserisci.PerformClick()
            End Sub)
        Assert.Equal("Mario Rossi", capo)
        ' Column 4 holds the name: the head guest is listed first, then the companion.
        Assert.Equal({"Mario", "Lucia"}, c.lstAlloggiati.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text))

        ' Editing her card keeps its row.
        Con(Of frmSchedaAlloggiato)(Sub() Calrara.My.MyProject.Forms.frmSchedaAlloggiato.visualizza(idCliente, tipoOspite.OSPITE, 3),
            Sub(f)
                f.txtNome.Text = "Lucia Maria"
                f.cmdRicercaInserisci.PerformClick()
            End Sub)
        ' Card 3 (after Anna's 1 and Mario's 2) keeps its row and is saved as FAMILIARE, not head
        ' (bcapo 0).
        Assert.Equal(idCliente & "|FAMILIARE|Lucia Maria|0", Valore("select idcliente||'|'||tipo_alloggiato||'|'||nome||'|'||bcapo from tblAlloggiatiSchedeAlloggiati where id=3"))
    End Sub

    <Fact>
    Public Sub CheckInCheckOutEAnnullamenti()
        ' No stay arguments are given, so only the two cards exist and tblAlloggiatiCheck starts
        ' empty.
        Ospiti()
        Con(Sub()
                Dim c As New frmCheck
                c.visualizza(True, "1")
                ChekkaLstView(True, c.lstAlloggiati)
                c.cmdConferma.PerformClick()
            End Sub)
        ' Both guests get a stay dated today with an empty check-out.
        Assert.Equal("1|" & oggi & "|,2|" & oggi & "|", Valore("select group_concat(id||'|'||data_in||'|'||data_out) from tblAlloggiatiCheck"))

        ' Check OUT lists the open stays; only Mario leaves.
        Con(Sub()
                Dim c As New frmCheck
                c.visualizza(False, "")
                ' Only the item tagged with stay 1 is checked.
                c.lstAlloggiati.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag = "1").Checked = True
                c.cmdConferma.PerformClick()
            End Sub)
        ' Joined in id order: stay 1 closed today and stay 2 still open, hence the trailing comma.
        Assert.Equal(oggi & ",", Valore("select group_concat(data_out) from (select data_out from tblAlloggiatiCheck order by id)"))

        ' The day's list (filled as its Load does; the Load's licence check wants the program's folder)
        ' shows both. Cancelling Mario's check OUT reopens his stay, cancelling Lucia's check IN deletes it.
        Dim l As frmElencoAlloggiati = Calrara.My.MyProject.Forms.frmElencoAlloggiati
        ' Setting the date fills the day's list.
        Con(Sub() l.dtPeriodo.Value = Today)
        Assert.Equal(2, l.lstAlloggiati.Items.Count)
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                l.lstAlloggiati.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag = "1").Checked = True
                Premi(l.cmdAnnullaOUT)
            End Sub)
        Assert.Equal("", Valore("select data_out from tblAlloggiatiCheck where id=1"))
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                ' Every item is unchecked first, so only Lucia's stay is acted on.
                ChekkaLstView(False, l.lstAlloggiati)
                l.lstAlloggiati.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag = "2").Checked = True
                Premi(l.cmdAnnullaIN)
            End Sub)
        ' Only stay 1 is left.
        Assert.Equal("1", Valore("select group_concat(id) from tblAlloggiatiCheck").ToString)
    End Sub

    ''' <summary>A click on a button of a form that is not on screen.</summary>
    Private Shared Sub Premi(ByVal b As Button)
        ' OnClick is invoked through reflection because PerformClick does nothing on a button of a
        ' form that is not shown.
        b.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>A police record from its field values, each padded or cut to its width.</summary>
    Private Shared Function Campi(ParamArray valori() As String) As String
        ' The widths sum to 236. The surname starts at offset 2+10 = 12, the name at 62, and the
        ' last field at 227.
        Dim larghezze() As Integer = {2, 10, 50, 30, 1, 10, 9, 2, 9, 9, 9, 2, 9, 50, 5, 20, 9}
        ' Each value is padded with spaces then cut to its width. For example, a 60-character
        ' surname keeps its first 50 characters. A value beyond the 17th would index past the
        ' widths.
        Return String.Concat(valori.Select(Function(v, i) Left(v & Space(larghezze(i)), larghezze(i))))
    End Function

    <Fact>
    Public Sub FileAlloggiatiUnRecordPerOspiteConICodiciEIlFileSostituito()
        Ospiti("1,'" & oggi & "'", "2,'" & oggi & "'")
        Dim file As String = IO.Path.Combine(cartella, "alloggiati.txt")
        ' The file already holds other text, so the assertion can show it is replaced, not
        ' appended to.
        IO.File.WriteAllText(file, "vecchio")
        ' The day's guests as frmElencoAlloggiati lists them, all checked.
        Dim l As New ListView With {.CheckBoxes = True}
        CaricaLstAlloggiati(l, oggi)
        ChekkaLstView(True, l)
        ' The two file records are joined by CRLF with no break after the last one. The head guest
        ' comes first as type 17 and the companion as type 19, and her blank residence and
        ' document fields stay padded.
        Con(Sub() Calrara.My.MyProject.Forms.frmCreaFile.visualizza(l, file, oggi))
        Assert.Equal(Campi("17", oggi, "Rossi", "Mario", "M", "04/05/1970", "412058091", "RM", "100000100", "100000100", "412058091", "RM", "100000100", "Via Roma 1", "IDENT", "AB123", "412058091") & vbCrLf &
                     Campi("19", oggi, "Rossi", "Lucia", "F", "10/09/2005", "", "", "100000215", "100000100", "", "", "", "", "", "", ""),
                     IO.File.ReadAllText(file))
        ' Writing the file flags both stays as used for check IN.
        Assert.Equal(2L, Valore("select count(*) from tblAlloggiatiCheck where bUsato_in"))
    End Sub

    <Fact>
    Public Sub RecordAlloggiatoAdAmpiezzaFissa()
        ' The surname is 60 characters, longer than its 50-character field.
        Dim a As New objAlloggiato With {.tipo_alloggiato = "16", .cognome = New String("X"c, 60), .nome = "Anna", .luogo_rilascio_documento = "C00000001"}
        Dim r As String = getCodificaAlloggiati(a)
        Assert.Equal(236, r.Length)
        ' The 60-character surname is cut to 50, and the name still begins at offset 62.
        Assert.Equal(New String("X"c, 50), r.Substring(12, 50))
        Assert.Equal("Anna", r.Substring(62, 30).TrimEnd())
        ' The last field starts at 227 and fills the record exactly to length 236.
        Assert.Equal("C00000001", r.Substring(227))
    End Sub

    <Fact>
    Public Sub SchedePSCreateEPronteDaStampare()
        Ospiti("1,'" & oggi & "'")
        Dim s As frmStampaScheda = Calrara.My.MyProject.Forms.frmStampaScheda
        Con(Sub()
                s.visualizza(False)
                s._Toolbar1_Button1.PerformClick()
                ChekkaLstView(True, s.lstAlloggiati)
                s._Toolbar1_Button3.PerformClick()
            End Sub)
        ' One card, number 1, is dated today for guest 1's stay 1.
        Assert.Equal("1|" & oggi & "|1|1", Valore("select idscheda||'|'||data||'|'||id||'|'||idcheck from tblAlloggiatiSchedePS"))
        ' Cards already created no longer appear in the list of guests still to record.
        Assert.Equal(0, s.lstAlloggiati.Items.Count)

        ' The printed card: the list of cards, then the grid that stampa fills for the preview.
        Con(Sub()
                s.visualizza(True)
                s._Toolbar1_Button1.PerformClick()
            End Sub)
        Assert.Equal("1|" & oggi & "|" & oggi, s.lstAlloggiati.Items(0).Text & "|" & s.lstAlloggiati.Items(0).SubItems(1).Text & "|" & s.lstAlloggiati.Items(0).SubItems(2).Text)
        s.CaricaDatiInGriglia(1)
        ' The grid shows the head guest's type, surname, address and document number at fixed
        ' cells.
        Assert.Equal({"1. CAPO FAMIGLIA", "Rossi", "Via Roma 1", "AB123"},
                     {s.msElenco(0, 0).Value, s.msElenco(1, 1).Value, s.msElenco(1, 4).Value, s.msElenco(3, 5).Value})
    End Sub

    <Fact>
    Public Sub SchedaPSEliminataPerNumeroDiScheda()
        Ospiti("1,'" & oggi & "'", "2,'" & oggi & "'")
        ' The card numbers (5 and 1) differ from the stay ids, so the check below shows deletion
        ' goes by card number.
        Esegui("insert into tblAlloggiatiSchedePS (idscheda,data,id,idcheck) values (5,'" & oggi & "',1,1),(1,'" & oggi & "',2,2)")
        Dim s As frmStampaScheda = Calrara.My.MyProject.Forms.frmStampaScheda
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                s.visualizza(True)
                s._Toolbar1_Button1.PerformClick()
                s.lstAlloggiati.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "5").Checked = True
                s.ToolStripButton1.PerformClick()
            End Sub)
        ' Only the checked card 5 (of guest 1) goes; card 1 stays.
        Assert.Equal("1", Valore("select group_concat(idscheda) from tblAlloggiatiSchedePS").ToString)
    End Sub

    <Fact>
    Public Sub ModuloIstatSalvatoEdEsportato()
        Ospiti("1,'" & oggi & "'", "2,'" & oggi & "'")
        Dim modello As String = IO.Path.Combine(cartella, "Calrara", "Data", "Mod. ISTAT C59.xls")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(modello))
        ' The spreadsheet template is copied from the source tree into the test folder's Data
        ' directory.
        IO.File.Copy(IO.Path.Combine(radice.FullName, "007_Calrara", "Data", "Mod. ISTAT C59.xls"), modello)
        Dim f As frmIstat = Calrara.My.MyProject.Forms.frmIstat
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                f.visualizza()
                f.ToolStripButton3.PerformClick()
                f.txtComune.Text = "Roma" : f.txtTipoEsercizio.Text = "Albergo" : f.txtDenominazione.Text = "Hotel Sole" : f.txtNStelle.Text = "3"
                f._cmdSceltaSpostamento_1.PerformClick()
                f.Button2.PerformClick()
            End Sub)
        Assert.Equal("Roma|Albergo|Hotel Sole|3|1", Valore("select comune||'|'||tipo_esercizio||'|'||denominazione||'|'||n_stelle||'|'||nTab from tblAlloggiatiIntestazioneIstat"))
        ' Two guests arrived today and none left, and the module is numbered 1 for this year.
        Assert.Equal("1|" & oggi & "|" & Today.Year & "|2|0", Valore("select idprog||'|'||data||'|'||anno||'|'||arrivati||'|'||partiti from tblAlloggiatiSchedeIstat"))

        Dim file As String = IO.Path.Combine(cartella, "istat.xls")
        ' No is queued for a question asked during the export, before the save dialog.
        Risposte.Enqueue(DialogResult.No)
        ' Any modal form opened by the export gets Salva, which types the file name into the
        ' dialog and confirms it.
        Con(Of Form)(Sub()
                         f.lstElencoIstat.Items(0).Focused = True
                         f._Toolbar1_Button2.PerformClick()
                     End Sub, Sub(d) Salva(d, file))
        Using fs As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read)
            Dim foglio As ISheet = WorkbookFactory.Create(fs).GetSheetAt(0)
            ' Row and cell indexes are zero-based: the name typed in the form lands in row 82,
            ' cell 2.
            Assert.Equal("Hotel Sole", foglio.GetRow(82).GetCell(2).StringCellValue)
            Assert.Equal("RM", foglio.GetRow(92).GetCell(5).StringCellValue)
            Assert.Equal("2", foglio.GetRow(117).GetCell(6).StringCellValue)
        End Using
    End Sub

    <Fact>
    Public Sub PrimoModuloIstatDellAnnoNonSovrascriveQuelloDellAnnoPrima()
        Ospiti("1,'" & oggi & "'", "2,'" & oggi & "'")
        Dim anno As Integer = Today.Year - 1
        ' Last year already has module 1, with 5 arrivals and 4 departures.
        Esegui("insert into tblAlloggiatiSchedeIstat (idprog,data,anno,arrivati,partiti) values (1,'01/12/" & anno & "'," & anno & ",5,4)")
        Dim f As frmIstat = Calrara.My.MyProject.Forms.frmIstat
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                f.visualizza()
                f.ToolStripButton3.PerformClick()
                f._cmdSceltaSpostamento_1.PerformClick()
                f.Button2.PerformClick()
            End Sub)
        ' The new year's first module is also numbered 1 and holds today's 2 arrivals. Last year's
        ' row, with 5 arrivals, is kept unchanged.
        Assert.Equal("1|" & anno & "|5,1|" & Today.Year & "|2", Valore("select group_concat(r, ',') from (select idprog||'|'||anno||'|'||arrivati as r from tblAlloggiatiSchedeIstat order by anno)"))
    End Sub

End Class
