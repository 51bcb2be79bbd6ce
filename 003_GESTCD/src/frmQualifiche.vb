' Lets the user browse and edit the rows of tblQualifica, each an id plus a description. A grid
' lists every row, the arrow buttons step through ids, and the toolbar drives new, edit, save,
' cancel and delete. The bNew flag is shared state: nuovo, modifica and selection set it, and
' salva reads it to choose between inserting and updating. nuovo and modifica lock the grid and
' arrows, and only annulla, which salva also calls, unlocks them and reloads the grid.
Option Strict Off
Option Explicit On

Imports fgen
Imports fgen.mdlGrafica

Friend Class frmQualifiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only between nuovo and the next save, cancel or selection; salva then appends a row
    ''' instead of updating the row whose id is in txtCodice.
    ''' </summary>
    Private bNew As Boolean

    Private Sub frmQualifiche_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        impostaSfondo(Me)
        caricaQualifiche()
        Show()
    End Sub

    ''' <summary>
    ''' The id is loaded only when it is non-empty, and the String is converted implicitly to
    ''' getQualifica's Short under Option Strict Off, so "7" looks up id 7.
    ''' </summary>
    Public Sub visualizza(Optional ByVal id As String = "")
        If Not String.IsNullOrEmpty(id) Then getQualifica(id)

        Show()
    End Sub

    ''' <summary>
    ''' Clears and redefines the two columns on every call, then fills one grid row from the first
    ''' two fields of each record, ordered by description.
    ''' </summary>
    Private Sub caricaQualifiche()
        Dim rLst As ListViewItem = Nothing
        With lstQualifiche
            .Rows.Clear()
            .ColumnCount = 2
            .Columns(0).HeaderText = "Codice"
            .Columns(1).HeaderText = "Qualifica"

            If Not bRsEOF("Select * from tblQualifica order by descrizione", False) Then
                Do While Not rs.EOF
                    .Rows.Add(rs.Fields(0).Value, rs.Fields(1).Value)

                    rs.MoveNext()
                Loop
                chiudiConnessione(False)
            End If

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
    End Sub

    ''' <summary>
    ''' Both arrows share this handler; _freccia_0 steps back and the other steps forward.
    ''' </summary>
    Private Sub freccia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _freccia_1.Click, _freccia_0.Click
        If eventSender.Equals(_freccia_0) Then
            cmdClientePrec_Click()
        Else
            cmdClienteSucc_Click()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous id, so code "5" asks for id 4. Empty or non-numeric text starts at 1,
    ''' and a missing id leaves the fields as they were.
    ''' </summary>
    Private Sub cmdClientePrec_Click()
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then
            getQualifica(CShort(CInt(txtCodice.Text) - 1))
        Else
            getQualifica(CShort(1))
        End If
    End Sub

    Private Sub cmdClienteSucc_Click()
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then
            getQualifica(CShort(CInt(txtCodice.Text) + 1))
        Else
            getQualifica(CShort(1))
        End If
    End Sub

    ''' <summary>
    ''' Fills code and description from the first matching record and clears bNew; when no record
    ''' matches, nothing on the form changes.
    ''' </summary>
    Private Sub getQualifica(ByRef id As Short)
        If Not bRsEOF("Select * from tblQualifica where id=" & id & " order by descrizione", False) Then
            txtCodice.Text = rs.Fields(0).Value
            cmbQualifica.Text = rs.Fields(1).Value
            chiudiConnessione(False)
            bNew = False
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string, and a Tag matching no case does nothing.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
        Dim Button As ToolStripItem = eventSender
        Select Case Button.Tag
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
            Case "chiudi"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Looks up a typed code only while the grid is enabled, that is, outside new or edit mode, so
    ''' an edit in progress is not overwritten.
    ''' </summary>
    Private Sub txtcodice_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCodice.Leave
        If txtCodice.Text <> "" And IsNumeric(txtCodice.Text) Then
            If lstQualifiche.Enabled Then getQualifica(CShort(CInt(txtCodice.Text)))
        Else
            cmbQualifica.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Proposes max(id)+1 as the new code: a maximum of 12 gives "13", and a null maximum or no
    ''' result gives "1".
    ''' </summary>
    Private Sub nuovo()
        lstQualifiche.Enabled = False
        _freccia_0.Enabled = False
        _freccia_1.Enabled = False

        bNew = True

        If Not bRsEOF("Select max(id) from tblQualifica", False) Then
            If IsDBNull(rs.Fields(0)) Then
                txtCodice.Text = "1"
            Else
                txtCodice.Text = VuotoNumero(Nullo(rs.Fields(0))) + 1
            End If
        Else
            txtCodice.Text = "1"
        End If

        cmbQualifica.Text = ""
    End Sub

    Private Sub modifica()
        lstQualifiche.Enabled = False
        _freccia_0.Enabled = False
        _freccia_1.Enabled = False

        bNew = False
    End Sub

    ''' <summary>
    ''' A description is required in both modes, and leaving the box empty aborts before any query.
    ''' </summary>
    Private Sub salva()
        If cmbQualifica.Text = "" Then
            MessageBox.Show("Inserire la descrizione della qualifica", "NESSUNA DESCRIZIONE INSERITA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            Dim sSQL As String = "Select * from tblQualifica"

            ' The id is computed again from max(id) at save time, so the value shown by nuovo is
            ' replaced.
            If bNew Then
                If Not bRsEOF("Select max(id) from tblQualifica", False) Then
                    txtCodice.Text = CInt(VuotoNumero(Nullo(rs.Fields(0)))) + 1
                Else
                    txtCodice.Text = 1
                End If
                apriConnessione(sSQL, False)
                rs.AddNew()
            Else
                If txtCodice.Text = "" OrElse Not IsNumeric(txtCodice.Text) Then
                    MessageBox.Show("Selezionare una qualifica", "NESSUNA QUALIFICA SELEZIONATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' The update path needs this query to leave rs on the row being changed; if the id
                ' is missing, the edit is cancelled.
                If bRsEOF(sSQL & " where id=" & CLng(txtCodice.Text), False) Then
                    MessageBox.Show("Qualifica non esistente! ", "Salvataggio annullato", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    annulla()
                    Exit Sub
                End If
            End If

            ' Both paths write through rs: a new row after AddNew, or the selected existing row.
            rs.Fields(0).Value = CShort(txtCodice.Text)
            rs.Fields(1).Value = cmbQualifica.Text

            rs.Update()
            chiudiConnessione(False)

            annulla()
        End If
    End Sub

    ''' <summary>
    ''' Unlocks navigation, leaves new mode, empties both fields and reloads the grid, ending any
    ''' edit.
    ''' </summary>
    Private Sub annulla()
        lstQualifiche.Enabled = True
        _freccia_0.Enabled = True
        _freccia_1.Enabled = True

        bNew = False

        txtCodice.Text = ""
        cmbQualifica.Text = ""

        caricaQualifiche()
    End Sub

    ''' <summary>
    ''' Deletes by the code in the text box without asking, then reloads the grid but leaves both
    ''' fields filled.
    ''' </summary>
    Private Sub elimina()
        If txtCodice.Text <> "" AndAlso IsNumeric(txtCodice.Text) Then
            eseguiQuery("Delete from tblQualifica where id=" & CLng(txtCodice.Text))
            caricaQualifiche()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the header row (index -1) are ignored; otherwise the clicked row's values are
    ''' copied into the fields, ready for modifica or elimina.
    ''' </summary>
    Private Sub lstQualifiche_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lstQualifiche.CellClick
        If e.RowIndex = -1 Then
            Return
        End If
        txtCodice.Text = CStr(lstQualifiche(0, e.RowIndex).Value)
        cmbQualifica.Text = CStr(lstQualifiche(1, e.RowIndex).Value)
        bNew = False
    End Sub
End Class
