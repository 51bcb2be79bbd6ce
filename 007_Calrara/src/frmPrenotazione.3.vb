' Manages who occupies each item of a booking, using two grids: a pool of occupants
' (gridOccupanti) and the occupants of the seat row selected in msSelezionePosti
' (gridOccupantiArticolo). Row clicks and the two "all" buttons pass rows to
' SpostaOccupanteSelezionato and SpostaOccupanti, which move people between the grids. Confirming
' writes the names into the current seat cell's Value as a comma list and the customer codes into
' its Tag as "-code;" pairs, after checking the count against the item's max_occupanti.
' CaricaOccupantiArticolo splits those two strings back into grid rows. Changing the booking
' period recalculates days, prices, calendar and the seat grid.
Imports Calrara.generaleDB
Imports Calrara.generaleDB.C
Imports Calrara.mdlCalendario
Imports Calrara.mdlGestioneTariffe
Imports Calrara.mdlGriglie
Imports Calrara.accessoDB.Email
Imports Calrara.mdlGenericFunction
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Calrara.mdlGestioneMovimento
Imports Calrara.mdlGestioneCliente

Partial Friend Class frmPrenotazione
    Inherits System.Windows.Forms.Form

#Region "occupanti"

    Private Sub AggiungiClienteElencoOccupanti(cod As String, nome As String)
        With gridOccupanti
            ' An empty code adds nothing and shows no message.
            If cod = String.Empty Then
                Exit Sub
            End If

            ' Duplicates are found by customer code, not by name, and a duplicate only produces a
            ' warning.
            If Not isPresenteClienteOccupante(gridOccupanti, cod) Then
                AggiungiRigaClienteOccupante(gridOccupanti, cod, nome)
            Else
                MessageBox.Show("Cliente già inserito in lista.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub

    Private Sub ConfermaOccupantiArticolo()
        Dim nMaxOccupanti As UInt32 = 0
        Dim id As UInt32 = 0
        Dim s As String

        ' Column 6 of the current seat row holds the item id; a non-numeric value shows an error
        ' and leaves the cell unchanged.
        If UInt32.TryParse(msSelezionePosti.CurrentRow.Cells(6).Value, id) Then

            s = "SELECT max_occupanti FROM tblArticoliPrenotazione WHERE tblArticoliPrenotazione.nTab=" & nTabSelezionato & " and idaccessorio=" & id

            If Not bRsEOF(s) Then

                If UInt32.TryParse(rs.Fields("max_occupanti").Value, nMaxOccupanti) Then
                    With gridOccupantiArticolo
                        ' A count equal to the maximum is accepted: with max_occupanti 3, three
                        ' rows pass, while four rows show the warning and keep the cell's previous
                        ' content.
                        If gridOccupantiArticolo.Rows.Count <= nMaxOccupanti Then
                            'elimino celle precedentemente inserite
                            msSelezionePosti.CurrentCell.Value = ""
                            msSelezionePosti.CurrentCell.Tag = ""

                            ' The cell has already been cleared, so confirming an empty grid
                            ' removes all occupants from the seat.
                            If gridOccupantiArticolo.RowCount = 0 Then
                                Exit Sub
                            End If

                            For Each rg As DataGridViewRow In gridOccupantiArticolo.Rows
                                ' Example: rows "Rossi" (Tag 12) and "Bianchi" (Tag 7) build Value
                                ' "Rossi, Bianchi, " and Tag "-12;-7;".
                                msSelezionePosti.CurrentCell.Value &= rg.Cells(0).Value & ", "
                                msSelezionePosti.CurrentCell.Tag &= "-" & rg.Tag & ";"
                            Next
                            ' The Tag keeps its trailing ";", so splitting it later yields one
                            ' extra empty element.
                            msSelezionePosti.CurrentCell.Value = getStringaSenzaFinale(msSelezionePosti.CurrentCell.Value, 2)

                        Else
                            MsgBox("Numero di persone selezionate (" & gridOccupantiArticolo.Rows.Count & ") maggiore del numero di occupanti massimo (" & nMaxOccupanti & ")", MsgBoxStyle.Exclamation, "Attenzione")
                        End If
                    End With
                Else
                    MsgBox("Errore estrazione numero massimo di persone occupanti nell'articolo selezionato.", MsgBoxStyle.Critical, "Errore")
                End If
            Else
                MsgBox("Articolo selezionato non trovato nel database.", MsgBoxStyle.Critical, "Errore")
            End If

        Else
            MsgBox("Errore estrazione id articolo selezionato.", MsgBoxStyle.Critical, "Errore")
        End If

    End Sub

    Private Sub CaricaOccupantiArticolo(ByRef grid As DataGridView, nR As Integer, bRidisegnaGriglia As Boolean)
        With grid
            If bRidisegnaGriglia Then
                DisegnaGrigliaOccupanti(gridOccupantiArticolo, "Elenco occupanti")
            End If

            If msSelezionePosti(8, nR).Value Is Nothing OrElse msSelezionePosti(8, nR).Value.ToString = "" Then
                Exit Sub
            End If
            'inserisco i dati dell'occupante
            Dim cFields() As String = msSelezionePosti(8, nR).Value.ToString.Split(",")
            ' For Tag "-12;-7;" this gives "-12", "-7" and "", one more element than cFields; the
            ' loop runs over cFields, so the trailing empty one is never read.
            Dim cTag() As String = msSelezionePosti(8, nR).Tag.ToString.Split(";")

            Dim idx As Integer = 0
            For I As Integer = 0 To cFields.Length - 1
                ' Removing the dash and trimming recovers the bare code, which is what
                ' isPresenteClienteOccupante compares, so people already in the grid are not added
                ' twice.
                If Not isPresenteClienteOccupante(grid, cTag(I).Replace("-", "").Trim) Then
                    idx = .Rows.Add
                    .Rows(idx).Cells(0).Value = cFields(I).Trim
                    .Rows(idx).Tag = cTag(I).Replace("-", "").Trim
                End If
            Next

            ' Rows are ordered by the name column.
            .Sort(.Columns(0), ListSortDirection.Ascending)
            .ClearSelection()
        End With
    End Sub

#End Region

    Private Sub btnAggiungiTutti_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiungiTutti.Click
        SpostaOccupanti(gridOccupanti, gridOccupantiArticolo)
    End Sub

    Private Sub btnRimuoviTutti_Click(sender As System.Object, e As System.EventArgs) Handles btnRimuoviTutti.Click
        SpostaOccupanti(gridOccupantiArticolo, gridOccupanti)
    End Sub

    Private Sub gridOccupanti_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridOccupanti.CellClick
        ' Clicks on the header row (index -1) are ignored.
        If e.RowIndex = -1 Then Exit Sub
        ClickOccupanti(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub gridOccupantiArticolo_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridOccupantiArticolo.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ClickOccupantiArticolo(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub ClickOccupanti(nR As Integer, nC As Integer)
        ' The pool row is removed only when the move reports success.
        If SpostaOccupanteSelezionato(gridOccupanti.Rows(nR), gridOccupantiArticolo) Then
            gridOccupanti.Rows.RemoveAt(nR)
        End If
    End Sub

    Private Sub ClickOccupantiArticolo(nR As Integer, nC As Integer)
        ' Here the row is removed whatever the move returns.
        SpostaOccupanteSelezionato(gridOccupantiArticolo.Rows(nR), gridOccupanti)
        gridOccupantiArticolo.Rows.RemoveAt(nR)
    End Sub

    Private Sub btnAggiungiOccupante_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiungiOccupante.Click
        ' An empty result means no customer was chosen. Otherwise the code is converted with CInt
        ' to look up the name.
        Dim id As String = frmRicercaCliente.visualizza("")

        If id <> "" Then
            AggiungiClienteElencoOccupanti(id, getNominativoCliente(CInt(id), Nothing))
        End If
    End Sub

    Private Sub frmPrenotazione_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The search button inside the embedded customer search control is wired to cmbNome_Click
        ' when the form loads.
        AddHandler ObjCercaCliente1.btnCerca.Click, AddressOf cmbNome_Click
    End Sub

    Private Sub btnRicercaCambioPeriodo_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaCambioPeriodo.Click
        With frmCambioPeriodo
            .Visualizza(dtPren_0.Text, dtPren_1.Text, "", "", True)

            ' A new booking (id 0) is calculated through arrGiorni, and an existing one through
            ' its id.
            If idprenotazione = 0 Then
                calcolaPeriodoPrenotazione(
                    dtPren_0.Text,
                    dtPren_1.Text,
                    lblBassa,
                    lblMedia,
                    lblAlta,
                    lblTotGiorni,
                    arrGiorni
                )
            Else
                calcolaPeriodoPrenotazione(
                    dtPren_0.Text,
                    dtPren_1.Text,
                    lblBassa,
                    lblMedia,
                    lblAlta,
                    lblTotGiorni,
                    idprenotazione
                )
            End If

            AggiornaPrezzi()
            ' The day calendar is rebuilt only outside the loading phase.
            If Not bCaricamento Then
                InizializzaCalendarioGiorni(True)
            End If
            AggiornaConteggioDescrizione()

            ' The seat grid is redrawn after prices and counts are updated, and the selections are
            ' then reapplied.
            DisegnaGrigliaSelezionePosti(msSelezionePosti, 0)
            AggiornaSelezioni()
        End With
    End Sub

End Class
