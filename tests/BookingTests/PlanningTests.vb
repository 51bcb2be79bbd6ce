''' <summary>The planning grid (frmMappaPrenotazioni): places × days of an article, printed lists, booking from it.</summary>
Public Class PlanningTests
    Inherits Spiaggia

    ''' <summary>Opens the planning from dal to al, as the main window does, and picks Ombrellone in the tree.</summary>
    Private Function Apri(ByVal dal As Date, ByVal al As Date) As frmMappaPrenotazioni
        Dim p As frmMappaPrenotazioni = Calrara.My.MyProject.Forms.frmMappaPrenotazioni
        Con(Sub()
                p.visualizza(dal, al)
                Evento(p.treeArticoli, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(p.treeArticoli.Nodes("1").Nodes("1"), MouseButtons.Left, 1, 0, 0))
            End Sub)
        Return p
    End Function

    ''' <summary>The values shown in a row of the grid, or its row headers.</summary>
    Private Shared Function Celle(ByVal g As DataGridView, Optional ByVal riga As Integer = -1) As String
        If riga < 0 Then Return String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.HeaderCell.Value))
        Return String.Join("|", g.Rows(riga).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))
    End Function

    ''' <summary>A press and release of the left button on a cell, as the user makes it.</summary>
    Private Shared Sub Premi(ByVal p As frmMappaPrenotazioni, ByVal colonna As Integer, ByVal riga As Integer)
        Dim m As New MouseEventArgs(MouseButtons.Left, 1, 60, 40, 0)
        Evento(p.msMappa, "OnMouseDown", m)
        Evento(p.msMappa, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(colonna, riga, 5, 5, m))
        Evento(p.msMappa, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(colonna, riga, 5, 5, m))
    End Sub

    ''' <summary>Prints the list of a print menu's item for giorno; returns the places and customers of its lines.</summary>
    Private Function Stampa(ByVal p As frmMappaPrenotazioni, ByVal voce As ToolStripMenuItem, ByVal giorno As Date) As String
        Con(Sub()
                voce.PerformClick()
                p.dtStampa.Value = giorno
                p.btnRicercaStampa.PerformClick()
            End Sub)
        Return String.Join(";", p.grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(0).Value <> "").Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value))
    End Function

    ''' <summary>In the wizard, searches the customer cod and confirms it.</summary>
    Private Shared Sub ScegliCliente(ByVal f As frmPrenotazione, ByVal cod As String)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim r As frmRicercaCliente = Application.OpenForms.OfType(Of frmRicercaCliente)().FirstOrDefault()
                                   If r Is Nothing OrElse Not r.Modal Then Return
                                   t.Stop()
                                   Dim riga As DataGridViewRow = r.dgvRicerca.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(x) CStr(x.Cells(3).Value) = cod)
                                   If riga Is Nothing Then r.Close() : Return
                                   Clic(r.dgvRicerca, 0, riga.Index)
                                   r.cmdRicercaConferma.PerformClick()
                               End Sub
            t.Start()
            f.ObjCercaCliente1.btnCerca.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub PlanningMostraOccupatiStampaEPrenota()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 2))
        Dim p As frmMappaPrenotazioni = Apri(#6/28/2027#, #7/31/2027#)
        Assert.Equal("1,2,3", Celle(p.msMappa))
        Assert.Equal(34, p.msMappa.ColumnCount)
        Assert.StartsWith("|29|30|1|2||", Celle(p.msMappa, 1))
        Assert.Equal(Color.Red, p.msMappa(1, 1).Style.BackColor)
        Con(Sub() Premi(p, 2, 1))
        Assert.True(p.fraPrenotazione.Visible)
        Assert.Equal("Mario Rossi|29/06/2027|02/07/2027", p.cmbNome.Text & "|" & p.lblPrenotazioneDal.Text & "|" & p.lblPrenotazioneAl.Text)

        Assert.Equal("2|Mario Rossi", Stampa(p, p.StampaElencoVisualizzatoToolStripMenuItem, #6/30/2027#))
        Assert.Equal("1|;3|", Stampa(p, p.StampaRicevutaDellingressoSelezionatoToolStripMenuItem, #6/30/2027#))

        ' A free cell of place 1, then a new booking on the period shown, for Anna Bianchi.
        Dim f As frmPrenotazione = Calrara.My.MyProject.Forms.frmPrenotazione
        Risposte.Enqueue(DialogResult.Yes)
        Con(Sub()
                Premi(p, 5, 0)
                Assert.False(p.fraPrenotazione.Visible)
                p.ToolStripButton1.PerformClick()
                ScegliCliente(f, "2")
                AggiungiOmbrellone(f)
                Clic(f.msMappaArticoli, 0, 0)
                f._cmdRicercaSpostamento_1.PerformClick()
            End Sub)
        Assert.True(p.IsDisposed)
        Assert.Equal("2|2027-06-28|2027-07-31|1", Valore("select cod_cli||'|'||date(dal)||'|'||date(al)||'|'||posto from tblPrenotazioni inner join tblPrenotazioniPosti using (idpren) where idpren=2"))
    End Sub

    <Fact>
    Public Sub UnGiornoApreUnMeseEIFiltriTengonoOccupatiOLiberi()
        Chiudi(Prenota(#6/29/2027#, #7/2/2027#, 2))
        Esegui("update tblPrenotazioni set bConfermata=0")
        Dim p As frmMappaPrenotazioni = Apri(#6/29/2027#, #6/29/2027#)
        Assert.Equal("29/07/2027", p.dtPeriodo_1.Text)
        Assert.Equal(31, p.msMappa.ColumnCount)
        ' An offer, not confirmed.
        Assert.Equal(Color.Cyan, p.msMappa(0, 1).Style.BackColor)
        p.cmbFiltro.SelectedIndex = 1
        Assert.Equal("2", Celle(p.msMappa))
        p.cmbFiltro.SelectedIndex = 2
        Assert.Equal("1,3", Celle(p.msMappa))
    End Sub

End Class
