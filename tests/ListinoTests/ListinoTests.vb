''' <summary>
''' The price lists (Listino → Listino prezzi), driven as the user does, with the category Spiaggia
''' holding Ombrellone (1) and Lettino (2), the sector Prima fila (1), the lists Estate (1, in use, with
''' "Ombrellone giornaliero" at 10/15/20 €) and Inverno (2).
''' </summary>
Public Class ListinoTests
    Inherits Resort

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test works on its own form loaded by the
    ''' constructor.
    ''' </summary>
    Private ReadOnly f As frmListino

    ''' <summary>
    ''' Article lists are stored as text, as negative ids each followed by ";" (here "-1;" for
    ''' Ombrellone). Prices are also stored as text with a decimal comma.
    ''' </summary>
    Public Sub New()
        Esegui("insert into tblCategorieArticoli (id,descrizione,nTab) values (1,'Spiaggia',1);" &
               "insert into tblArticoliPrenotazione (idaccessorio,descrizione,quantita,bNumero,bDisattivato,idcat,nTab) values (1,'Ombrellone',0,1,0,1,1),(2,'Lettino',0,1,0,1,1);" &
               "insert into tblSettori (idsettore,descrizione,colore,nTab) values (1,'Prima fila','',1);" &
               "insert into tblListaListini (id,descrizione,dataCreazione,bAttivo,nTab) values (1,'Estate','2024-05-01',1,1),(2,'Inverno','2024-11-01',0,1);" &
               "insert into tblListino (idrif,descrizione,idarticolo,quantita,ore,idfascia,idformula,giorno,idsettore,prezzo1,prezzo2,prezzo3,nTab) values (1,'Ombrellone giornaliero','-1;','-1;',0,0,0,0,0,'10,00','15,00','20,00',1)")
        Inizializza()
        f = New frmListino
        ' The form is loaded through visualizza before any test touches it.
        Con(AddressOf f.visualizza)
    End Sub

    Private Shared Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first, with each control's descendants listed before the control itself. It is
        ' used to find buttons inside dialogs that expose no fields.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) Tutti(x).Concat({x}))
    End Function

    Private Overloads Shared Sub Clic(ByVal dgv As DataGridView, ByVal testo As String, Optional ByVal colonna As Integer = 1)
        ' Finds the first row whose cell in column colonna (default 1) equals testo and clicks
        ' that row. First throws if no row matches.
        Clic(dgv, 0, dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(colonna).Value) = testo).Index)
    End Sub

    ''' <summary>Marks articles in the category tree as the mouse does, then clicks the last one.</summary>
    Private Sub Articoli(ByVal ParamArray ids() As String)
        Dim nodo As TreeNode = Nothing
        For Each id As String In ids
            ' Nodes are found by key: category "1", then the article id.
            nodo = f.treeCat.Nodes("1").Nodes(id)
            ' Tag "x" is how a node is marked as chosen.
            nodo.Tag = "x"
        Next
        ' Only the last node gets the click event, which reads the marks of all nodes.
        Evento(f.treeCat, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 1, 0, 0))
    End Sub

    Private Sub ApriListino(ByVal nome As String)
        ' Selects the list by its name in column 1, then opens it.
        Clic(f.gridListaListini, nome)
        f._cmdSceltaSpostamento_1.PerformClick()
    End Sub

    ''' <summary>The rows the booking's price search finds for article id on the days dal to al.</summary>
    Private Shared Function VociTrovate(ByVal id As String, ByVal dal As Date, ByVal al As Date, Optional ByVal filtri As String = "") As DataRowCollection
        Dim ds As New DataSet
        ' Runs the booking's query for list "1". When nothing is found it returns an empty
        ' collection instead of Nothing, so callers can always use Count.
        If Not bNotDatasetEof(ds, getQueryListinoArticolo(id, "1", dal, al, filtri), strConn, Nothing) Then Return New DataTable().Rows
        Return ds.Tables(0).Rows
    End Function

    <Fact>
    Public Sub ListiniCreatiRinominatiAttivatiCopiatiEliminati()
        ' Creates a list saved as active. Only one list stays active, so Estate (id 1) is switched
        ' off and the grid marks Primavera with "X" in column 3.
        f._Toolbar1_Button6.PerformClick()
        f.txtNomeListino.Text = "Primavera"
        f.chkLstAttivo.Checked = True
        f.btnRicercaSalvaListino.PerformClick()
        Assert.Equal(True, Valore("select bAttivo from tblListaListini where id=3 and descrizione='Primavera' and nTab=1"))
        Assert.Equal(False, Valore("select bAttivo from tblListaListini where id=1"))
        Assert.Equal("X", f.gridListaListini.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "Primavera").Cells(3).Value)

        Clic(f.gridListaListini, "Primavera")
        f._Toolbar1_Button3.PerformClick()
        ' Editing reloads the active flag of the chosen list.
        Assert.True(f.chkLstAttivo.Checked)
        f.txtNomeListino.Text = "Inverno"
        Con(AddressOf f.btnRicercaSalvaListino.PerformClick)
        ' A rename to another list's name is refused with this message, and nothing is saved.
        Assert.Equal({"NOME GIA' PRESENTE"}, Messaggi)
        f.txtNomeListino.Text = "Primavera 2"
        f.btnRicercaSalvaListino.PerformClick()
        Assert.Equal(1L, Valore("select count(*) from tblListaListini where id=3 and descrizione='Primavera 2'"))

        ' Copied into a new list through frmListinoNuovo, with the price rows.
        Clic(f.gridListaListini, "Estate")
        ' The handler runs when frmListinoNuovo opens and chooses copying into a new list.
        Azioni(GetType(frmListinoNuovo)) = Sub(d)
                      Dim n As frmListinoNuovo = DirectCast(d, frmListinoNuovo)
                      n._optCopiaIn_1.Checked = True
                      n.txtNuovoListino.Text = "Estate bis"
                      n.cmdRicercaConferma.PerformClick()
                  End Sub
        Con(AddressOf f.ToolStripButton1.PerformClick)
        ' The copy also brings over Estate's price row, matched here by its third price.
        Assert.Equal(1L, Valore("select count(*) from tblListino l join tblListaListini a on a.id=l.idrif where a.descrizione='Estate bis' and l.prezzo3='20,00'"))
        Assert.Contains(f.gridListaListini.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(1).Value) = "Estate bis")

        Clic(f.gridListaListini, "Estate bis")
        ' The queued Yes confirms the deletion.
        Risposte.Enqueue(DialogResult.Yes)
        Con(AddressOf f.ToolStripButton2.PerformClick)
        Assert.Equal(0L, Valore("select count(*) from tblListaListini where descrizione='Estate bis'"))
        ' The copied price row goes along with its list, leaving only Estate's original row.
        Assert.Equal(1L, Valore("select count(*) from tblListino"))
    End Sub

    <Fact>
    Public Sub VoceScrittaTrovataDallaPrenotazionePerGiornoModificataEliminata()
        ApriListino("Estate")
        ' Choosing Lettino alone sets the article list to "-2;".
        Articoli("2")
        Assert.Equal("-2;", f.tmpIdArticolo)
        f.toolNuovo.PerformClick()
        ' New opens the rules tab, index 2.
        Assert.Equal(2, f.tabListino.SelectedIndex)
        f._chkRegole_2.Checked = True
        f._optG_0.Checked = True
        ' Day index 0 is stored as giorno=1.
        f.cmbGiorno.SelectedIndex = 0
        Con(AddressOf f._cmdSceltaSpostamento_1.PerformClick)
        ' Without a price the save is refused.
        Assert.Equal({"DATI NON COMPLETI"}, Messaggi)
        f._cmbPrezzo_0.Text = "5,00"
        ' The first click shows the summary with the article name, the second saves and returns to
        ' tab 1.
        f._cmdSceltaSpostamento_1.PerformClick()
        Assert.Equal("Lettino", f.txtArticolo.Text)
        f._cmdSceltaSpostamento_1.PerformClick()
        Assert.Equal(1, f.tabListino.SelectedIndex)
        ' The fields left alone are stored as zero, "-1;" or '0,00', as the query spells out.
        Assert.Equal(1L, Valore("select count(*) from tblListino where idrif=1 and idarticolo='-2;' and quantita='-1;' and giorno=1 and bgiorno=1 and bformula=0 and idformula=0 and ore=0 and idfascia=0 and idsettore=0 and prezzo1='5,00' and prezzo2='0,00' and nTab=1"))

        ' The booking's search: a Monday finds it, a Tuesday doesn't; the low-season day costs 5.
        Dim lun As New Date(2024, 6, 3)
        Assert.Equal(1, VociTrovate("2", lun, lun).Count)
        Assert.Equal(0, VociTrovate("2", lun.AddDays(1), lun.AddDays(1)).Count)
        ' The price comes back as "5", without decimals.
        Assert.Equal("5", getPrezzoArticolo(lun, 1, 0, 0, VociTrovate("2", lun, lun)(0)))

        ' The grid of entries shows the article name in column 0.
        Clic(f.dgvListino, "Lettino", 0)
        f.toolModifica.PerformClick()
        ' Modify restores the day rule and the day chosen before.
        Assert.True(f._chkRegole_2.Checked)
        Assert.Equal(0, f.cmbGiorno.SelectedIndex)
        f._cmbPrezzo_0.Text = "6,00"
        f._cmdSceltaSpostamento_1.PerformClick()
        f._cmdSceltaSpostamento_1.PerformClick()
        ' The row is updated in place; it still has giorno=1.
        Assert.Equal(1L, Valore("select count(*) from tblListino where idarticolo='-2;' and prezzo1='6,00' and giorno=1"))

        Clic(f.dgvListino, "Lettino", 0)
        ' The queued Yes confirms the deletion.
        Risposte.Enqueue(DialogResult.Yes)
        Con(AddressOf f.toolElimina.PerformClick)
        Assert.Equal(0L, Valore("select count(*) from tblListino where idarticolo='-2;'"))
    End Sub

    ''' <summary>
    ''' A package of both articles for a formula (Monday and Wednesday) in a sector: found for either
    ''' article over a stay with a Monday or a Wednesday and by its sector; not for a single day, another sector
    ''' or days outside the formula.
    ''' </summary>
    <Fact>
    Public Sub RegoleDiRicercaPacchettoFormulaESettore()
        ' The formula is valid only on Monday and Wednesday.
        Esegui("insert into tblFormule (id,descrizione,lun,mer) values (1,'Lun-Mer',1,1)")
        ApriListino("Estate")
        ' Multiple selection is needed to mark both articles.
        f.chkSelMultipla.Checked = True
        Articoli("1", "2")
        f.toolNuovo.PerformClick()
        f._chkRegole_2.Checked = True
        f._optG_1.Checked = True
        ' The formula was inserted after the form loaded; this refreshes the list before index 0
        ' is chosen.
        f._cmdSceltaAggiorna_2.PerformClick()
        f.cmbFormule.SelectedIndex = 0
        f._chkRegole_3.Checked = True
        f.cmbSettore.SelectedIndex = 0
        f._chkRegole_4.Checked = True
        ' With _chkRegole_4 checked the price is stored as fixed (bprezzofisso=1).
        f._cmbPrezzo_0.Text = "30"
        f._cmdSceltaSpostamento_1.PerformClick()
        f._cmdSceltaSpostamento_1.PerformClick()
        ' Although the articles were marked 1 then 2, the stored list reads "-2;-1;".
        Assert.Equal(1L, Valore("select count(*) from tblListino where idarticolo='-2;-1;' and quantita='-1;-1;' and bpacco=1 and bformula=1 and idformula=1 and giorno=0 and bsettore=1 and idsettore=1 and bprezzofisso=1"))
        ' The search panel's sector filter narrows the grid of both articles to the package.
        Assert.Equal(2, f.dgvListino.RowCount)
        f.chkRicerca.Checked = True
        f.chkFiltro3.Checked = True
        Assert.True(f._cmbFiltro_4.Enabled)
        f._cmbFiltro_4.SelectedIndex = 0
        ' Sector filter index 0 is Prima fila. The daily row has idsettore 0, so only the package
        ' stays.
        Assert.Equal(1, f.dgvListino.RowCount)

        Dim lun As New Date(2024, 6, 3)
        ' Article 1 also matches the plain daily row, so only fixed-price rows are counted. A
        ' Monday to Tuesday stay includes the formula's Monday.
        Assert.Equal(1, VociTrovate("1", lun, lun.AddDays(1), " AND tblListino.idsettore=1").Cast(Of DataRow).Count(Function(r) r("bprezzofisso")))
        Assert.Equal(1, VociTrovate("2", lun, lun.AddDays(1)).Cast(Of DataRow).Count(Function(r) r("bprezzofisso")))
        ' A Tuesday alone has no formula day.
        Assert.Equal(0, VociTrovate("2", lun.AddDays(1), lun.AddDays(1)).Count)
        Assert.Equal(0, VociTrovate("2", lun, lun.AddDays(1), " AND tblListino.idsettore=2").Count)
        ' Thursday and Friday lie outside the formula.
        Assert.Equal(0, VociTrovate("2", lun.AddDays(3), lun.AddDays(4)).Count)
    End Sub

    ''' <summary>Opens the rules step of a new entry for the Ombrellone of list Estate.</summary>
    Private Sub NuovaVoce()
        ApriListino("Estate")
        Articoli("1")
        f.toolNuovo.PerformClick()
    End Sub

    <Fact>
    Public Sub FasceFormuleESettoriDaiLoroPulsanti()
        NuovaVoce()
        f._chkRegole_1.Checked = True
        ' Rules 1, 2 and 3 enable the time band, the day or formula, and the sector choices used
        ' below.
        f._chkRegole_2.Checked = True
        f._optG_1.Checked = True
        f._chkRegole_3.Checked = True
        Azioni(GetType(frmListinoNuovo)) = Sub(d)
                      Dim n As frmListinoNuovo = DirectCast(d, frmListinoNuovo)
                      n.txtFascia.Text = "Mattina"
                      n._cmbFasciaDa_0.Text = "08" : n._cmbFasciaDa_1.Text = "00"
                      n._cmbFasciaA_0.Text = "12" : n._cmbFasciaA_1.Text = "30"
                      n.cmdRicercaConferma.PerformClick()
                  End Sub
        Con(AddressOf f._cmdRicercaNuovo_1.PerformClick)
        ' Bands are listed as name, start and end.
        Assert.Equal("Mattina 08:00 - 12:30", f.cmbFasciaOraria.Items(0))
        ' Modifica opens the chosen band (its rate, text in the table, once ended the program) and saves it.
        f.cmbFasciaOraria.SelectedIndex = 0
        Azioni(GetType(frmListinoNuovo)) = Sub(d)
                      Dim n As frmListinoNuovo = DirectCast(d, frmListinoNuovo)
                      n._cmbFasciaA_0.Text = "13" : n._cmbFasciaA_1.Text = "00"
                      n.cmdRicercaConferma.PerformClick()
                  End Sub
        Con(AddressOf f._cmdRicercaModifica_1.PerformClick)
        ' Editing replaces the band's entry; it does not add a second one.
        Assert.Equal({"Mattina 08:00 - 13:00"}, f.cmbFasciaOraria.Items.Cast(Of String))

        Azioni(GetType(frmListinoNuovo)) = Sub(d)
                      Dim n As frmListinoNuovo = DirectCast(d, frmListinoNuovo)
                      n.txtCombinazione.Text = "Weekend"
                      n._chkGiorno_6.Checked = True : n._chkGiorno_7.Checked = True
                      n.cmdRicercaConferma.PerformClick()
                  End Sub
        Con(AddressOf f._cmdRicercaNuovo_2.PerformClick)
        Assert.Equal({"Weekend"}, f.cmbFormule.Items.Cast(Of String))
        ' ngiorni counts the days checked: Saturday and Sunday make 2.
        Assert.Equal(1L, Valore("select count(*) from tblFormule where descrizione='Weekend' and sab=1 and dom=1 and lun=0 and ngiorni=2"))
        f.cmbFormule.SelectedIndex = 0
        Dim pagina1 As Boolean = True ' Mono showed the band's page over it on a reused form
        Dim conferma As Boolean = False ' Mono's larger font left it outside the form's unscaled size
        Azioni(GetType(frmListinoNuovo)) = Sub(d)
                      Dim n As frmListinoNuovo = DirectCast(d, frmListinoNuovo)
                      pagina1 = n._tabNuovo_TabPage1.Visible
                      conferma = n.ClientRectangle.Contains(n.cmdRicercaConferma.Bounds)
                      n._chkGiorno_5.Checked = True
                      n.cmdRicercaConferma.PerformClick()
                  End Sub
        Con(AddressOf f._cmdRicercaModifica_2.PerformClick)
        Assert.False(pagina1)
        Assert.True(conferma)
        ' Adding Friday makes 3 days, and the count shows that the same formula was edited, not
        ' duplicated.
        Assert.Equal(1L, Valore("select count(*) from tblFormule where ven=1 and sab=1 and ngiorni=3"))
        Assert.Equal(1L, Valore("select count(*) from tblFormule"))

        Azioni(GetType(frmSettori)) = Sub(d)
                      Dim s As frmSettori = DirectCast(d, frmSettori)
                      ' Button1 starts a new sector and Button3 saves it; the form is closed by
                      ' hand so that Con can return.
                      s._Toolbar1_Button1.PerformClick()
                      s.txtSettore.Text = "Pedana"
                      s.lblColore.BackColor = Color.Blue
                      s._Toolbar1_Button3.PerformClick()
                      s.Close()
                  End Sub
        Con(AddressOf f._cmdRicercaNuovo_3.PerformClick)
        ' The new sector is listed before Prima fila.
        Assert.Equal({"Pedana", "Prima fila"}, f.cmbSettore.Items.Cast(Of String))
        f.cmbSettore.SelectedIndex = 1
        Azioni(GetType(frmSettori)) = Sub(d)
                      Dim s As frmSettori = DirectCast(d, frmSettori)
                      s.txtSettore.Text = "Prima fila mare"
                      s._Toolbar1_Button3.PerformClick()
                      s.Close()
                  End Sub
        Con(AddressOf f._cmdRicercaModifica_3.PerformClick)
        ' The renamed sector stays selected.
        Assert.Equal("Prima fila mare", f.cmbSettore.Text)
    End Sub

    <Fact>
    Public Sub PrezzoUnicoELettereRifiutate()
        NuovaVoce()
        ' Returns whether the price box swallowed the key.
        Dim tasto = Function(c As Char)
                        Dim e As New KeyPressEventArgs(c)
                        Evento(f.txtPrezzoUnico, "OnKeyPress", e)
                        Return e.Handled
                    End Function
        Assert.True(tasto("a"c))
        Assert.False(tasto("7"c))
        f.txtPrezzoUnico.Text = "7"
        f.cmdRicercaPrezzoUnico.PerformClick()
        ' A single price fills all three price fields, formatted with two decimals.
        Assert.Equal({"7,00", "7,00", "7,00"}, {f._cmbPrezzo_0.Text, f._cmbPrezzo_1.Text, f._cmbPrezzo_2.Text})
    End Sub

    <Fact>
    Public Sub StampaEdEsportaIlListinoDellArticolo()
        ApriListino("Estate")
        Articoli("1")
        ' Marking Ombrellone shows its price row from Estate.
        Assert.Equal("Ombrellone giornaliero", f.dgvListino.Item(0, 0).Value)
        ' The print dialog opens on the list shown (this machine has no printer: it is cancelled).
        Risposte.Enqueue(DialogResult.Cancel)
        Con(AddressOf f.btnRicercaStampaListinoArticolo.PerformClick)
        ' The cancelled dialog is recorded in Messaggi by its title.
        Assert.Equal({"Print"}, Messaggi)

        Dim prima As String = Environment.CurrentDirectory
        ' The save dialog starts in the current directory, so it is pointed at the test folder and
        ' restored in Finally even if the export throws.
        Environment.CurrentDirectory = cartella
        Try
            ' The file dialog saves under the name the program proposes.
            Azioni(GetType(Form)) = Sub(d) Tutti(d).OfType(Of Button).First(Function(b) b.Text.Contains("Save")).PerformClick()
            Con(AddressOf f.btnRicercaEsportaListinoArticolo.PerformClick)
        Finally
            Environment.CurrentDirectory = prima
        End Try
        ' The proposed file name starts with "LISTINO" and the list's name.
        Assert.NotEmpty(IO.Directory.GetFiles(cartella, "LISTINO Estate*"))
    End Sub
End Class
