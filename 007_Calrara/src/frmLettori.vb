' Shows a modal picker of the readers marked open in tblImpostazioni and returns the idfim of the
' one the user picks. Each visualizza overload clears the selection state, fills the grid and then
' shows the dialog. Clicking a row stores its port and direction and looks up idfim by that port.
' Confirm closes with OK only after a row has been clicked, and any other close makes the caller
' get an empty string.
Imports fgen

Public Class frmLettori
    Dim portaScelta As String
    Dim nomeFIMScelto As String
    Dim bDirezioneIngresso As Boolean


    Private Sub frmLettori_Load(sender As Object, e As EventArgs) Handles Me.Load
        impostaSfondo(sender)
    End Sub

    Public Function visualizza() As String
        portaScelta = ""
        nomeFIMScelto = ""
        bDirezioneIngresso = False
        Call CaricaLettoriConnessi()
        If ShowDialog() <> DialogResult.OK Then nomeFIMScelto = ""
        Return nomeFIMScelto
    End Function
    ''' <summary>
    ''' Opens the dialog only when the grid has rows; with none it shows an error and returns the
    ''' empty string set above. bIngresso is assigned only in the branch that shows the dialog.
    ''' </summary>
    Public Function visualizza(ByRef bIngresso As Boolean) As String
        portaScelta = ""
        nomeFIMScelto = ""
        bDirezioneIngresso = False

        Call CaricaLettoriConnessi()
        If msLettori.RowCount > 0 Then
            If ShowDialog() <> DialogResult.OK Then
                portaScelta = ""
                nomeFIMScelto = ""
                bDirezioneIngresso = False
            End If
            bIngresso = bDirezioneIngresso
        Else
            MessageBox.Show("Nessun varco disponibile. Controllare che i dispositivi siano connessi correttamente e che il programma di gestione dei varchi sia attivo.", "NESSUN DISPOSITIVO COLLEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If
        Return nomeFIMScelto
    End Function

    Private Sub CaricaLettoriConnessi()
        Dim sSQL As String
        Dim rsR As New DataSet
        Dim msG As DataGridView
        Dim row As DataGridViewRow

        ' The columns are filled from the query as 0 direction text, 1 name and 2 port, and the
        ' click handler reads them by these positions.
        sSQL = "Select nomeFIM,iif(direzione_in,'Ingresso','Uscita') as direzione,porta_com from tblImpostazioni where bAperto=true"

        With msLettori

            .Rows.Clear()
            If bNotDatasetEof(rsR, sSQL, strConn, msG) Then

                For Each riga As DataRow In rsR.Tables(0).Rows

                    row = New DataGridViewRow
                    row.CreateCells(msLettori)

                    row.Cells(0).Value = riga("direzione").ToString
                    row.Cells(1).Value = riga("nomefim").ToString
                    row.Cells(2).Value = riga("porta_com").ToString
                    row.Tag = riga("porta_com").ToString
                    row.Height = 40

                    .Rows.Add(row)
                Next

                rsR.Clear()
                .Columns.Item(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End If

            ' Clearing the selection leaves the grid with no selected row, so portaScelta stays
            ' empty until a cell is clicked.
            .ClearSelection()
        End With
    End Sub

    Private Sub cmdRicercaAnnulla_Click(sender As Object, e As EventArgs) Handles cmdRicercaAnnulla.Click
        portaScelta = ""
        nomeFIMScelto = ""
        Me.Close()
    End Sub

    Private Sub cmdRicercaConferma_Click(sender As Object, e As EventArgs) Handles cmdRicercaConferma.Click
        ' The user must click a row before confirming; otherwise the dialog stays open.
        If portaScelta = "" Then
            MessageBox.Show("Nessun dispositivo selezionato. Selezionare un dispositivo e riprovare.", "OPERAZIONE ANNULLATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub setFIMScelto()
        Dim sSQL As String
        Dim myDs As New DataSet

        ' Apostrophes in the port are doubled so they stay part of the SQL string literal.
        sSQL = "Select idfim from tblImpostazioni where porta_com='" & Replace(portaScelta, "'", "''") & "'"

        If bNotDatasetEof(myDs, sSQL, strConn) Then
            ' Only the first matching row is used; when nothing matches, nomeFIMScelto keeps its
            ' earlier value.
            nomeFIMScelto = myDs.Tables(0).Rows(0)("idfim").ToString
            myDs.Clear()
        End If
    End Sub

    Private Sub msLettori_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles msLettori.CellClick
        ' A RowIndex of -1 means the header was clicked, which has no reader data.
        If e.RowIndex <> -1 Then
            lblSelezionato.Text = msLettori.Item(1, e.RowIndex).Value
            portaScelta = msLettori.Item(2, e.RowIndex).Value
            ' Direction comes from the displayed text: "Ingresso" gives True, and "Uscita" or
            ' anything else gives False.
            bDirezioneIngresso = IIf(msLettori.Item(0, e.RowIndex).Value = "Ingresso", True, False)
            setFIMScelto()
        End If

    End Sub
End Class
