' Lets the user configure which entry/exit rules apply to a user, edit the messages and parameters
' of a single rule, or edit a personal message. visualizza is the entry point. It stores the user
' id, description and message id in form fields, then opens either rule mode (tab 0, with the rule
' list and combo defaults loaded) or message mode (tab 2), and shows the form modally. In rule
' mode, CaricaDatiRegola loads the rule named by strIDRegola into tab 1 and shows that rule's
' parameter panel. SalvaDatiRegola writes the rule back and returns to tab 0. Confirming the form
' replaces the user's rule assignments with the checked items.
Imports fgen

Partial Public Class frmFiltriIngresso
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblStrutturaScalare As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' Refilled by SelezionaCategoriaScalare each time a grid row is chosen. Its items use the form
    ''' "[id] descrizione" so they can be compared directly with the text kept in grid column 2.
    ''' </summary>
    Friend WithEvents cmbCategorieScalare As System.Windows.Forms.ComboBox
    Friend WithEvents chkSecondoIngressoScalare As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Grid column 0 is this check column, column 1 holds the application name and column 2 holds
    ''' the chosen category text. The code addresses them by these indexes, so their order must not
    ''' change.
    ''' </summary>
    Friend WithEvents colChkScalare As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTextScalare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextCategoriaScalare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label

    Private Sub frmFiltriIngresso_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Width = 800
        Me.Height = 500
        impostaSfondo(Me, "")
    End Sub

    ''' <summary>
    ''' An empty idut means global rule editing rather than rules for one user. bMessaggioPersonale
    ''' switches to message mode, and an empty idmessaggio there means a new message.
    ''' </summary>
    Public Sub visualizza(ByVal idut As String, ByVal strDescr As String, Optional ByVal bMessaggioPersonale As Boolean = False, Optional ByVal idmessaggio As String = "")
        idUtente = idut
        strDescrizioneUtente = strDescr
        bModifica = False

        lblNomeUtente.Text = strDescrizioneUtente
        idcomunicazione = idmessaggio

        If bMessaggioPersonale = False Then
            Me.Text = "Configurazione regole per l'ingresso/uscita"

            ' With no user, the cancel button is moved onto the confirm button's position, brought
            ' to front and renamed, so it covers confirm. The form can then only be closed, and
            ' salvaFiltri is never reached.
            If idUtente <> "" Then
                lblIntestazione.Text = "Impostazione regole per l'utente:"
            Else
                lblIntestazione.Text = "Modifica regole per l'ingresso / uscita"
                cmdRicercaAnnulla.Location = cmdRicercaConferma.Location
                cmdRicercaAnnulla.BringToFront()
                cmdRicercaAnnulla.Text = "Chiudi"
                chkSelezionaTutte.Visible = False
            End If

            ' caricaFiltri reads idUtente, so it must run after the field is assigned above.
            inizializzaForm(0)
            caricaFiltri()
            caricaDefaultParametri()
            MostraTab(0)
        Else
            inizializzaForm(2)
            If idcomunicazione = "" Then
                Me.Text = "Nuovo messaggio"
            Else
                Me.Text = "Modifica messaggio"
                CaricaDatiMessaggio()
            End If
            lblIntestazione.Text = "Impostazione per il cliente:"
            MostraTab(2)
        End If


        ' ShowDialog blocks, so visualizza returns only after the form has been closed.
        Me.ShowDialog()
    End Sub

    Private Sub inizializzaForm(ByVal nPage As Integer)
        ' Only page 2 resets its controls; pages 0 and 1 currently have nothing to reset.
        Select Case nPage
            Case 0
            Case 1
            Case 2
                txtMessaggioPersonale.Text = ""
                chkIngressoPersonale.Checked = False
                chkUscitaPersonale.Checked = False
                chkAudioPersonale.Checked = False
                chkVideoPersonale.Checked = False
                chkPrivatoPersonale.Checked = False
        End Select
    End Sub

    Private Sub caricaDefaultParametri()
        cmbMargineIngresso.Items.Clear()
        cmbMargineUscita.Items.Clear()
        cmbCountDownScadenza.Items.Clear()

        Dim i As Integer
        ' Margin combos get 1 to 60, while the minute combos get i - 1, which is 0 to 59. Hours
        ' below run 0 to 23 and the countdown runs 1 to 30.
        For i = 1 To 60
            cmbMargineIngresso.Items.Add(i)
            cmbMargineUscita.Items.Add(i)
            cmbComunicazioneDaM.Items.Add(i - 1)
            cmbComunicazioneAM.Items.Add(i - 1)
        Next
        For i = 0 To 23
            cmbComunicazioneDaH.Items.Add(i)
            cmbComunicazioneAH.Items.Add(i)
        Next
        For i = 1 To 30
            cmbCountDownScadenza.Items.Add(i)
        Next

        ' Each item shows a readable label in Text and keeps the field key in Tag, so code that
        ' reads the selection can use the key instead of the label.
        With lstCampiDatiMancanti
            .Items.Clear()
            Dim lvi As New ListViewItem
            lvi.Text = "Telefono"
            lvi.Tag = "telefono"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Cellulare"
            lvi.Tag = "cellulare"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Fax"
            lvi.Tag = "fax"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Foto"
            lvi.Tag = "foto"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Indirizzo"
            lvi.Tag = "indirizzo"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Città"
            lvi.Tag = "citta"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Provincia"
            lvi.Tag = "provincia"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "CAP"
            lvi.Tag = "cap"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "E-mail"
            lvi.Tag = "email"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Codice fiscale"
            lvi.Tag = "codfis"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Partita IVA"
            lvi.Tag = "piva"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "N° Documento"
            lvi.Tag = "ndoc"
            .Items.Add(lvi)
            lvi = New ListViewItem
            lvi.Text = "Codice impronta"
            lvi.Tag = "idtemplate"
            .Items.Add(lvi)
        End With

        ' Builds one row per installed application, ordered by nTab. Each row starts unchecked and
        ' keeps its nTab in Tag. SelezionaCategoriaScalare and CaricaSelezioniCategoriaScalare
        ' both find a row's application through that Tag.
        With dgvCategoriaScalare
            ' Layout is suspended while rows are added, so the grid is not re-laid out once per
            ' row.
            .SuspendLayout()
            .Rows.Clear()
            Dim row As DataGridViewRow

            apriConn()
            Dim sSQL As String = "SELECT * FROM tblApplicazioni WHERE bInstallato=true ORDER BY nTab"
            If Not bRsEOF(sSQL, False) Then
                Do While Not rs.EOF
                    row = New DataGridViewRow
                    row.CreateCells(dgvCategoriaScalare)
                    row.Cells(0).Value = False
                    row.Cells(1).Value = rs.Fields("applicazione").Value
                    row.Tag = rs.Fields("nTab").Value
                    .Rows.Add(row)
                    rs.MoveNext()
                Loop
            End If
            chiudiConn()
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' nC is the clicked column and nR the row. The method fills the category combo with the
    ''' categories of the row's nTab, preselects the one already stored in column 2, and toggles the
    ''' check when column 0 was clicked.
    ''' </summary>
    Private Sub SelezionaCategoriaScalare(ByVal nC As Integer, ByVal nR As Integer)
        With dgvCategoriaScalare
            Dim nTab As Integer = CInt(.Rows(nR).Tag)
            Dim strStruttura As String = CStr(.Item(1, nR).Value)
            Dim strCategoria As String = CStr(.Item(2, nR).Value)
            Dim nSelezionato As Integer = -1
            Dim strVoce As String = ""
            Dim sSQL As String = "Select * from tblCategorieArticoli where nTab=[ID] order by descrizione"

            cmbCategorieScalare.Items.Clear()
            ' A leading blank item lets the user pick "no category".
            cmbCategorieScalare.Items.Add("")
            lblStrutturaScalare.Text = strStruttura

            If Not bRsEOF(sSQL.Replace("[ID]", CStr(nTab)), False) Then
                Do While Not rs.EOF
                    strVoce = "[" & rs.Fields("id").Value & "] " & rs.Fields("descrizione").Value
                    cmbCategorieScalare.Items.Add(strVoce)
                    ' For example, if column 2 holds "[5] Bevande" and the query returns id 5 with
                    ' descrizione "Bevande", the matching item was just added, so its index is
                    ' Count - 1. If nothing matches, nSelezionato stays -1 and the combo shows no
                    ' selection.
                    If strCategoria = strVoce Then nSelezionato = cmbCategorieScalare.Items.Count - 1
                    rs.MoveNext()
                Loop
            End If

            cmbCategorieScalare.SelectedIndex = nSelezionato
            ' The check is flipped by code only for a click on column 0; clicks on other columns
            ' just load the combo.
            If nC = 0 Then .Item(0, nR).Value = Not .Item(0, nR).Value
        End With
    End Sub

    Private Sub caricaFiltri()
        ' The query turns the block flag into "X" or an empty string for display. Later code reads
        ' each item's Tag as the rule id when building SQL.
        VisualizzaElenco(lstFiltriUtente, "SELECT Iif(tblRegole.bBloccaSeNegativo,'X','') AS bBloccaSeNegativo, tblRegole.idregola, tblRegole.descrizione, tblRegole.funz_controllo, tblRegole.pan_parametri, tblRegole.bSoloMessaggio from tblRegole order by descrizione", "descrizione", "bBloccaSeNegativo", "", "idregola", False)

        If idUtente <> "" Then
            ' The WHERE on idutente keeps only joined rows that belong to this user. An item is
            ' therefore checked exactly when a tblRegoleUtenti row exists for that user and rule.
            Dim sSQL As String = "SELECT tblRegole.*, tblRegoleUtenti.*  FROM tblRegole LEFT JOIN tblRegoleUtenti ON tblRegole.idregola = tblRegoleUtenti.idregola  WHERE "
            apriConn()
            For i As Integer = 0 To lstFiltriUtente.Items.Count - 1
                ' One query runs per list item. For example, with three rules of which only rule 2
                ' is assigned, only item 2 ends up checked.
                lstFiltriUtente.Items(i).Checked = Not bRsEOF(sSQL & "idutente=" & idUtente & " and tblRegole.idregola=" & CStr(lstFiltriUtente.Items(i).Tag), False)
            Next
            chiudiConn()
        Else
            ' Without a user there is nothing to assign, so checkboxes are hidden and the list is
            ' only shown.
            lstFiltriUtente.CheckBoxes = False
        End If
    End Sub

    Private Sub salvaFiltri()
        apriConn()
        ' All of the user's assignments are deleted first and the checked items are inserted
        ' again. This is how unchecking an item removes its assignment.
        eseguiQuery("DELETE FROM tblRegoleUtenti WHERE idutente=" & idUtente)

        Dim sSQL As String = ""
        For i As Integer = 0 To lstFiltriUtente.CheckedItems.Count - 1
            ' Each checked rule is stored enabled and with an empty value.
            sSQL = "INSERT INTO tblRegoleUtenti (idutente,idregola,bAbilitato,valore) VALUES (" & idUtente & "," & CStr(lstFiltriUtente.CheckedItems(i).Tag) & ",true,'');"
            eseguiQuery(sSQL)
        Next
        chiudiConn()

        MessageBox.Show("Salvataggio regole effettuato correttamente", "OPERAZIONE EFFETTUATA", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' The rules are already saved at this point. Only the rebuild of the entry list depends on
        ' the Yes answer.
        If MessageBox.Show("Attenzione! La lista degli ingressi verrà ricreata confermando tutti gli eventuali cambiamenti effettuati." & vbCrLf & "Confermare l'operazione?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            AggiornaIngressi()
            MessageBox.Show("Lista creata correttamente!", "OPERAZIONE ESEGUITA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#Region " GESTIONE FILTRI INGRESSO  SULL'UTENTE "

    'Pulsante ANNULLA/CHIUDI
    Private Sub cmdRicercaAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaAnnulla.Click
        Me.Close()
        Me.Dispose()
    End Sub

    'Pulsante CONFERMA
    Private Sub cmdRicercaConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRicercaConferma.Click
        'salvo valori
        If idUtente <> "" Then
            ' Saving happens only when a user is set; otherwise confirm just closes the form.
            salvaFiltri()
        End If
        Me.Close()
        Me.Dispose()
    End Sub

#End Region

#Region " GESTIONE PAN_SINTESI "

    Private Sub cmdAnteprimaPositivo_Click(sender As Object, e As EventArgs) Handles cmdAnteprimaPositivo.Click
        AnteprimaMessaggio(txtMessaggioPositivo.Text)
    End Sub

    Private Sub cmdAnteprimaNegativo_Click(sender As Object, e As EventArgs) Handles cmdAnteprimaNegativo.Click
        AnteprimaMessaggio(txtMessaggioNegativo.Text)
    End Sub

    Private Sub cmdSceltaModifica_Click(sender As Object, e As EventArgs) Handles cmdSceltaModifica.Click
        ' Nothing is loaded until a rule id has been set.
        If strIDRegola <> "" Then
            CaricaDatiRegola()
        End If
    End Sub
    Private Sub cmdSceltaAnnullaModificaRegola_Click(sender As Object, e As EventArgs) Handles cmdSceltaAnnullaModificaRegola.Click
        MostraTab(0)
        ' Hides the parameter panel that CaricaDatiRegola made visible, looked up by its stored
        ' name.
        If Not strPanRegolaSelezionata Is Nothing Then tabParametri.Controls.Item(strPanRegolaSelezionata).Visible = False
        panBloccaNegativo.Visible = False
    End Sub
    Private Sub cmdSceltaConfermaModificaRegola_Click(sender As Object, e As EventArgs) Handles cmdSceltaConfermaModificaRegola.Click
        SalvaDatiRegola()
        If Not strPanRegolaSelezionata Is Nothing Then tabParametri.Controls.Item(strPanRegolaSelezionata).Visible = False
        panBloccaNegativo.Visible = False
    End Sub

    ''' <summary>
    ''' tblRegoleNote holds the messages of a rule, and bPositivo tells which set of controls each
    ''' row is written from. The method relies on CaricaDatiRegola having run first, since it reuses
    ''' strIDRegola and strDescrRegola. If the rule has no note rows, nothing is saved, but the form
    ''' still returns to tab 0.
    ''' </summary>
    Private Sub SalvaDatiRegola()
        Dim sSQL As String
        sSQL = "Select * from tblRegoleNote where idregola=" & strIDRegola

        If Not bRsEOF(sSQL, False) Then
            Do While Not rs.EOF
                If rs.Fields("bPositivo").Value Then
                    rs.Fields("descrizione").Value = txtMessaggioPositivo.Text
                    rs.Fields("bAttiva").Value = chkMessaggioPositivo.Checked
                    rs.Fields("bAudio").Value = chkAudioPositivo.Checked
                    rs.Fields("bVideo").Value = chkVideoPositivo.Checked
                    rs.Fields("bIngresso").Value = chkIngressoPositivo.Checked
                    rs.Fields("bUscita").Value = chkUscitaPositivo.Checked
                    rs.Fields("bPrivato").Value = chkPrivatoPositivo.Checked
                Else
                    rs.Fields("descrizione").Value = txtMessaggioNegativo.Text
                    rs.Fields("bAttiva").Value = chkMessaggioNegativo.Checked
                    rs.Fields("bAudio").Value = chkAudioNegativo.Checked
                    rs.Fields("bVideo").Value = chkVideoNegativo.Checked
                    rs.Fields("bIngresso").Value = chkIngressoNegativo.Checked
                    rs.Fields("bUscita").Value = chkUscitaNegativo.Checked
                    rs.Fields("bPrivato").Value = chkPrivatoNegativo.Checked
                End If
                rs.Update()
                rs.MoveNext()
            Loop
            rs.Close()

            ' strDescrRegola holds the funz_controllo value read in CaricaDatiRegola, so
            ' parameters go back under the same key they were loaded from.
            setParametriDaConfigurazione(strDescrRegola)

            ' The panel is visible only for rules that are not message-only, so the block flag is
            ' written only for those rules.
            If panBloccaNegativo.Visible = True Then
                ' The Boolean is concatenated into the SQL text as its string form, for example
                ' "True".
                sSQL = "UPDATE tblRegole  SET bBloccaSeNegativo=" & chkBloccaNegativo.Checked & " WHERE idregola=" & strIDRegola
                eseguiQuery(sSQL)
            End If

            chiudiConnessione(False)
            MessageBox.Show("Regola modificata correttamente!", "OPERAZIONE EFFETTUATA", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloading the list refreshes the "X" column after the block flag changes.
            caricaFiltri()
        End If
        MostraTab(0)
    End Sub

    ''' <summary>
    ''' The method runs two lookups. The first copies the positive and negative messages into their
    ''' controls. The second reads the rule itself to decide which parameter panel and block option
    ''' to show. It always ends on tab 1.
    ''' </summary>
    Private Sub CaricaDatiRegola()
        Dim sSQL As String

        sSQL = "Select * from tblRegoleNote where idregola=" & strIDRegola
        If Not bRsEOF(sSQL, True) Then
            Do While Not rs2.EOF
                If rs2.Fields("bPositivo").Value Then
                    chkMessaggioPositivo.Checked = rs2.Fields("bAttiva").Value
                    txtMessaggioPositivo.Text = Nullo(rs2.Fields("descrizione"))
                    chkAudioPositivo.Checked = rs2.Fields("bAudio").Value
                    chkVideoPositivo.Checked = rs2.Fields("bVideo").Value
                    chkIngressoPositivo.Checked = rs2.Fields("bIngresso").Value
                    chkUscitaPositivo.Checked = rs2.Fields("bUscita").Value
                    chkPrivatoPositivo.Checked = rs2.Fields("bPrivato").Value
                Else
                    chkMessaggioNegativo.Checked = rs2.Fields("bAttiva").Value
                    txtMessaggioNegativo.Text = Nullo(rs2.Fields("descrizione"))
                    chkAudioNegativo.Checked = rs2.Fields("bAudio").Value
                    chkVideoNegativo.Checked = rs2.Fields("bVideo").Value
                    chkIngressoNegativo.Checked = rs2.Fields("bIngresso").Value
                    chkUscitaNegativo.Checked = rs2.Fields("bUscita").Value
                    chkPrivatoNegativo.Checked = rs2.Fields("bPrivato").Value
                End If
                rs2.MoveNext()
            Loop
            chiudiConnessione(True)
        End If

        sSQL = "Select * from tblRegole where idregola=" & strIDRegola
        If Not bRsEOF(sSQL, True) Then
            ' pan_parametri stores a panel name, which is looked up among tabParametri's controls.
            ' The name must therefore match a panel on that tab.
            If Nullo(rs2.Fields("pan_parametri")) <> "" Then
                strPanRegolaSelezionata = CStr(rs2.Fields("pan_parametri").Value)
                Dim objPan As Panel = CType(tabParametri.Controls.Item(strPanRegolaSelezionata), System.Windows.Forms.Panel)

                ' Kept in a field so SalvaDatiRegola can write the parameters back with the same
                ' key.
                strDescrRegola = CStr(rs2.Fields("funz_controllo").Value)
                getParametriDaConfigurazione(strDescrRegola)

                objPan.Visible = True
                objPan.Dock = DockStyle.Top

                ' The block-if-negative option is offered only when the rule does more than show a
                ' message.
                If Not CBool(rs2.Fields("bSoloMessaggio").Value) Then
                    chkBloccaNegativo.Checked = CBool(rs2.Fields("bBloccaSeNegativo").Value)
                    panBloccaNegativo.Visible = True
                    panBloccaNegativo.Dock = System.Windows.Forms.DockStyle.Top
                End If
            Else
                If Not CBool(rs2.Fields("bSoloMessaggio").Value) Then
                    chkBloccaNegativo.Checked = CBool(rs2.Fields("bBloccaSeNegativo").Value)
                    panBloccaNegativo.Visible = True
                    panBloccaNegativo.Dock = DockStyle.Top
                Else
                    ' A rule with no parameters that is message-only shows the placeholder panel.
                    ' Its name is recorded so cancel and confirm can hide it again.
                    strPanRegolaSelezionata = panNessunParametro.Name
                    panNessunParametro.Visible = True
                    panNessunParametro.Dock = DockStyle.Top
                End If
            End If
            chiudiConnessione(True)
        End If

        MostraTab(1)
    End Sub

    ''' <summary>
    ''' strSelezioni is a list of "nTab;id" pairs separated by "|". For example, "3;12|5;7" checks
    ''' the rows tagged 3 and 5 and writes "[12] descrizione" and "[7] descrizione" into their
    ''' column 2. Empty segments, such as after a trailing "|", are skipped.
    ''' </summary>
    Private Sub CaricaSelezioniCategoriaScalare(ByVal strSelezioni As String)
        If String.IsNullOrEmpty(strSelezioni) Then Exit Sub

        Dim str() As String = Split(strSelezioni, "|")
        Dim strVal() As String = Nothing
        Dim nUbnd As Short = UBound(str)
        Dim strSQL As String = "Select descrizione from tblCategorieArticoli where nTab=[nTab] and id=[ID]"
        ' A local recordset is opened and closed once for each matching row.
        Dim rs As New ADODB.Recordset

        With dgvCategoriaScalare
            For i As Short = 0 To nUbnd
                If str(i) <> "" Then
                    strVal = str(i).Split(New Char() {";"c})
                    For j As Short = 0 To .RowCount - 1
                        ' Rows are matched by the nTab kept in Tag when the grid was built.
                        If .Rows(j).Tag = strVal(0) Then
                            .Item(0, j).Value = True

                            rs.Open(strSQL.Replace("[nTab]", strVal(0)).Replace("[ID]", strVal(1)), cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            ' If the category id no longer exists, the row stays checked but
                            ' column 2 is left unchanged.
                            If Not rs.EOF Then .Item(2, j).Value = "[" & strVal(1) & "] " & rs.Fields("descrizione").Value
                            rs.Close()
                        End If
                    Next
                End If
            Next
        End With
    End Sub
#End Region

End Class
