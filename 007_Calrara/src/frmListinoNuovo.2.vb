' Modal dialog that creates or edits one of four kinds of record for the selected nTab: time
' bands, day combinations, price-list copies and article categories. visualizza picks the tab page
' from the enum and sets the shared state tipoApertura, idApertura and bInModifica. It then calls
' the matching initializer, blocks in ShowDialog and returns bOperazione, which salvaCategoria
' sets to True after a successful save. Each initializer fills its controls and records the target
' table in strTbl and the delete-message suffix in strMsgDel. In edit mode it reads the record
' through the shared recordset rs between apriConnessione and chiudiConnessione. The option-button
' handlers keep paired image markers in step with the checked state.
Partial Friend Class frmListinoNuovo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values start at 1 and are used directly as the tab index in visualizza, so FASCIA selects
    ''' page 1 and CATEGORIA_ARTICOLI selects page 4.
    ''' </summary>
    Enum tipoApertureForm
        FASCIA = 1
        FORMULA
        COPIA_LISTINO
        CATEGORIA_ARTICOLI
    End Enum

    ''' <summary>
    ''' Clears references to the record being deleted from other tables. For categories, if a
    ''' tblArticoliPrenotazione row of the current nTab points at idApertura, the user is asked to
    ''' confirm. On Yes, those rows get idcat set to 0 and the result is True; the result is True
    ''' for categories only in that confirmed case. Every other kind returns True without touching
    ''' other tables.
    ''' </summary>
    Private Function CancellaDatoInAltreTabelle() As Boolean

        Select Case tipoApertura
            Case tipoApertureForm.CATEGORIA_ARTICOLI
                Dim strMsgDel As String
                Dim b_elimina As Boolean = False
                strMsgDel = "SELECT idcat FROM tblArticoliPrenotazione where nTab=" & nTabSelezionato & " and idcat=" & idApertura
                If Not bRsEOF(strMsgDel, False) Then
                    If Not IsDBNull(rs(0)) Then
                        If MessageBox.Show("Esistono articoli che fanno riferimento alla categoria selezionata." & vbCrLf & "Eliminando la categoria si perderanno le associazioni con gli articoli corrispondenti." & vbCrLf & "Confermare l'eliminazione?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            CancellaDatoInAltreTabelle = True
                            b_elimina = True
                        End If
                    End If
                End If
                ' The update runs only after a Yes, so declining leaves the article rows
                ' untouched.
                If b_elimina Then eseguiQuery("UPDATE tblArticoliPrenotazione SET idcat=0 WHERE idcat=" & idApertura & " AND nTab=" & nTabSelezionato)
            Case Else
                CancellaDatoInAltreTabelle = True
        End Select

    End Function

    Private Sub frmListinoNuovo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fgen.mdlGrafica.impostaSfondo(Me, "")
        ' The controls are already scaled by the font (designed at 6x13): the size is scaled the same.
        Me.Width = 648 * CurrentAutoScaleDimensions.Width / 6
        Me.Height = 300 * CurrentAutoScaleDimensions.Height / 13
    End Sub

    ''' <summary>
    ''' Opens the dialog modally for the given kind; a non-zero id selects edit mode for that
    ''' record, while Nothing or 0 means create.
    ''' </summary>
    Public Function visualizza(ByVal nApertura As tipoApertureForm, Optional ByVal id As Object = Nothing) As Boolean

        tabNuovo.SelectedIndex = nApertura
        tipoApertura = nApertura
        Me.Text = ""
        ' Create mode hides the delete button and forces idApertura to 0, which every initializer
        ' tests to decide whether to load a record.
        If IsNothing(id) Or id = 0 Then
            bInModifica = False
            idApertura = 0
            cmdRicercaElimina.Visible = False
        Else
            bInModifica = True
            idApertura = id
            cmdRicercaElimina.Visible = True
        End If

        Select Case tipoApertura
            Case tipoApertureForm.FASCIA : inizializzaFascia()
            Case tipoApertureForm.FORMULA : inizializzaFormula()
            Case tipoApertureForm.COPIA_LISTINO : inizializzaCopiaListino()
            Case tipoApertureForm.CATEGORIA_ARTICOLI : inizializzaCategorie()
        End Select

        ' Reset before showing so a dialog closed without saving returns False; ShowDialog blocks
        ' until Me.Close runs.
        bOperazione = False
        Me.BringToFront()
        Me.ShowDialog()

        visualizza = bOperazione

    End Function

    ''' <summary>
    ''' Prepares the time-band page: hour and minute pickers for start and end, percent/fixed and
    ''' sign options, and in edit mode the stored band from tblFasceOrarie.
    ''' </summary>
    Private Sub inizializzaFascia()

        Dim i As Short = 0
        Dim StrMsg As String

        ' Hour combos get 00 to 23 and minute combos 00 to 59, zero-padded to two digits so the
        ' text set in edit mode matches an item.
        Do
            _cmbFasciaDa_0.Items.Add(i.ToString.PadLeft(2, "0"))
            _cmbFasciaA_0.Items.Add(i.ToString.PadLeft(2, "0"))
            i = i + 1
        Loop While i <= 23
        i = 0
        Do
            _cmbFasciaDa_1.Items.Add(i.ToString.PadLeft(2, "0"))
            _cmbFasciaA_1.Items.Add(i.ToString.PadLeft(2, "0"))
            i = i + 1
        Loop While i <= 59

        ' opzione percentuale/fisso
        i = 0
        Do
            InizializzaOptChkImg(fraOptFascia.Controls("_optPFascia_" & i), fraOptFascia.Controls("_imgPFascia_" & i), fgen.mdlGrafica.getIconaSelezione())
            InizializzaOptChkImg(fraOptSfascia.Controls("_optSFascia_" & i), fraOptSfascia.Controls("_imgSFascia_" & i), fgen.mdlGrafica.getIconaSelezione())
            i = i + 1
        Loop While i <= 1
        _optPFascia_0.Checked = True : _optSFascia_0.Checked = True
        txtTariffaFascia.Text = 0

        ' strMsgDel and strTbl are shared fields that every initializer sets, naming the current
        ' record kind for messages and its table.
        strMsgDel = " della fascia oraria selezionata"
        strTbl = "tblFasceOrarie"

        If idApertura <> 0 Then

            apriConnessione("Select * from " & strTbl & " where id=" & idApertura, False)
            txtFascia.Text = rs.Fields("descrizione").Value

            ' FormattaInOreMinuti gives hours, SEPARATORE_ORARIO, then minutes; hours are the text
            ' before the separator and minutes are the last two characters. Example: for 08,
            ' separator, 30 the combos get 08 and 30.
            StrMsg = FormattaInOreMinuti(rs.Fields("dalle").Value, Nothing)
            _cmbFasciaDa_0.Text = Mid(StrMsg, 1, InStr(1, StrMsg, SEPARATORE_ORARIO, CompareMethod.Text) - 1)
            _cmbFasciaDa_1.Text = Mid(StrMsg, Len(StrMsg) - 1)
            StrMsg = FormattaInOreMinuti(rs.Fields("alle").Value, Nothing)
            _cmbFasciaA_0.Text = Mid(StrMsg, 1, InStr(1, StrMsg, SEPARATORE_ORARIO, CompareMethod.Text) - 1)
            _cmbFasciaA_1.Text = Mid(StrMsg, Len(StrMsg) - 1)
            ' sconto is stored signed: the box shows its magnitude and the sign picks the second
            ' option pair, zero or negative selecting _optSFascia_0 and positive selecting
            ' _optSFascia_1. Example: -5 shows 5 with _optSFascia_0.
            txtTariffaFascia.Text = Math.Abs(CDbl(rs.Fields("sconto").Value))
            If rs.Fields("bperc").Value Then
                _optPFascia_0.Checked = True
            Else
                _optPFascia_1.Checked = True
            End If
            If rs.Fields("sconto").Value <= 0 Then
                _optSFascia_0.Checked = True
            Else
                _optSFascia_1.Checked = True
            End If
            rs.CancelUpdate() ' per permettere la chiusura della connessione.... non so perchè....
            chiudiConnessione(False)
            fraPag2.Text = "Modifica la fascia oraria:"
        Else
            fraPag2.Text = "Crea una nuova fascia oraria:"
        End If

    End Sub

    ''' <summary>
    ''' Prepares the day-combination page from tblFormule: percent/fixed and sign options, seven day
    ''' check boxes and, in edit mode, the stored values.
    ''' </summary>
    Private Sub inizializzaFormula()
        Dim i As Short

        ' opzione percentuale/fisso
        i = 0
        Do
            InizializzaOptChkImg(Frame3.Controls("_optPComb_" & i), Frame3.Controls("_imgPComb_" & i), fgen.mdlGrafica.getIconaSelezione())
            InizializzaOptChkImg(Frame4.Controls("_optSComb_" & i), Frame4.Controls("_imgSComb_" & i), fgen.mdlGrafica.getIconaSelezione())
            i = i + 1
        Loop While i <= 1
        _optPComb_0.Checked = True : _optSComb_0.Checked = True

        ' opzioni dei giorni.....
        For i = 1 To 7
            InizializzaOptChkImg(fraPag3.Controls("_chkGiorno_" & i), fraPag3.Controls("_imgMano_" & i), fgen.mdlGrafica.getIconaSelezione())
        Next i
        txtTariffaComb.Text = 0

        strMsgDel = " della combinazione selezionata"
        strTbl = "tblFormule"

        If idApertura <> 0 Then
            apriConnessione("Select * from " & strTbl & " where id=" & idApertura, False)
            txtCombinazione.Text = rs.Fields("descrizione").Value
            ' As for time bands, the magnitude of sconto is shown and its sign chooses between
            ' _optSComb_0 (zero or negative) and _optSComb_1 (positive).
            txtTariffaComb.Text = Math.Abs(CDbl(rs.Fields("sconto").Value))
            ' Day flags are read by column position: box i maps to rs.Fields(i + 1), so box 1
            ' reads column 2 and box 7 reads column 8 of the Select * result. This depends on the
            ' table's column order.
            For i = 1 To 7
                If rs.Fields(i + 1).Value Then
                    Dim chk As CheckBox = CType(fraPag3.Controls("_chkGiorno_" & i), CheckBox)
                    chk.CheckState = CheckState.Checked
                End If
            Next
            If rs.Fields("bperc").Value Then
                _optPComb_0.Checked = True
            Else
                _optPComb_1.Checked = True
            End If
            If rs.Fields("sconto").Value <= 0 Then
                _optSComb_0.Checked = True
            Else
                _optSComb_1.Checked = True
            End If
            chiudiConnessione(False)
            fraPag3.Text = "Modifica la combinazione di giorni:"
        Else
            txtCombinazione.Text = ""
            fraPag3.Text = "Crea una nuova combinazione di giorni:"
        End If

    End Sub

    ''' <summary>
    ''' Prepares the copy-price-list page. Both combos list the price lists of the current nTab by
    ''' description, and the options default to copying into an existing list with a percentage
    ''' variation and the variation box unchecked. In edit mode the source combo preselects the
    ''' record's description.
    ''' </summary>
    Private Sub inizializzaCopiaListino()
        Dim i As Short
        Dim strSql As String

        strMsgDel = " del listino selezionato"
        strTbl = "tblListaListini"

        strSql = "Select id,descrizione from tblListaListini where nTab=" & nTabSelezionato & " order by descrizione"
        VisualizzaInCombo(cmbListinoOrigine, strSql, "descrizione", Nothing)
        VisualizzaInCombo(cmbListinoEsistente, strSql, "descrizione", Nothing)

        txtNuovoListino.Text = ""

        ' la chekka della variazione
        chekka(chkVariazione, Nothing)

        ' Each option pair has controls suffixed _0 and _1, looked up by name inside their frame
        ' together with their image.
        For i = 0 To 1
            ' la chekka dell'Opzione Copia In
            InizializzaOptChkImg(fraCopiaIn.Controls("_optCopiaIn_" & i), fraCopiaIn.Controls("_imgCopiaIn_" & i), fgen.mdlGrafica.getIconaSelezione())
            InizializzaOptChkImg(fraTipoVariazione.Controls("_optTipoVariazione_" & i), fraTipoVariazione.Controls("_imgTipoVariazione_" & i), fgen.mdlGrafica.getIconaSelezione())
            ' la chekka dell'Opzione Percentuale o Euro
            InizializzaOptChkImg(fraPercEuro.Controls("_optPercEuro_" & i), fraPercEuro.Controls("_imgPercEuro_" & i), fgen.mdlGrafica.getIconaSelezione())
        Next i

        txtVariazione.Text = ""
        _optCopiaIn_0.Checked = True
        _optTipoVariazione_0.Checked = True
        _optPercEuro_0.Checked = True
        chkVariazione.CheckState = CheckState.Unchecked

        If idApertura <> 0 Then
            apriConnessione("Select * from tblListaListini where id=" & idApertura & " and nTab=" & nTabSelezionato, False)
            cmbListinoOrigine.Text = rs.Fields("descrizione").Value
            chiudiConnessione(False)
        End If

    End Sub

    ''' <summary>
    ''' Option 0 targets an existing price list through cmbListinoEsistente, and option 1 enables
    ''' txtNuovoListino for a new list name. Both images are refreshed because the handler runs for
    ''' the button being unchecked as well as the one being checked.
    ''' </summary>
    Private Sub optCopiaIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optCopiaIn_0.CheckedChanged, _optCopiaIn_1.CheckedChanged

        chekka(_optCopiaIn_0, _imgCopiaIn_0) : chekka(_optCopiaIn_1, _imgCopiaIn_1)
        If sender.Equals(_optCopiaIn_0) Then
            cmbListinoEsistente.Enabled = True
            txtNuovoListino.Enabled = False
        Else
            cmbListinoEsistente.Enabled = False
            txtNuovoListino.Enabled = True
        End If

    End Sub

    Private Sub optPComb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optPComb_0.CheckedChanged, _optPComb_1.CheckedChanged

        chekka(_optPComb_0, _imgPComb_0) : chekka(_optPComb_1, _imgPComb_1)

    End Sub

    ''' <summary>
    ''' Option 0 is a percentage, so the labels read del: and %; option 1 is an amount in euro,
    ''' labelled di: and €.
    ''' </summary>
    Private Sub optPercEuro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optPercEuro_0.CheckedChanged, _optPercEuro_1.CheckedChanged

        chekka(_optPercEuro_0, _imgPercEuro_0) : chekka(_optPercEuro_1, _imgPercEuro_1)
        If sender.Equals(_optPercEuro_0) Then
            _lblVar_1.Text = "del:"
            _lblVar_2.Text = "%"
        Else
            _lblVar_1.Text = "di:"
            _lblVar_2.Text = "€"
        End If

    End Sub

    Private Sub optPFascia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optPFascia_0.CheckedChanged, _optPFascia_1.CheckedChanged

        chekka(_optPFascia_0, _imgPFascia_0) : chekka(_optPFascia_1, _imgPFascia_1)

    End Sub

    Private Sub optSComb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optSComb_0.CheckedChanged, _optSComb_1.CheckedChanged

        chekka(_optSComb_0, _imgSComb_0) : chekka(_optSComb_1, _imgSComb_1)

    End Sub

    Private Sub optSFascia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optSFascia_0.CheckedChanged, _optSFascia_1.CheckedChanged

        chekka(_optSFascia_0, _imgSFascia_0) : chekka(_optSFascia_1, _imgSFascia_1)

    End Sub

    ''' <summary>
    ''' Copies the caption of the chosen variation type into _lblVar_0 with a trailing colon.
    ''' </summary>
    Private Sub optTipoVariazione_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optTipoVariazione_0.CheckedChanged, _optTipoVariazione_1.CheckedChanged

        chekka(_optTipoVariazione_0, _imgTipoVariazione_0) : chekka(_optTipoVariazione_1, _imgTipoVariazione_1)
        If sender.Equals(_optTipoVariazione_0) Then
            _lblVar_0.Text = _optTipoVariazione_0.Text & ":"
        Else
            _lblVar_0.Text = _optTipoVariazione_1.Text & ":"
        End If

    End Sub

    ''' <summary>
    ''' ControllaInserimentoEuro may change the key code or set it to 0. The code is written back so
    ''' a replacement character is typed, and 0 marks the key as handled so nothing is inserted.
    ''' </summary>
    Private Sub txtVariazione_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtVariazione.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ControllaInserimentoEuro(KeyAscii, txtVariazione)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the whole text once focus leaves, after the per-key filtering has run on each
    ''' keystroke.
    ''' </summary>
    Private Sub txtVariazione_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVariazione.Leave
        ControllaEuroInserito(txtVariazione)
    End Sub

    ''' <summary>
    ''' Saves the category page to tblCategorieArticoli after validation, reports the outcome, sets
    ''' bOperazione and closes the dialog so visualizza returns True.
    ''' </summary>
    Private Sub salvaCategoria()

        Dim strID As String
        Dim strSql As String

        If controlliXCategorie() = False Then Exit Sub
        strSql = "Select * from tblCategorieArticoli"

        If idApertura = 0 Then
            ' A new id is the highest id in the current nTab plus one, or 1 for the first
            ' category; for example, existing ids 3 and 7 give 8. Ids are numbered per nTab, which
            ' is why the edit query filters by both id and nTab.
            If bRsEOF("Select * from tblCategorieArticoli where nTab=" & nTabSelezionato & " order by id desc", False) = False Then
                strID = CInt(rs.Fields("id").Value) + 1
            Else
                strID = 1
            End If
            ' The new row is added through a recordset on the whole table. In edit mode the
            ' recordset holds only the target row, which the following assignments overwrite.
            apriConnessione(strSql, False)
            rs.AddNew()
            rs.Fields("id").Value = strID
        Else
            apriConnessione(strSql & " where id=" & idApertura & " and nTab=" & nTabSelezionato, False)
        End If

        rs.Fields("descrizione").Value = txtCategoria.Text
        rs.Fields("nTab").Value = nTabSelezionato
        rs.Update()
        chiudiConnessione(False)

        If idApertura = 0 Then
            MessageBox.Show("Categoria creata con successo!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Categoria modificata con successo!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        bOperazione = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rejects an empty description and any description already used by another category of the
    ''' same nTab. In edit mode, a match with the record's own id is accepted, so saving an
    ''' unchanged name passes.
    ''' </summary>
    Private Function controlliXCategorie() As Boolean
        If txtCategoria.Text = "" Then
            MessageBox.Show("Inserire una descrizione per la categoria", "DESCRIZIONE NON INSERITA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            controlliXCategorie = False
            Exit Function
        End If
        If idApertura = 0 Then
            If bRsEOF("Select descrizione from tblCategorieArticoli where descrizione='" & getStringaXSql(txtCategoria.Text) & "' and nTab=" & nTabSelezionato, False) = False Then
                MessageBox.Show("Esiste già una categoria con la stessa descrizione! Cambiarla e riprovare!", "DESCRIZIONE GIA' ESISTENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                controlliXCategorie = False
                Exit Function
            End If
        Else
            If bRsEOF("Select id,descrizione from tblCategorieArticoli where descrizione='" & getStringaXSql(txtCategoria.Text) & "' and nTab=" & nTabSelezionato, False) = False Then
                If rs.Fields("id").Value <> idApertura Then
                    MessageBox.Show("Esiste già una categoria con la stessa descrizione! Cambiarla e riprovare!", "DESCRIZIONE GIA' ESISTENTE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    controlliXCategorie = False
                    Exit Function
                End If
            End If
        End If
        controlliXCategorie = True
    End Function

    ''' <summary>
    ''' Loads the category description in edit mode and sets the page caption; create mode starts
    ''' with an empty box.
    ''' </summary>
    Private Sub inizializzaCategorie()

        strMsgDel = " della categoria selezionata"
        strTbl = "tblCategorieArticoli"

        If idApertura <> 0 Then
            apriConnessione("Select * from " & strTbl & " where id=" & idApertura & " and nTab=" & nTabSelezionato, False)
            txtCategoria.Text = rs.Fields("descrizione").Value
            chiudiConnessione(False)
            fraPag5.Text = "Modifica la categoria di articoli:"
        Else
            txtCategoria.Text = ""
            fraPag5.Text = "Crea una nuova categoria di articoli:"
        End If

    End Sub

End Class
