' Maintains the list of activities (courses) for the tab selected in nTabSelezionato, backed by
' the tblAttivita table, through a grid plus editing fields. Loading fills the grid and the three
' responsible-person combos. A grid click copies a row into the fields and into idCorrente. The
' toolbar dispatches to new, edit, save, cancel, delete and print. Save and cancel end by
' reloading the grid. bNew and idCorrente together decide whether a save inserts or updates.
Imports ADODB
Imports System.Windows.Forms
Imports fgen

Friend Class frmAttivita
	Inherits System.Windows.Forms.Form
	Dim bNew As Boolean
	Dim idCorrente As String = ""

    ''' <summary>
    ''' Fills the editing fields from rs2 in the same column order the grid uses: 0 id, 1
    ''' description, 2-4 responsible people, 5 price, 6 maximum participants.
    ''' </summary>
    Private Sub caricaAttivitaDaRs()
        idCorrente = rs2.Fields(0).Value
        txtAttivita.Text = rs2.Fields(1).Value
        _cmbResponsabile_1.Text = Nullo(rs2.Fields(2))
        _cmbResponsabile_2.Text = Nullo(rs2.Fields(3))
        _cmbResponsabile_3.Text = Nullo(rs2.Fields(4))
        txtPrezzo.Text = FormattaInEuro(Nullo(rs2.Fields(5)))
        txtMaxPartecipanti.Text = Nullo(rs2.Fields(6))
    End Sub

    ''' <summary>
    ''' The background and grid permissions are applied before the data is loaded, and DoEvents lets
    ''' the form paint once it is shown.
    ''' </summary>
    Private Sub frmAttivita_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmCorrente As Form = Me
        mdlGrafica.impostaSfondo(frmCorrente, "")


        ImpostaPermessiUtenteGriglia(dgvAttivita, False, False, True, True, False, False, True)
        caricaAttivita()
        Me.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Rows are added by position, so dgvAttivita_CellClick reads back the same column indexes; a
    ''' change to the column order must be made in both places.
    ''' </summary>
    Private Sub caricaAttivita()

        VisualizzaFormAttesa(tipoAttesa.Caricamento, "")

        With dgvAttivita
            .Rows.Clear()
            .RowTemplate.Height = 40

            If Not bRsEOF("Select * from tblAttivita where nTab=" & nTabSelezionato & " order by descrizione", False) Then
                Do While Not rs.EOF
                    .Rows.Add(rs.Fields(0).Value, rs.Fields(1).Value, Nullo(rs.Fields(2)), Nullo(rs.Fields(3)), Nullo(rs.Fields(4)), FormattaInEuro(Nullo(rs.Fields(5))), Nullo(rs.Fields(6)))
                    rs.MoveNext()
                Loop

                ' The connection is closed only when the query returned rows.
                chiudiConnessione(False)
            End If

            ' The last column is set to fill after loading, so the grid spans the full width.
            .Columns(.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        VisualizzaInCombo(_cmbResponsabile_1, "Select cod_cli,nome,cognome from tblDipendenti order by nome", "nome", "cognome")
        VisualizzaInCombo(_cmbResponsabile_2, "Select cod_cli,nome,cognome from tblDipendenti order by nome", "nome", "cognome")
        VisualizzaInCombo(_cmbResponsabile_3, "Select cod_cli,nome,cognome from tblDipendenti order by nome", "nome", "cognome")

        ChiudiFormAttesa()

    End Sub

    ''' <summary>
    ''' Dispatch relies on each button's Tag matching one of these strings exactly; a button with
    ''' any other tag does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(eventSender As System.Object, eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Dim tag As Object = Button.Tag
        Select Case tag
            Case "nuovo"
                nuovo()
            Case "modifica"
                modifica()
            Case "salva"
                salva()
            Case "annulla"
                annulla()
            Case "elimina"
                elimina()
            Case "stampa"
                stampa()
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    Private Sub stampa()
        StampaGriglia(dgvAttivita, "LISTA ATTIVITA'", "Gestione: " & strTabSelezionato, True, True, True)
    End Sub

    Private Sub pulisciCampi()
        txtAttivita.Text = ""
        txtPrezzo.Text = ""
        txtMaxPartecipanti.Text = ""
        _cmbResponsabile_1.Text = ""
        _cmbResponsabile_2.Text = ""
        _cmbResponsabile_3.Text = ""
    End Sub

    ''' <summary>
    ''' The grid is disabled so a cell click cannot overwrite idCorrente while a new record is being
    ''' entered.
    ''' </summary>
    Private Sub nuovo()
        dgvAttivita.Enabled = False
        bNew = True
        idCorrente = String.Empty
        pulisciCampi()
    End Sub

    ''' <summary>
    ''' idCorrente keeps the row last clicked; if none was clicked, it is empty and salva inserts
    ''' instead of updating.
    ''' </summary>
    Private Sub modifica()
        dgvAttivita.Enabled = False
        bNew = False
    End Sub


    Private Sub salva()
        Dim Sql As String

        Sql = "Select * from tblAttivita"

        If String.IsNullOrEmpty(txtAttivita.Text) Then
            MessageBox.Show("Inserire una descrizione per il corso / attività.", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An empty idCorrente forces an insert even when bNew is False, so editing with no row
        ' selected creates a new record.
        If bNew Or idCorrente = "" Then
            idCorrente = String.Empty
            'apriconnessione...
            apriConnessione(Sql, False)
            rs.AddNew()
        Else
            'se il record non esiste più...
            If bRsEOF(Sql & " where id=" & idCorrente & " and nTab=" & nTabSelezionato, False) Then
                MsgBox("Attivita non esistente! ", vbCritical + vbOKOnly, "Salvataggio annullato")
                annulla()
                Exit Sub
            Else
                ' txtAttivita.Tag holds the description from the clicked row, so the prompt names
                ' the original value even if the text has been edited.
                If MessageBox.Show("Confermare la modifica dell'attività '" & txtAttivita.Tag & "' ?", "ATTENZIONE!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbNo Then
                    chiudiConnessione(False)
                    Exit Sub
                End If
            End If
        End If

        rs.Fields("descrizione").Value = txtAttivita.Text
        rs.Fields("responsabile1").Value = _cmbResponsabile_1.Text
        rs.Fields("responsabile2").Value = _cmbResponsabile_2.Text
        rs.Fields("responsabile3").Value = _cmbResponsabile_3.Text
        ' Price and maximum participants both go through VuotoNumero.
        rs.Fields("prezzo").Value = VuotoNumero(txtPrezzo.Text)
        rs.Fields("nmax").Value = VuotoNumero(txtMaxPartecipanti.Text)
        ' Stamping ntab ties the record to the current tab, which is what caricaAttivita and
        ' elimina filter on.
        rs.Fields("ntab").Value = nTabSelezionato

        rs.Update()
        chiudiConnessione(False)

        MessageBox.Show("Salvataggio eseguito correttamente!", "ESITO OPERAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Calling annulla after saving re-enables the grid and reloads it, so the saved row
        ' appears.
        annulla()

    End Sub

    ''' <summary>
    ''' idCorrente is left unchanged here; only the fields, bNew and the grid are reset.
    ''' </summary>
    Private Sub annulla()
        'pulisci num, costo e dati dipendente
        dgvAttivita.Enabled = True
        bNew = False
        pulisciCampi()
        caricaAttivita()

    End Sub

    Private Sub elimina()
        'qui eliminiamo il costo selezionato
        If idCorrente <> "" Then
            ' The delete is limited to the current tab, and the grid is reloaded afterwards.
            eseguiQuery("Delete from tblAttivita where id=" & idCorrente & " and nTab=" & nTabSelezionato)
            caricaAttivita()
        End If
    End Sub

    Private Sub txtMaxPartecipanti_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxPartecipanti.KeyPress

        ' NotNumeric may change KeyAscii; a zero result swallows the key, otherwise the possibly
        ' replaced character is written back.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        NotNumeric(KeyAscii, txtMaxPartecipanti, True)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txtPrezzo_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrezzo.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ControllaInserimentoEuro(KeyAscii, txtPrezzo)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The price is checked again when focus leaves, covering text that did not arrive through
    ''' typed keys.
    ''' </summary>
    Private Sub txtPrezzo_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtPrezzo.Leave

        ControllaEuroInserito(txtPrezzo)

    End Sub

    Private Sub dgvAttivita_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAttivita.CellClick
        ' A RowIndex of -1 is the header row, which has no record to load.
        If e.RowIndex = -1 Then Exit Sub

        Dim rigaCorrente As Integer = e.RowIndex

        With dgvAttivita

            idCorrente = .Item(0, rigaCorrente).Value
            txtAttivita.Text = .Item(1, rigaCorrente).Value
            ' The original description is kept in Tag for the confirmation prompt in salva.
            txtAttivita.Tag = .Item(1, rigaCorrente).Value
            _cmbResponsabile_1.Text = .Item(2, rigaCorrente).Value
            _cmbResponsabile_2.Text = .Item(3, rigaCorrente).Value
            _cmbResponsabile_3.Text = .Item(4, rigaCorrente).Value
            txtPrezzo.Text = .Item(5, rigaCorrente).Value
            txtMaxPartecipanti.Text = .Item(6, rigaCorrente).Value

            bNew = False

        End With

    End Sub

End Class
