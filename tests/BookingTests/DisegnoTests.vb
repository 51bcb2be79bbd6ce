''' <summary>The map editor (Strumenti, Disegna mappa articoli), driven as the user does.</summary>
Public Class DisegnoTests
    Inherits Spiaggia

    Private ReadOnly f As frmDisegnaArticoli = Calrara.My.MyProject.Forms.frmDisegnaArticoli

    Public Sub New()
        ' Only articles with an icon are drawn on the map.
        Esegui("update tblArticoliPrenotazione set usaIcona=0;" &
               "insert into tblSettori (idsettore,descrizione,colore,nTab) values (1,'Prima fila','65280',1)")
    End Sub

    ''' <summary>Selects the cells (column, row, column, row, …) and lets the mouse go on the map.</summary>
    Private Sub Seleziona(ByVal ParamArray celle() As Integer)
        ' Clearing first ensures only the listed cells end up selected. The arguments come in
        ' pairs, so an odd count would index past the end.
        f.msMappaArticoli.ClearSelection()
        For i As Integer = 0 To celle.Length - 1 Step 2
            f.msMappaArticoli(celle(i), celle(i + 1)).Selected = True
        Next
        Evento(f.msMappaArticoli, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Private Function Mappa() As Object
        ' Only tipo 1 cells are listed, in row-then-column order, each as "row,column=label", e.g.
        ' "1,3=4".
        Return Valore("select group_concat(s,' ') from (select riga||','||colonna||'='||visualizzato as s from tblSituazioneAccessori where tipo=1 order by riga,colonna)")
    End Function

    <Fact>
    Public Sub ArticoliNumerazioneESettoriSalvati()
        Con(Sub()
                f.Show()
                Clic(f.msArticoli, 1, 0)
                ' Cells (3,1) and (4,1) become row 1, columns 3 and 4. After the three existing
                ' places they are numbered 4 and 5, and quantita rises to 5.
                Seleziona(3, 1, 4, 1)
                f._Toolbar1_Button1.PerformClick()
            End Sub)
        ' The new places take the next numbers of the article.
        Assert.Equal("0,0=1 0,1=2 0,2=3 1,3=4 1,4=5", Mappa())
        Assert.Equal(5L, Valore("select quantita from tblArticoliPrenotazione"))
        Con(Sub()
                f._cmdOggetto_4.PerformClick()
                Seleziona(0, 0, 1, 0, 2, 0)
                ' Renumbering the three row-0 cells from 10 gives 10, 11 and 12 and leaves 4 and 5
                ' untouched.
                f.txtNumDa.Text = "10"
                f.cmdSceltaConferma.PerformClick()
                f._Toolbar1_Button1.PerformClick()
                f._Toolbar1_Button5_ButtonMenu2.PerformClick()
                ' Sector 1, inserted in the constructor, is given to cells (0,0) and (0,1).
                Clic(f.msSettori, 1, 0)
                Seleziona(0, 0, 1, 0)
                f._Toolbar1_Button1.PerformClick()
            End Sub)
        Assert.Equal("0,0=10 0,1=11 0,2=12 1,3=4 1,4=5", Mappa())
        Assert.Equal("0,0,1 0,1,1", Valore("select group_concat(s,' ') from (select riga||','||colonna||','||settore as s from tblSettoriAccessori where nTab=1 order by colonna)"))
        Assert.Equal(3, Messaggi.Count)
    End Sub

    <Fact>
    Public Sub NumerazioneVerticaleRipartePerColonnaESaltaIlPassaggio()
        ' Row 1 gets place 4, a passage (tipo -1, shown as P) and place 5.
        Esegui("insert into tblSituazioneAccessori (riga,colonna,tipo,cod_accessorio,visualizzato,nTab) values (1,0,1,4,'4',1),(1,1,-1,1,'',1),(1,2,1,5,'5',1)")
        Con(Sub()
                f.Show()
                f._cmdOggetto_4.PerformClick()
                ' With vertical direction and numbering from 1, each of columns 0 and 2 counts 1
                ' on row 0 and 2 on row 1. Column 1 skips its passage, giving "1 1 1 2 P 2".
                Seleziona(0, 0, 1, 0, 2, 0, 0, 1, 1, 1, 2, 1)
                f._optVerso_1.Checked = True
                f._optCapo_1.Checked = True
                f.txtNumDa.Text = "1"
                f.cmdSceltaConferma.PerformClick()
            End Sub)
        Assert.Equal("1 1 1 2 P 2", String.Join(" ", From r In {0, 1} From c In {0, 1, 2} Select f.msMappaArticoli(c, r).Value))
    End Sub

    <Fact>
    Public Sub GrigliaOltreMilleCaselleRifiutata()
        Con(Sub()
                f.Show()
                ' 40 × 26 = 1040 cells exceed the limit and are refused with the one message,
                ' while 40 × 25 = 1000 is accepted.
                f.txtNfile.Text = "40"
                f.txtNSpaziOrizzontali.Text = "26"
                f.cmdSceltaRidimensionaPicture.PerformClick()
                f.txtNSpaziOrizzontali.Text = "25"
                f.cmdSceltaRidimensionaPicture.PerformClick()
            End Sub)
        Assert.Equal(1, Messaggi.Count)
        Assert.Equal(1000, f.msMappaArticoli.RowCount * f.msMappaArticoli.ColumnCount)
    End Sub
End Class
