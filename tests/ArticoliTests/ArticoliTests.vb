''' <summary>
''' Archivio → Articoli (frmArticoliPrenotazione), driven as the user does, with the two icon columns
''' frmMain adds, the category Spiaggia (1) and the icon folder IMG holding sole.png.
''' </summary>
Public Class ArticoliTests
    Inherits Resort

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets a fresh form and
    ''' runs the constructor setup again.
    ''' </summary>
    Private ReadOnly f As New frmArticoliPrenotazione

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.Combine(cartella, "IMG"))
        ' The two columns and category 1 are added before Inizializza. The tests rely on index 0
        ' of cmbCategoria being this category, which NuovoOmbrellone stores as idcat 1.
        Esegui("alter table tblArticoliPrenotazione add column icoOccupato_pagato nvarchar(100);" &
               "alter table tblArticoliPrenotazione add column icoOccupato_nonpagato nvarchar(100);" &
               "insert into tblCategorieArticoli (id,descrizione,nTab) values (1,'Spiaggia',1)")
        Inizializza()
        ' The trailing separator is required because file names are appended to this path
        ' directly, as in the bitmap saves below and the File.Exists check in
        ' IconeScelteAzzerateERiusate.
        objConnessioni.pathImgArticoli = IO.Path.Combine(cartella, "IMG") & IO.Path.DirectorySeparatorChar
        ' sole.png goes inside the icon folder, where the stored article row refers to it.
        ' ombra.png stays outside it, so a test can check that choosing it copies it into the
        ' folder.
        Using b As New Bitmap(8, 8)
            b.Save(objConnessioni.pathImgArticoli & "sole.png")
            b.Save(IO.Path.Combine(cartella, "ombra.png"))
        End Using
        Con(AddressOf f.Show)
    End Sub

    ''' <summary>
    ''' Button1 starts a new article, the fields are filled, and Button3 saves it. The checked icon
    ''' box ends up as usaIcona 0 in the expected row of NuovoArticoloNumeratoOQuantita.
    ''' </summary>
    Private Sub NuovoOmbrellone()
        f._Toolbar1_Button1.PerformClick()
        f.cmbAccessorio.Text = "Ombrellone"
        f.cmbCategoria.SelectedIndex = 0
        f.lblColoreAccessorio.BackColor = Color.Red
        f.txtMaxOccupanti.Text = "4"
        f.chkUtilizzaIcona.CheckState = CheckState.Checked
        f._Toolbar1_Button3.PerformClick()
    End Sub

    <Fact>
    Public Sub NuovoArticoloNumeratoOQuantita()
        Con(Sub()
                f._Toolbar1_Button1.PerformClick()
                f._Toolbar1_Button3.PerformClick()
                NuovoOmbrellone()
                f._Toolbar1_Button1.PerformClick()
                f.cmbAccessorio.Text = "Pedalò"
                ' The second option makes a quantity article: bNumero is stored as 0 and quantita
                ' as 5.
                f._optNumero_1.Checked = True
                f.chkDisponibilita.CheckState = CheckState.Checked
                f.txtQuantita.Text = "5"
                f.lblColoreAccessorio.BackColor = Color.Red
                f._Toolbar1_Button3.PerformClick()
                f.lblColoreAccessorio.BackColor = Color.Blue
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        ' No description, then the colour by which the map already finds Ombrellone.
        Assert.Equal({"DATI MANCANTI", "DATI MANCANTI"}, Messaggi)
        ' The fields are
        ' id|description|colour|idcat|bNumero|quantita|max_occupanti|usaIcona|bDisattivato. Pedalò
        ' gets idcat 0 because no category was picked. It also gets max_occupanti 1 and usaIcona
        ' -1, although its icon box was never touched.
        Assert.Equal("1|Ombrellone|" & ColorTranslator.ToOle(Color.Red) & "|1|1|0|4|0|0;2|Pedalò|" & ColorTranslator.ToOle(Color.Blue) & "|0|0|5|1|-1|0",
                     Valore("select group_concat(idaccessorio||'|'||descrizione||'|'||colore||'|'||idcat||'|'||(bNumero<>0)||'|'||quantita||'|'||max_occupanti||'|'||usaIcona||'|'||(bDisattivato<>0),';') from (select * from tblArticoliPrenotazione where nTab=1 order by idaccessorio)"))
        ' The two refused saves added no grid rows.
        Assert.Equal(2, f.msAccessori.RowCount)
        Assert.False(f.chkUtilizzaIcona.Enabled)
    End Sub

    <Fact>
    Public Sub ScorreModificaEdElimina()
        ' Id 2 is absent and id 4 belongs to tab 2, so only ids 1 and 3 are reachable from this
        ' tab.
        Esegui("insert into tblArticoliPrenotazione (idaccessorio,descrizione,colore,quantita,bNumero,bDisattivato,usaIcona,max_occupanti,idcat,nTab) values (1,'Ombrellone','255',0,1,0,-1,4,1,1),(3,'Lettino','65280',0,1,0,-1,1,1,1),(4,'Altra tab','1',0,1,0,-1,1,1,2)")
        ' This queued answer is for the one question the test expects, the confirmation asked when
        ' Button5 deletes.
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                ' Starting from an empty form, the first forward click loads id 1 and the second
                ' skips the missing id 2 to reach Lettino.
                Evento(f._freccia_1, "OnClick")
                Evento(f._freccia_1, "OnClick")
                Assert.Equal("Lettino", f.cmbAccessorio.Text)
                Evento(f._freccia_1, "OnClick")
                Evento(f._freccia_0, "OnClick")
                Assert.Equal("Ombrellone", f.cmbAccessorio.Text)
                f.txtcodice.Text = "3"
                Evento(f.txtcodice, "OnLeave")
                Assert.Equal("Lettino", f.cmbAccessorio.Text)
                ' Only the description and occupants change, so the row keeps colour 65280, as the
                ' final query shows.
                f.cmbAccessorio.Text = "Lettino prendisole"
                f.txtMaxOccupanti.Text = "2"
                f._Toolbar1_Button3.PerformClick()
                f.txtcodice.Text = "1"
                Evento(f.txtcodice, "OnLeave")
                f._Toolbar1_Button5.PerformClick()
            End Sub)
        Assert.Equal("3|Lettino prendisole|65280|2", Valore("select group_concat(idaccessorio||'|'||descrizione||'|'||colore||'|'||max_occupanti) from tblArticoliPrenotazione where nTab=1"))
        ' Deleting empties the code box.
        Assert.Equal("", f.txtcodice.Text)
    End Sub

    <Fact>
    Public Sub IconeScelteAzzerateERiusate()
        Esegui("insert into tblArticoliPrenotazione (idaccessorio,descrizione,colore,quantita,bNumero,bDisattivato,usaIcona,icolibero,icooccupato,max_occupanti,idcat,nTab) values (1,'Ombrellone','255',0,1,0,0,'sole.png','sole.png',4,1,1)")
        Con(Sub()
                f.txtcodice.Text = "1"
                Evento(f.txtcodice, "OnLeave")
                ' The icon frame is enabled for a row stored with usaIcona 0.
                Assert.True(f.fraIcone.Enabled)
                f.scegliIcona(1, IO.Path.Combine(cartella, "ombra.png"))
                Assert.NotNull(f._imgSelezionata_1.Image)
                ' Cancelling slot 0 empties icolibero, and ombra.png chosen for slot 1 becomes
                ' icooccupato.
                f._cmdSceltaAnnullaIco_0.PerformClick()
                f._cmdCheckIconeUsate_2.PerformClick()
                Assert.True(f.fraIconeUsate.Visible)
                ' Item 0 is the icon already used by Ombrellone, and confirming it fills the
                ' paid-occupied slot with sole.png.
                f.lstFile.Items(0).Selected = True
                Assert.Equal("Ombrellone" & vbCrLf, f.txtAccessorioAssociato.Text)
                f.cmdSceltaConferma.PerformClick()
                f._Toolbar1_Button3.PerformClick()
            End Sub)
        Assert.True(IO.File.Exists(objConnessioni.pathImgArticoli & "ombra.png"))
        Assert.False(f.fraIconeUsate.Visible)
        Assert.Equal("1||ombra.png|sole.png|", Valore("select usaIcona||'|'||icolibero||'|'||icooccupato||'|'||icoOccupato_pagato||'|'||ifnull(icoOccupato_nonpagato,'') from tblArticoliPrenotazione"))
    End Sub

    <Fact>
    Public Sub ArticoloSullaMappaENellaPrenotazione()
        Con(AddressOf NuovoOmbrellone)
        Dim albero As New clsTreeCategorie
        albero.CaricaTreeCategorieArticoli()
        Assert.Equal("Ombrellone", albero.Nodes("1").Nodes(0).Text)
        ' A filter on the articles leaves only those that meet it under their category.
        albero.CaricaTreeCategorieArticoli(False, False, " and max_occupanti>4")
        ' Ombrellone has 4 occupants, which fails the "> 4" filter, so its category node is left
        ' empty.
        Assert.Equal(0, albero.Nodes("1").Nodes.Count)
        Dim mappa As frmDisegnaArticoli = Calrara.My.MyProject.Forms.frmDisegnaArticoli
        mdlPublic.getImpostazioni()
        Con(AddressOf mappa.Show)
        Assert.Equal("Ombrellone", mappa.msArticoli(1, 0).Value)
    End Sub
End Class
