''' <summary>
''' Archivio → Articoli: the articles of the current tab (tblArticoliPrenotazione). A numbered
''' article is drawn on the map (frmDisegnaArticoli counts its places), a quantity article is not;
''' the map finds an article by its colour, so each colour belongs to one article. Icon slot n
''' (0 free, 1 occupied, 2 paid, 3 unpaid) holds a file name under objConnessioni.pathImgArticoli.
''' </summary>
Partial Friend Class frmArticoliPrenotazione

    ''' <summary>
    ''' Column names in icon slot order 0 to 3. getArticolo reads the icon columns through this
    ''' array.
    ''' </summary>
    Private ReadOnly colonneIcone() As String = {"icolibero", "icooccupato", "icoOccupato_pagato", "icoOccupato_nonpagato"}

    Private Sub frmArticoliPrenotazione_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        For Each btn As ToolStripItem In Toolbar1.Items
            btn.Image = getImmagineIcona(CStr(btn.Tag))
        Next
        impostaSfondo(Me)
        InizializzaOptChkImg(_optNumero_0, _imgMano_0, getIconaSelezione())
        InizializzaOptChkImg(_optNumero_1, _imgMano_1, getIconaSelezione())
        lstFile.LargeImageList = imgFileAnteprima
        caricaCategorie()
        annulla()
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
        Select Case CStr(DirectCast(eventSender, ToolStripItem).Tag)
            Case "nuovo"
                pulisci()
                ' salva sees bNew and inserts a new row. Navigation is disabled in the meantime,
                ' so the grid and the arrows cannot load another article over the one being
                ' written.
                bNew = True
                abilitaNavigazione(False)
            Case "salva"
                salva()
            Case "annulla"
                annulla()
            Case "elimina"
                ' Deletion needs a code on screen. The form is reset only when
                ' EliminaPrenotazioniRiferimenti reports success.
                If txtcodice.Text <> "" AndAlso EliminaArticoliRiferimenti(CStr(CInt(txtcodice.Text))) Then annulla()
            Case "chiudi"
                Close()
        End Select
    End Sub

    ''' <summary>
    ''' Leaves new mode, clears the fields and redraws and reloads the article grid.
    ''' </summary>
    Private Sub annulla()
        bNew = False
        abilitaNavigazione(True)
        pulisci()
        DisegnaGrigliaArticoli(msAccessori)
        CaricaGrigliaArticoli(msAccessori, 0)
    End Sub

    Private Sub abilitaNavigazione(ByVal b As Boolean)
        msAccessori.Enabled = b
        _freccia_0.Enabled = b
        _freccia_1.Enabled = b
    End Sub

    Private Sub pulisci()
        txtcodice.Text = ""
        cmbAccessorio.Text = ""
        cmbCategoria.SelectedIndex = -1
        lblColoreAccessorio.BackColor = Color.White
        ' A cleared form stands for a numbered article with 1 occupant and quantity 0.
        txtMaxOccupanti.Text = "1"
        txtQuantita.Text = "0"
        _optNumero_0.Checked = True
        ' CheckState, as a click sets it, raises CheckStateChanged also under Mono.
        chkDisponibilita.CheckState = CheckState.Unchecked
        chkUtilizzaIcona.CheckState = CheckState.Unchecked
        ' Setting CheckState to Unchecked when it already is Unchecked raises no event, so the
        ' icon frame is disabled here directly.
        fraIcone.Enabled = False
        For i As Integer = 0 To 3
            impostaIcona(i, "")
            ' The _imgAttuale_ boxes show the icons stored for the article, and impostaIcona fills
            ' the _imgSelezionata_ boxes with the icons chosen now.
            CType(fraIcone.Controls.Find("_imgAttuale_" & i, True)(0), PictureBox).Image = Nothing
        Next
        mostraIconeUsate(-1)
    End Sub

    Private Sub caricaCategorie()
        ' The combo keeps the first column as item data.
        CaricaComboDaQuery(cmbCategoria, "Select id, descrizione from tblCategorieArticoli where nTab=@p0 order by descrizione", nTabSelezionato)
    End Sub

    ''' <summary>
    ''' Loads article id of the current tab; False when there is none.
    ''' </summary>
    Private Function getArticolo(ByVal id As Integer) As Boolean
        ' Filtering on nTab means that a code belonging to another tab loads nothing.
        Dim t As DataTable = EseguiQueryParametri("Select * from tblArticoliPrenotazione where idaccessorio=@p0 and nTab=@p1", id, nTabSelezionato)
        If t.Rows.Count = 0 Then Return False
        Dim r As DataRow = t.Rows(0)
        ' The form is cleared only once the row exists, so a missing code leaves the form as it
        ' was.
        pulisci()
        txtcodice.Text = CStr(r("idaccessorio"))
        cmbAccessorio.Text = r("descrizione") & ""
        ' The colour is stored as an OLE colour number.
        If r("colore") & "" <> "" Then lblColoreAccessorio.BackColor = ColorTranslator.FromOle(CInt(r("colore")))
        For i As Integer = 0 To cmbCategoria.Items.Count - 1
            ' The category is matched by its id in ItemData. When no id matches, the combo stays
            ' at -1.
            If cmbCategoria.ItemData(i) = r("idcat") & "" Then cmbCategoria.SelectedIndex = i
        Next
        If CBool(NotNull(r("bNumero"), False)) Then _optNumero_0.Checked = True Else _optNumero_1.Checked = True
        txtQuantita.Text = VuotoNumero(r("quantita") & "")
        ' Availability is ticked only for a quantity article with a non-zero quantity. For
        ' example, bNumero False with quantita 5 gives Checked.
        chkDisponibilita.CheckState = IIf(_optNumero_1.Checked And txtQuantita.Text <> "0", CheckState.Checked, CheckState.Unchecked)
        txtMaxOccupanti.Text = r("max_occupanti") & ""
        ' usaIcona: -1 not drawn on the map, else 1 adds the paid icon and 2 the unpaid one, as
        ' frmMappaMain reads it.
        Dim usa As Integer = CInt(IIf(r("usaIcona") & "" = "", -1, r("usaIcona") & ""))
        chkUtilizzaIcona.CheckState = IIf(usa >= 0, CheckState.Checked, CheckState.Unchecked)
        For i As Integer = 0 To 3
            impostaIcona(i, r(colonneIcone(i)) & "")
            CType(fraIcone.Controls.Find("_imgAttuale_" & i, True)(0), PictureBox).Image = caricaIcona(r(colonneIcone(i)) & "")
        Next
        ' The usa >= 0 test is needed because -1 And 1 is 1. So usa 3 ticks both boxes, usa 1
        ' ticks only the paid one, and usa -1 ticks neither.
        chkUsaIconaOccupatoPagato.Checked = usa >= 0 And (usa And 1) = 1
        chkUsaIconaOccupatoNonPagato.Checked = usa >= 0 And (usa And 2) = 2
        Return True
    End Function

    ''' <summary>
    ''' The reason for refusing the article, or "".
    ''' </summary>
    Private Function verificaDati() As String
        If Trim(cmbAccessorio.Text) = "" Then Return "Inserire la descrizione dell'articolo."
        If Not IsNumeric(txtMaxOccupanti.Text) Then Return "Inserire il numero massimo di occupanti."
        ' The quantity is checked only when it will be saved: a quantity article with availability
        ' ticked.
        If _optNumero_1.Checked And chkDisponibilita.Checked And Not IsNumeric(txtQuantita.Text) Then Return "Inserire la disponibilità massima dell'articolo."
        Dim tipo As Integer = getTipoDaColore(lblColoreAccessorio.BackColor)
        ' getTipoDaColore gives the id of the article using this colour, or 0. Editing article 12
        ' with a colour used by 7 is refused, and editing 7 itself passes. A new article has an
        ' empty code, so any colour already in use is refused.
        If tipo <> 0 And CStr(tipo) <> txtcodice.Text Then Return "Il colore scelto è già usato sulla mappa da un altro articolo."
        Return ""
    End Function

    Private Function salva() As Boolean
        Dim msg As String = verificaDati()
        If msg <> "" Then
            MessageBox.Show(msg, "DATI MANCANTI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' A new article is first inserted as a bare row. It then gets the same UPDATE as an
        ' existing article, with the id taken from UltimoIDInserito.
        If bNew Or txtcodice.Text = "" Then
            EseguiQueryParametri("INSERT INTO tblArticoliPrenotazione (quantita, bDisattivato, nTab) VALUES (0, false, @p0)", nTabSelezionato)
            txtcodice.Text = UltimoIDInserito()
        ElseIf EseguiQueryParametri("Select idaccessorio from tblArticoliPrenotazione where idaccessorio=@p0 and nTab=@p1", CInt(txtcodice.Text), nTabSelezionato).Rows.Count = 0 Then
            MessageBox.Show("Articolo non esistente! ", "Salvataggio annullato", MessageBoxButtons.OK, MessageBoxIcon.Error)
            annulla()
            Return False
        End If
        ' usaIcona is -1 when icons are unused. Otherwise it is 1 for the paid icon when slot 2
        ' has a file, plus 2 for the unpaid icon when slot 3 has one. Both ticked with files give
        ' 3. An icon column gets its slot's file only when that slot's box is ticked, otherwise
        ' "".
        Dim id As Integer = CInt(txtcodice.Text)
        ' A numbered article's quantity is counted by the map editor; 0 means no limit.
        EseguiQueryParametri("UPDATE tblArticoliPrenotazione SET descrizione=@p0, colore=@p1, idcat=@p2, bNumero=@p3, quantita=IIf(@p3, quantita, @p4), max_occupanti=@p5, usaIcona=@p6, " &
                             "icolibero=@p7, icooccupato=@p8, icoOccupato_pagato=@p9, icoOccupato_nonpagato=@p10 WHERE idaccessorio=@p11",
                             Trim(cmbAccessorio.Text), CStr(ColorTranslator.ToOle(lblColoreAccessorio.BackColor)), CInt(IIf(cmbCategoria.SelectedIndex < 0, 0, Val(cmbCategoria.ItemData(cmbCategoria.SelectedIndex)))),
                             _optNumero_0.Checked, CInt(IIf(chkDisponibilita.Checked, Val(txtQuantita.Text), 0)), CInt(txtMaxOccupanti.Text),
                             IIf(chkUtilizzaIcona.Checked, IIf(chkUsaIconaOccupatoPagato.Checked And pathOccupato_2 <> "", 1, 0) + IIf(chkUsaIconaOccupatoNonPagato.Checked And pathOccupato_3 <> "", 2, 0), -1),
                             IIf(checkIcona(0).Checked, pathIcona(0), ""), IIf(checkIcona(1).Checked, pathIcona(1), ""), IIf(checkIcona(2).Checked, pathIcona(2), ""), IIf(checkIcona(3).Checked, pathIcona(3), ""), id)
        ' The grid is reloaded, and the article is shown again as it was stored.
        annulla()
        getArticolo(id)
        Return True
    End Function

    Private Sub freccia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _freccia_0.Click, _freccia_1.Click
        ' The previous arrow takes the largest id below the current one; from an empty code it
        ' starts at Integer.MaxValue, which gives the last article. The next arrow takes the
        ' smallest id above the current one, so from 0 it gives the first. With ids 3, 5 and 9 and
        ' the code at 5, the arrows give 3 and 9. At 9, next yields a null, and the form is left
        ' unchanged.
        Dim id As Integer = CInt(Val(txtcodice.Text))
        Dim sql As String
        If eventSender Is _freccia_0 Then
            sql = "Select max(idaccessorio) from tblArticoliPrenotazione where nTab=@p0 and idaccessorio<@p1"
            If id = 0 Then id = Integer.MaxValue
        Else
            sql = "Select min(idaccessorio) from tblArticoliPrenotazione where nTab=@p0 and idaccessorio>@p1"
        End If
        Dim v As Object = EseguiQueryParametri(sql, nTabSelezionato, id).Rows(0)(0)
        If Not IsDBNull(v) Then id = CInt(v) Else id = 0
        If id <> 0 Then getArticolo(id)
    End Sub

    Private Sub txtcodice_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtcodice.Leave
        ' While a new article is written the code is left as typed.
        If Not msAccessori.Enabled Then Return
        If Not IsNumeric(txtcodice.Text) OrElse Not getArticolo(CInt(txtcodice.Text)) Then pulisci()
    End Sub

    Private Sub msAccessori_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles msAccessori.CellClick
        ' Column 1 of the grid holds the article id.
        If e.RowIndex >= 0 Then getArticolo(CInt(msAccessori(1, e.RowIndex).Value))
    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiorna.Click
        DisegnaGrigliaArticoli(msAccessori)
        CaricaGrigliaArticoli(msAccessori, 0)
    End Sub

    Private Sub optNumero_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optNumero_0.CheckedChanged, _optNumero_1.CheckedChanged
        chekka(_optNumero_0, _imgMano_0)
        chekka(_optNumero_1, _imgMano_1)
        ' Only numbered articles are drawn on the map; a quantity article may have a maximum.
        chkDisponibilita.Enabled = _optNumero_1.Checked
        txtQuantita.Enabled = _optNumero_1.Checked And chkDisponibilita.Checked
        chkUtilizzaIcona.Enabled = _optNumero_0.Checked
        ' Unticking the icon box raises CheckStateChanged, which disables the icon frame and hides
        ' the list of icons in use.
        If _optNumero_1.Checked Then chkUtilizzaIcona.CheckState = CheckState.Unchecked
    End Sub

    Private Sub chkDisponibilita_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisponibilita.CheckStateChanged
        txtQuantita.Enabled = _optNumero_1.Checked And chkDisponibilita.Checked
    End Sub

    Private Sub chkUtilizzaIcona_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUtilizzaIcona.CheckStateChanged
        fraIcone.Enabled = chkUtilizzaIcona.Checked
        If Not chkUtilizzaIcona.Checked Then mostraIconeUsate(-1)
    End Sub

    Private Sub lblColoreAccessorio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblColoreAccessorio.Click
        Using dlg As New ColorDialog With {.Color = lblColoreAccessorio.BackColor}
            If dlg.ShowDialog() = DialogResult.OK Then lblColoreAccessorio.BackColor = dlg.Color
        End Using
    End Sub

    Private Sub cmdRicercaNuovoModifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdRicercaNuovo_1.Click, _cmdRicercaModifica_1.Click
        Dim id As Integer = 0
        If sender Is _cmdRicercaModifica_1 Then
            ' Editing needs a chosen category. A new category opens with id 0.
            If cmbCategoria.SelectedIndex < 0 Then Return
            id = CInt(Val(cmbCategoria.ItemData(cmbCategoria.SelectedIndex)))
        End If
        Call New frmListinoNuovo().visualizza(frmListinoNuovo.tipoApertureForm.CATEGORIA_ARTICOLI, id)
        cmdSceltaAggiorna_Click(sender, e)
    End Sub

    Private Sub cmdSceltaAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdSceltaAggiorna_1.Click
        Dim testo As String = cmbCategoria.Text
        caricaCategorie()
        ' FindStringExact gives -1 when the category is gone, which clears the selection.
        cmbCategoria.SelectedIndex = cmbCategoria.FindStringExact(testo)
    End Sub

#Region "ICONE"
    Private Property pathIcona(ByVal i As Integer) As String
        Get
            ' Choose counts from 1, hence i + 1.
            Return CStr(Choose(i + 1, pathOccupato_0, pathOccupato_1, pathOccupato_2, pathOccupato_3))
        End Get
        Set(ByVal value As String)
            Select Case i
                Case 0 : pathOccupato_0 = value
                Case 1 : pathOccupato_1 = value
                Case 2 : pathOccupato_2 = value
                Case 3 : pathOccupato_3 = value
            End Select
        End Set
    End Property

    Private Function checkIcona(ByVal i As Integer) As CheckBox
        Return CType(Choose(i + 1, chkUsaIconaLibero, chkUsaIconaOccupato, chkUsaIconaOccupatoPagato, chkUsaIconaOccupatoNonPagato), CheckBox)
    End Function

    Private Shared Function indice(ByVal sender As Object) As Integer
        ' The slot comes from the last character of the control's name, so
        ' _cmdRicercaSfogliaIcone_2 gives 2. Only one-digit suffixes work.
        Return CInt(Microsoft.VisualBasic.Right(CStr(sender.Name), 1))
    End Function

    ''' <summary>
    ''' The icon file nome of the folder, or Nothing; the file is not held open.
    ''' </summary>
    Private Shared Function caricaIcona(ByVal nome As String) As Image
        ' The folder and the name are joined directly, so pathImgArticoli has to end with a
        ' separator.
        If nome = "" OrElse Not IO.File.Exists(objConnessioni.pathImgArticoli & nome) Then Return Nothing
        ' A file that is no image shows none, as on the map (frmMappaMain).
        Try
            ' The Bitmap copy is made so that it outlives the stream. This lets the file close
            ' when Using ends, while an Image read from a stream needs that stream to stay open.
            Using fs As IO.Stream = IO.File.OpenRead(objConnessioni.pathImgArticoli & nome), img As Image = Image.FromStream(fs)
                Return New Bitmap(img)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Slot i takes icon nome ("" clears it); its box is ticked when it has one.
    ''' </summary>
    Private Sub impostaIcona(ByVal i As Integer, ByVal nome As String)
        pathIcona(i) = nome
        CType(fraIcone.Controls.Find("_imgSelezionata_" & i, True)(0), PictureBox).Image = caricaIcona(nome)
        ' The slot's box follows whether it has a file.
        checkIcona(i).Checked = nome <> ""
    End Sub

    ''' <summary>
    ''' A file from elsewhere is copied into the icon folder (made when missing), which the map reads.
    ''' </summary>
    Friend Sub scegliIcona(ByVal i As Integer, ByVal file As String)
        Dim nome As String = IO.Path.GetFileName(file)
        If objConnessioni.pathImgArticoli <> "" Then IO.Directory.CreateDirectory(objConnessioni.pathImgArticoli)
        ' A file with the same name already in the folder is kept and not overwritten, and the
        ' slot then uses that existing file.
        If Not IO.File.Exists(objConnessioni.pathImgArticoli & nome) Then IO.File.Copy(file, objConnessioni.pathImgArticoli & nome)
        impostaIcona(i, nome)
    End Sub

    Private Sub cmdRicercaSfogliaIcone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdRicercaSfogliaIcone_0.Click, _cmdRicercaSfogliaIcone_1.Click, _cmdRicercaSfogliaIcone_2.Click, _cmdRicercaSfogliaIcone_3.Click
        Using dlg As New OpenFileDialog With {.InitialDirectory = objConnessioni.pathImgArticoli, .Filter = "Immagini|*.bmp;*.gif;*.ico;*.jpg;*.jpeg;*.png|Tutti i file|*.*"}
            If dlg.ShowDialog() = DialogResult.OK AndAlso dlg.FileName <> "" Then scegliIcona(indice(sender), dlg.FileName)
        End Using
    End Sub

    Private Sub cmdSceltaAnnullaIco_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdSceltaAnnullaIco_0.Click, _cmdSceltaAnnullaIco_1.Click, _cmdSceltaAnnullaIco_2.Click, _cmdSceltaAnnullaIco_3.Click
        impostaIcona(indice(sender), "")
    End Sub

    ''' <summary>
    ''' The same button opens and closes the list of the icons in use for its slot.
    ''' </summary>
    Private Sub cmdCheckIconeUsate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdCheckIconeUsate_0.Click, _cmdCheckIconeUsate_1.Click, _cmdCheckIconeUsate_2.Click, _cmdCheckIconeUsate_3.Click
        Dim i As Integer = indice(sender)
        ' Clicking the button of the slot whose list is open closes the list. Clicking it for any
        ' other slot opens the list for that slot.
        mostraIconeUsate(IIf(CBool(Choose(i + 1, bIconeUsate_0, bIconeUsate_1, bIconeUsate_2, bIconeUsate_3)), -1, i))
    End Sub

    ''' <summary>
    ''' Shows, in place of the article list, the icons the articles of the tab use, each with the
    ''' articles that use it, for slot i; -1 hides them.
    ''' </summary>
    Private Sub mostraIconeUsate(ByVal i As Integer)
        ' At most one flag is True, and it marks the slot the list will fill; cmdSceltaConferma
        ' reads these flags.
        bIconeUsate_0 = (i = 0) : bIconeUsate_1 = (i = 1) : bIconeUsate_2 = (i = 2) : bIconeUsate_3 = (i = 3)
        fraIconeUsate.Visible = i >= 0
        ' GroupBox5 is shown whenever the list of icons in use is hidden.
        GroupBox5.Visible = i < 0
        tmpIndexSelezionato = ""
        imgAnteprimaIconaUsata.Image = Nothing
        txtAccessorioAssociato.Text = "(nessun articolo)"
        lstFile.Items.Clear()
        imgFileAnteprima.Images.Clear()
        If i < 0 Then Return

        ' The keys are sorted and case-insensitive, so names that differ only in case form one
        ' entry. Each value lists the descriptions of the articles that use the file, one per
        ' line. All four icon columns are read, so the list is the same for every slot.
        Dim usate As New SortedDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each rd As DataRow In EseguiQueryParametri("Select descrizione, icolibero, icooccupato, icoOccupato_pagato, icoOccupato_nonpagato from tblArticoliPrenotazione where nTab=@p0 order by descrizione", nTabSelezionato).Rows
            For c As Integer = 1 To 4
                Dim nome As String = rd(c) & ""
                If nome = "" Then Continue For
                If Not usate.ContainsKey(nome) Then usate(nome) = ""
                ' Wrapping both sides in line breaks matches whole descriptions only. With
                ' "Ombrellone" already listed, "Ombre" is not found and is added. An article that
                ' uses one file in two slots is listed once.
                If Not (vbCrLf & usate(nome)).Contains(vbCrLf & rd(0) & vbCrLf) Then usate(nome) &= rd(0) & vbCrLf
            Next
        Next
        For Each nome As String In usate.Keys
            Dim img As Image = caricaIcona(nome)
            ' The image key is the file name, which the item's image key then finds. A missing or
            ' unreadable file is listed without a picture.
            If img IsNot Nothing Then imgFileAnteprima.Images.Add(nome, img)
            lstFile.Items.Add(New ListViewItem(nome, nome) With {.Tag = usate(nome)})
        Next
        fraIconeUsate.BringToFront()
    End Sub

    Private Sub lstFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFile.SelectedIndexChanged
        If lstFile.SelectedItems.Count = 0 Then Return
        ' The index is kept as text, and "" means nothing is chosen.
        tmpIndexSelezionato = CStr(lstFile.SelectedIndices(0))
        imgAnteprimaIconaUsata.Image = caricaIcona(lstFile.SelectedItems(0).Text)
        txtAccessorioAssociato.Text = CStr(lstFile.SelectedItems(0).Tag)
    End Sub

    Private Sub cmdSceltaConferma_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaConferma.Click
        If tmpIndexSelezionato = "" Then Return
        Dim nome As String = lstFile.Items(CInt(tmpIndexSelezionato)).Text
        For i As Integer = 0 To 3
            ' The chosen file goes to the slot whose list is open, and the list is then closed.
            If CBool(Choose(i + 1, bIconeUsate_0, bIconeUsate_1, bIconeUsate_2, bIconeUsate_3)) Then impostaIcona(i, nome)
        Next
        mostraIconeUsate(-1)
    End Sub

    Private Sub cmdSceltaAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSceltaAnnulla.Click
        mostraIconeUsate(-1)
    End Sub
#End Region

End Class
