' Lets the user pick one open gate reader from a grid and returns the idfim of its settings row.
' visualizza resets the selection, fills msLettori from tblImpostazioni rows with bAperto true,
' and shows the form modally. A row click records the port, the direction and the idfim, and
' Confirm closes with OK only once a port is set. Any other way of closing yields an empty string.
Imports fgen.mdlGrafica

Public Class frmLettori

    Dim portaScelta As String
    Dim nomeFIMScelto As String
    Dim bDirezioneIngresso As Boolean

    Private Sub frmLettori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)

    End Sub

    Public Function visualizza() As String

        ' Reset so that a selection left from an earlier showing of this instance cannot leak into
        ' the result.
        portaScelta = "" : nomeFIMScelto = "" : bDirezioneIngresso = False
        CaricaLettoriConnessi()
        If Me.ShowDialog() <> DialogResult.OK Then nomeFIMScelto = ""
        visualizza = nomeFIMScelto
    End Function

    Public Function visualizza(ByRef bIngresso As Boolean) As String

        portaScelta = "" : nomeFIMScelto = "" : bDirezioneIngresso = False
        CaricaLettoriConnessi()

        ' With no open readers the dialog is never shown: the message appears, an empty string is
        ' returned and bIngresso is left unchanged.
        If (msLettori.RowCount > 0) Then
            If Me.ShowDialog() <> DialogResult.OK Then
                portaScelta = ""
                nomeFIMScelto = ""
                bDirezioneIngresso = False
            End If
            bIngresso = bDirezioneIngresso
        Else
            MessageBox.Show("Nessun varco disponibile. Controllare che i dispositivi siano connessi correttamente e che il programma di gestione dei varchi sia attivo.", "NESSUN DISPOSITIVO COLLEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

        visualizza = nomeFIMScelto
    End Function

    Private Sub CaricaLettoriConnessi()

        Dim strSQL As String
        ' direzione_in becomes the text 'Ingresso' or 'Uscita', which the cell click compares to
        ' set bDirezioneIngresso.
        strSQL = "Select nomeFIM,iif(direzione_in,'Ingresso','Uscita') as direzione,porta_com from tblImpostazioni where bAperto=true"
        With msLettori
            .Rows.Clear()
            If (bRsEOF(strSQL, False) = False) Then

                Dim riga As DataGridViewRow
                Do While (rs.EOF = False)
                    riga = New DataGridViewRow
                    riga.CreateCells(msLettori)
                    ' The cell order differs from the query: cell 0 is the direction, cell 1 the
                    ' reader name and cell 2 the port, and msLettori_CellClick relies on this
                    ' order.
                    riga.Cells(0).Value = rs.Fields(1).Value
                    riga.Cells(1).Value = rs.Fields(0).Value
                    riga.Cells(2).Value = rs.Fields(2).Value
                    riga.Tag = rs.Fields("porta_com").Value
                    riga.Height = 40
                    .Rows.Add(riga)
                    rs.MoveNext()
                Loop
                .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                chiudiConnessione(False)
            End If
            ' No row appears chosen until a real click sets portaScelta.
            .ClearSelection()
        End With
    End Sub

    Private Sub cmdRicercaAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRicercaAnnulla.Click
        portaScelta = ""
        nomeFIMScelto = ""
        Me.Close()
    End Sub

    Private Sub cmdRicercaConferma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRicercaConferma.Click
        ' A selection is judged only by portaScelta, which is filled by a cell click.
        If portaScelta = "" Then
            MessageBox.Show("Nessun dispositivo selezionato. Selezionare un dispositivo e riprovare.", "OPERAZIONE ANNULLATA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub setFIMScelto()
        Dim strSQL As String
        ' Quotes are doubled so that a port containing an apostrophe stays a valid SQL literal.
        strSQL = "Select idfim from tblImpostazioni where porta_com='" & portaScelta.Replace("'", "''") & "'"
        If (bRsEOF(strSQL, False) = False) Then
            ' If no row matches the port, nomeFIMScelto keeps its previous value.
            nomeFIMScelto = rs.Fields("idfim").Value
            chiudiConnessione(False)
        End If

    End Sub

    Private Sub msLettori_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msLettori.CellClick
        ' Clicks on the column header report row -1 and are ignored.
        If (e.RowIndex = -1) Then
            Exit Sub
        End If
        lblSelezionato.Text = msLettori.Item(1, e.RowIndex).Value
        portaScelta = msLettori.Item(2, e.RowIndex).Value
        bDirezioneIngresso = IIf(msLettori.Item(0, e.RowIndex).Value = "Ingresso", True, False)
        setFIMScelto()
    End Sub


End Class
