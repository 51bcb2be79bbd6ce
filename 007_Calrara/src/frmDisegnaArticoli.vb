' Lets the user draw a grid map of item types and sectors for the table selected in
' nTabSelezionato, number its cells, and save the map to the database. Picking a row in the item
' list (msArticoli), a row in the sector list (msSettori) or one of the object buttons sets
' selezionato. The mouse-up handler on the map then paints every selected cell with that object's
' colour, and in item mode also writes its letter. Saving reads each cell's colour back into a
' type or sector code and rewrites tblSituazioneAccessori or tblSettoriAccessori, then reloads the
' map. Queries share the module recordsets rs and rs2 opened by bRsEOF and apriConnessione, and
' each read is followed by chiudiConnessione. The map size lives in the module values nRigheMappa
' and nColonneMappa, which are mirrored in the two size text boxes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmDisegnaArticoli
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Code of the object to paint: 0 means nothing is picked and mouse-up does nothing, a positive
	''' value is an id taken from column 0 of a list grid, and a negative value comes from an object
	''' button through ClickOggetto.
	''' </summary>
	Private selezionato As Short
	''' <summary>
	''' Running code counter for cells saved without a counted type; salvaMappa resets it to 0 and
	''' salvaAccessorio advances it by reference.
	''' </summary>
	Private contVuoti As Short
	''' <summary>
	''' Set True only by salvaMappa and read by resettaMappaAccessori when the form closes.
	''' </summary>
	Private bModificato As Boolean 'qui servirà per aggiornare la mappa da mostrare nella mainform!
    ''' <summary>
    ''' Chosen map mode, true for sectors; "annulla" redraws with it, so only the toolbar menu
    ''' changes the mode.
    ''' </summary>
    Private bSettori As Boolean = False
	''' <summary>
	''' Indexed by type code; salvaMappa resizes it to the number of tblArticoliPrenotazione rows of
	''' the table, so a type code above that bound is saved as an uncounted cell.
	''' </summary>
	Private vtCont() As Short 'variabile che contiene i numeri nei vari posti della mappa x la numerazione (parte da 1)
    ''' <summary>
    ''' Description of the last object picked while the item list is shown.
    ''' </summary>
    Private tmpInserimento As String = ""
    ''' <summary>
    ''' Description of the last object picked while the sector list is shown.
    ''' </summary>
    Private tmpSettoreSel As String = ""
	''' <summary>
	''' Frame width for automatic numbering of several cells.
	''' </summary>
	Private Const wCambiaNumerazioneIntero As Integer = 559
	''' <summary>
	''' Frame width for manual numbering of a single cell.
	''' </summary>
	Private Const wCambiaNumerazioneRidotto As Integer = 285
#Region "RICHIAMATA SOLO PER DISEGNO GRIGLIA"

	''' <summary>
	''' Shows the sector list in sector mode and hides the passage, bar and numbering buttons there;
	''' buttons 0 and 3 stay visible in both modes. The map is redrawn only while the form is
	''' visible.
	''' </summary>
	Private Sub CambiaDisegnoMappa(ByVal bSettori As Boolean)
		msSettori.Visible = bSettori
		msSettori.BringToFront()
		_cmdOggetto_1.Visible = Not msSettori.Visible
		_cmdOggetto_2.Visible = Not msSettori.Visible
		_cmdOggetto_4.Visible = Not msSettori.Visible

		If Me.Visible Then
			If bSettori Then
				disegnaMappaSettori()
			Else
				disegnaMappaAccessori(True)
			End If

		End If
	End Sub

	''' <summary>
	''' Blanks every cell to the erase colour, then paints each stored cell of the table with its
	''' sector's colour, which is kept in the database as an OLE colour integer.
	''' </summary>
	Private Sub disegnaMappaSettori()
		Dim rig, col As Short
		Dim sSQL As String
		VisualizzaFormAttesa(tipoAttesa.Aggiornamento, "")
		With msMappaArticoli
			.SuspendLayout()

			For rig = 0 To .RowCount - 1
				For col = 0 To .ColumnCount - 1
					.Item(col, rig).Style.BackColor = coloreCancellaOggetto
				Next col
			Next rig

			' Any failing statement from here on is skipped, so a stored cell that lies outside
			' the current grid is simply not painted and the loop goes on.
			On Error Resume Next
			' Both tables are filtered on the same nTab, so sectors of other tables can't colour
			' this map.
			sSQL = "SELECT tblSettoriAccessori.riga, tblSettoriAccessori.colonna, tblSettori.colore FROM tblSettoriAccessori INNER JOIN tblSettori ON tblSettoriAccessori.settore = tblSettori.idsettore WHERE tblSettoriAccessori.nTab=" & nTabSelezionato & " AND tblSettori.nTab=" & nTabSelezionato
			If Not bRsEOF(sSQL, False) Then
				Do While Not rs.EOF
					' DataGridView.Item takes the column first and the row second.
					.Item(rs("colonna").Value, rs("riga").Value).Style.BackColor = System.Drawing.ColorTranslator.FromOle(rs("colore").Value)
					rs.MoveNext()
				Loop
				chiudiConnessione(False)
			End If

			.ResumeLayout()
			' Mono doesn't repaint a cell when its style's colour changes.
			.Invalidate()
			' The pick is reset to object 0 after every redraw, so a choice made before the redraw
			' isn't painted.
			ClickOggetto(_cmdOggetto_0.Text, _cmdOggetto_0.Tag)
		End With
		ChiudiFormAttesa()
	End Sub
	
	Private Sub cmdChiudiModifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChiudiModifica.Click
		fraCambiaNumerazione.Visible = False
	End Sub

	Private Sub cmdOggetto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdOggetto_0.Click, _cmdOggetto_1.Click, _cmdOggetto_2.Click, _cmdOggetto_4.Click, _cmdOggetto_3.Click

        ' Late-bound because Option Strict is Off; every object button passes its text and its
        ' Tag.
        ClickOggetto(eventSender.text, eventSender.tag)
	End Sub
	''' <summary>
	''' Button Tags are negated to keep them apart from the positive ids that come from the list
	''' grids. For example, Tag 4 becomes -4, which the mouse-up handler treats as numbering, and
	''' Tag 3 becomes -3.
	''' </summary>
	Private Sub ClickOggetto(ByVal descrizione As String, ByVal nOggetto As Short)
        If msSettori.Visible Then
            tmpSettoreSel = descrizione
        Else
            tmpInserimento = descrizione
        End If

        selezionato = nOggetto * -1
	End Sub

	''' <summary>
	''' Rewrites the sector map of the table: every cell whose colour differs from the erase colour
	''' becomes one row, and its sector is found only by matching that colour, so each sector of a
	''' table needs its own colour.
	''' </summary>
	Private Sub salvaSettori()
		Dim rig, col As Integer
        With msMappaArticoli
            VisualizzaFormAttesa(tipoAttesa.Salvataggio, "")
            eseguiQuery("DELETE FROM tblSettoriAccessori WHERE nTab=" & nTabSelezionato)
            ' The whole table is opened only to append rows to it with AddNew.
            apriConnessione("Select * from tblSettoriAccessori", False)
            For rig = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 1
                    If .Item(col, rig).Style.BackColor <> coloreCancellaOggetto Then
                        rs.AddNew()
                        rs("riga").Value = rig
                        rs("colonna").Value = col
                        rs("settore").Value = getCampoDaRs("tblSettori", "colore='" & CStr(System.Drawing.ColorTranslator.ToOle(.Item(col, rig).Style.BackColor)) & "' and nTab=" & nTabSelezionato, "idsettore", Nothing, Nothing)
                        rs("nTab").Value = nTabSelezionato
                        rs.Update()
                    End If
                Next col
            Next rig
            chiudiConnessione(False)
            ChiudiFormAttesa()
            MessageBox.Show("Mappa settori salvata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With

	End Sub


	Private Sub cmdSceltaAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaAnnulla.Click
		fraCambiaNumerazione.Visible = False
	End Sub

	''' <summary>
	''' In the single-cell frame (_fraNum_0) the typed text is stored verbatim; otherwise the
	''' selection is numbered automatically.
	''' </summary>
	Private Sub cmdSceltaConferma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaConferma.Click
        With msMappaArticoli
            If _fraNum_0.Visible Then
                .SelectedCells.Item(0).Value = txtNumero.Text
            Else
                .SuspendLayout()
                numeraCaselleGriglia()
                .ResumeLayout()
            End If
            fraCambiaNumerazione.Visible = False
        End With

	End Sub

	''' <summary>
	''' Numbers the rectangle spanned by the first and last selected cells. With _optVerso_1 the
	''' roles swap: r1 and r2 hold columns, c1 and c2 hold rows, and cells are written as (col,
	''' rig), so numbering runs down each column. Example, by rows, rows 2-3, columns 1-4, start 10:
	''' row 2 gets 10-13 and row 3 gets 14-17; with _optCapo_1 both rows get 10-13. Cells skipped by
	''' scriviInCasella don't use up a number.
	''' </summary>
	Private Sub numeraCaselleGriglia()
		Dim rig, col As Short
		Dim r1, r2, c1, c2 As Short
        With msMappaArticoli

            ' With no start number nothing is written.
            If txtNumDa.Text = "" Then Exit Sub
            Dim cont As Short = CShort(txtNumDa.Text)
            If _optVerso_0.Checked = True Then
                'riga iniziale e finale
                r1 = .SelectedCells(0).RowIndex
                r2 = .SelectedCells.Item(.SelectedCells.Count - 1).RowIndex
                'colonna iniziale e finale
                c1 = .SelectedCells(0).ColumnIndex
                c2 = .SelectedCells.Item(.SelectedCells.Count - 1).ColumnIndex
            Else
                c1 = .SelectedCells(0).RowIndex
                c2 = .SelectedCells.Item(.SelectedCells.Count - 1).RowIndex

                r1 = .SelectedCells(0).ColumnIndex
                r2 = .SelectedCells.Item(.SelectedCells.Count - 1).ColumnIndex
            End If

            ' Windows lists the selected cells from the last one selected, Mono in grid order: the
            ' ends are put in Windows order, so both loops count upward over the selection's rows
            ' and columns.
            Dim t As Short = r1 : r1 = Math.Max(r1, r2) : r2 = Math.Min(t, r2)
            t = c1 : c1 = Math.Max(c1, c2) : c2 = Math.Min(t, c2)
            For rig = r2 To r1
                ' Restarts the count at the start value for each outer row or column.
                If _optCapo_1.Checked = True Then cont = CShort(txtNumDa.Text)
                For col = c2 To c1
                    If _optVerso_0.Checked = True Then
                        Call scriviInCasella(rig, col, cont)
                    Else
                        Call scriviInCasella(col, rig, cont)

                    End If
                Next col
            Next rig
        End With


    End Sub
    ''' <summary>
    ''' Writes the label only into cells that already hold a value and are not passage, bar or erase
    ''' coloured; those cells keep their text and nCont doesn't move. nCont is ByRef, so the
    ''' caller's count advances. Example: prefix "A", space checked, nCont 5 gives "A 5", and nCont
    ''' becomes 6.
    ''' </summary>
    Private Sub scriviInCasella(ByVal Riga As Short, ByVal colonna As Short, ByRef nCont As Short)

        With msMappaArticoli

            If Convert.ToString(.Item(colonna, Riga).Value) <> "" Then


                Dim tmpColor As Integer = System.Drawing.ColorTranslator.ToOle(.Item(colonna, Riga).Style.BackColor)
                If tmpColor = System.Drawing.ColorTranslator.ToOle(mdlPublic.colorePasserella) Or tmpColor = System.Drawing.ColorTranslator.ToOle(mdlPublic.coloreBar) Then Exit Sub
                If tmpColor = System.Drawing.ColorTranslator.ToOle(coloreCancellaOggetto) Then Exit Sub


                Dim miostring As String
                ' _optNum_0 and _optNum_1 are kept mutually exclusive by optNum_CheckedChanged;
                ' when neither is checked, only the number is written.
                If _optNum_0.CheckState <> CheckState.Unchecked Then 'prefisso
                    miostring = txtPref.Text & IIf(chkSpazio.CheckState <> CheckState.Unchecked, " ", "") & nCont
                ElseIf _optNum_1.CheckState <> CheckState.Unchecked Then 'suffisso
                    miostring = CStr(nCont) & IIf(chkSpazio.CheckState <> CheckState.Unchecked, " ", "") & txtSuff.Text
                Else 'solo numero
                    miostring = CStr(nCont)
                End If

                .Item(colonna, Riga).Value = miostring
                nCont = nCont + 1
            End If
        End With
	End Sub

	''' <summary>
	''' Byte.TryParse limits each side to 0-255, and the product must not exceed nLocazMax: 40 x 25
	''' = 1000 is accepted, 40 x 26 = 1040 is refused. Only the grid changes here; the database is
	''' written on save.
	''' </summary>
	Private Sub cmdSceltaRidimensionaPicture_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceltaRidimensionaPicture.Click
		Try
			Dim nLocazMax As UShort = 1000

			Dim rig As Int32 = 0, col As Int32 = 0
			If Byte.TryParse(txtNSpaziOrizzontali.Text, col) AndAlso Byte.TryParse(txtNfile.Text, rig) Then
				If rig * col <= nLocazMax Then
					msMappaArticoli.ColumnCount = CInt(txtNSpaziOrizzontali.Text)
					msMappaArticoli.RowCount = CInt(txtNfile.Text)
				Else
					MessageBox.Show("Numero di locazioni non supportato. " & vbNewLine & " Inserire dei valori tale che righe*colonne <= " & nLocazMax & " (massimo " & nLocazMax & " locazioni).")
				End If
			Else
				MessageBox.Show("Inserire valori coerenti di righe e colonne.")
			End If
		Catch ex As Exception
			MessageBox.Show("Inserire valori coerenti di righe e colonne.")
		End Try
	End Sub

	Private Sub cmdSceltaZoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSceltaZoom_0.Click, _cmdSceltaZoom_1.Click

		' The flag is true only for the first zoom button.
		RidimensionaPictureMappa((eventSender.name = _cmdSceltaZoom_0.Name), msMappaArticoli)

	End Sub
#End Region

	''' <summary>
	''' Colours the object buttons, starts in item mode, fills the size boxes from the module
	''' values, sets numbering by rows without restart, loads both lists, and finally clears the
	''' pick and the saved flag.
	''' </summary>
	Private Sub frmDisegnaArticoli_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Text = "DISEGNA MAPPA ARTICOLI"
        fgen.mdlGrafica.impostaSfondo(Me, "")
        Me.WindowState = FormWindowState.Maximized


		_cmdOggetto_1.BackColor = getColore(tipoAccessori.PASSAGGIO, Nothing)
		_cmdOggetto_2.BackColor = getColore(tipoAccessori.BAR_CASSA, Nothing)
		_cmdOggetto_3.BackColor = getColore(tipoAccessori.VUOTO, Nothing)
		_cmdOggetto_4.BackColor = getColore(tipoAccessori.NUMERAZIONE, Nothing)


		'inizializzazione del frame
		bSettori = False 'di default metto la mappa degli articoli
		CambiaDisegnoMappa(bSettori)


		txtNfile.Text = CStr(nRigheMappa)
		txtNSpaziOrizzontali.Text = CStr(nColonneMappa)

		InizializzaOptChkImg(_optVerso_0, _imgVerso_0, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(_optVerso_1, _imgVerso_1, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(_optCapo_0, _imgCapo_0, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(_optCapo_1, _imgCapo_1, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(_optNum_0, _imgNum_0, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(_optNum_1, _imgNum_1, fgen.mdlGrafica.getIconaSelezione())
		InizializzaOptChkImg(chkSpazio, imgSpazio, fgen.mdlGrafica.getIconaSelezione())

		' Checking these raises the CheckedChanged handlers, which refresh the images and lblCapo.
		_optVerso_0.Checked = True
		_optCapo_0.Checked = True
		CaricaAccessori()

        CaricaGrigliaSettori(Me.msSettori)
        msArticoli.Visible = True
        msArticoli.BringToFront()


		selezionato = 0
		bModificato = False

        Me.Show()

	End Sub
	''' <summary>
	''' Rebuilds the item list empty. The hidden column 0 holds the type code that
	''' msArticoli_CellClick and aggiornaContAccessori read, column 2 holds the quantity, and column
	''' 3 shows the colour through its back colour.
	''' </summary>
	Private Sub disegnaGrigliaAccessori()

		With msArticoli

			.SuspendLayout()

            .Rows.Clear()
            .RowTemplate.Height = 40
			.ColumnCount = 4


			.Columns(0).HeaderText = "Cod."
			.Columns(1).HeaderText = "Descrizione"
			.Columns(2).HeaderText = "Qtà"
			.Columns(3).HeaderText = "Colore"


			.Columns(0).Visible = False
			.Columns(1).Width = 100
			.Columns(2).Width = 30
			.Columns(3).Width = 60

			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
			.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DisabilitaSelezioneDataGridView(msArticoli)
			.ResumeLayout()
		End With

	End Sub

    ''' <summary>
    ''' Lists the numbered item types of the table. The grid is rebuilt even when the query returns
    ''' nothing, so an empty result leaves an empty list.
    ''' </summary>
    Private Sub CaricaAccessori()
        Dim sSQL As String
        sSQL = "Select * from queryArticoliCategorie " & _
        " where nTab=" & nTabSelezionato & " and usaIcona>=0 and usaIcona<>3 and bNumero=true order by descrizione"

        disegnaGrigliaAccessori()

        If bRsEOF(sSQL, False) Then Exit Sub

        With msArticoli
            .SuspendLayout()

            Do While Not rs.EOF
                .Rows.Add(rs("idaccessorio").Value, rs("descrizione").Value, rs("quantita").Value, "")
                ' A row with no colour shows white.
                .Item(3, .RowCount - 1).Style.BackColor = CType(If(Nullo(rs("colore")) <> "", System.Drawing.ColorTranslator.FromOle(rs("colore").Value), System.Drawing.Color.White), System.Drawing.Color)
                rs.MoveNext()
            Loop

            chiudiConnessione(False)
            .ClearSelection()
            .ResumeLayout()

        End With

    End Sub
	''' <summary>
	''' Loads the stored cells of the table into the map. With bAggiorna False, the grid is first
	''' resized from the database: the largest stored riga 9 and colonna 14 give 10 rows and 15
	''' columns. Each cell gets the type's letter and label and its colour; stored cells outside the
	''' grid are skipped.
	''' </summary>
	Private Sub disegnaMappaAccessori(ByVal bAggiorna As Boolean)
		Dim tmpCol, tmpRig As Integer
		Dim sSQL As String
		VisualizzaFormAttesa(tipoAttesa.Aggiornamento, "")
        With msMappaArticoli

            .SuspendLayout()

            .BackgroundColor = getColore(tipoAccessori.VUOTO, Nothing)
            .RowsDefaultCellStyle.BackColor = getColore(tipoAccessori.VUOTO, Nothing)

            sSQL = "Select * from tblSituazioneAccessori " & _
            "where nTab=" & nTabSelezionato & " order by riga,colonna"
            ' With nothing stored, the method returns before the grid is touched, so the map shown
            ' stays as it is.
            If bRsEOF(sSQL, False) Then .ResumeLayout() : ChiudiFormAttesa() : Exit Sub

            ' Before the form is shown, the size is taken from the text boxes.
            If Not Me.Visible Then
                nRigheMappa = CShort(txtNfile.Text)
                nColonneMappa = CShort(txtNSpaziOrizzontali.Text)
            End If

            DisegnaGrigliaMappaAccessori(Me.msMappaArticoli, nColonneMappa, True)

            If bAggiorna = False Then
                apriConnessione("Select max(riga),max(colonna) from tblSituazioneAccessori where nTab=" & nTabSelezionato, False)
                nRigheMappa = CShort(rs(0).Value + 1)
                nColonneMappa = CShort(rs(1).Value + 1)
                txtNSpaziOrizzontali.Text = CStr(nColonneMappa)
                txtNfile.Text = CStr(nRigheMappa)
                .ColumnCount = nColonneMappa
                .RowCount = nRigheMappa
                chiudiConnessione(False)
                ' The shared rs was reused for the max query, so the main query is opened again
                ' before the loop.
                apriConnessione(sSQL, False)

            End If

            tmpRig = 0
            tmpCol = 0

            Do While Not rs.EOF
                tmpRig = CInt(rs("riga").Value)
                tmpCol = CInt(rs("colonna").Value)
                If .RowCount > tmpRig And .ColumnCount > tmpCol Then
                    .Item(tmpCol, tmpRig).Value = getLetteraInizialeArticolo(CType(rs("tipo").Value, tipoAccessori), Nullo(rs("visualizzato")))
                    .Item(tmpCol, tmpRig).Style.BackColor = getColore(rs("tipo").Value, True)
                End If
                rs.MoveNext()
            Loop
            chiudiConnessione(False)

            ' Quantities are refreshed only when the form is shown and the list has rows.
            If Me.Visible And msArticoli.RowCount > 0 Then
                aggiornaContAccessori()
            End If

            .ResumeLayout()

        End With

		ClickOggetto(_cmdOggetto_0.Text, _cmdOggetto_0.Tag)
		ChiudiFormAttesa()
	End Sub
#Region "GENERICHE"
	''' <summary>
	''' Counts the stored cells of each type and writes each count into the Qtà column of the list
	''' row whose hidden code matches. Fixed types in the NUMERAZIONE-PASSAGGIO range are skipped.
	''' If no row matches, the search ends with i = RowCount, the write throws, and the empty Catch
	''' drops that type.
	''' </summary>
	Private Sub aggiornaContAccessori()
		'in caso di modifica mappa gli articoli restano uguali e bisogna aggiornare le qta
		Dim i As Short

		Dim sSQL As String = "SELECT count(*) as conteggio,tipo FROM tblSituazioneAccessori where nTab=" & nTabSelezionato & " group by tipo order by tipo"
		apriConnessione(sSQL, False)
        Dim tipoAccess As tipoAccessori
        With msArticoli
            Do While Not rs.EOF

                tipoAccess = CType(rs("tipo").Value, tipoAccessori)
                If tipoAccess >= tipoAccessori.NUMERAZIONE And tipoAccess <= tipoAccessori.PASSAGGIO Then GoTo prossimoRecord

                Try
                    If bSelezionePerNumero(rs("tipo").Value, "") Then

                        For i = 0 To .RowCount - 1
                            If VuotoNumero(.Item(0, i).Value) = rs("tipo").Value Then
                                Exit For
                            End If
                        Next i
                        .Item(2, i).Value = rs("conteggio").Value
                    End If
                Catch ex As Exception
                End Try
prossimoRecord:
                rs.CancelUpdate()
                rs.MoveNext()
            Loop
        End With

        chiudiConnessione(False)

	End Sub
	Private Sub frmDisegnaArticoli_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Cancel is read and written back unchanged, so closing is never blocked here.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

		resettaMappaAccessori()
		eventArgs.Cancel = Cancel
	End Sub
	''' <summary>
	''' Hides the frame, centres it, brings it to the front and shows it again.
	''' </summary>
	Private Sub PosizionaFrameStato()

        With msMappaArticoli

            fraCambiaNumerazione.Visible = False
            fraCambiaNumerazione.Location = getPosizioneCentraleOggetto(Me, fraCambiaNumerazione) 'centra il frame all'interno del form
            fraCambiaNumerazione.BringToFront()
            fraCambiaNumerazione.Visible = True

        End With

	End Sub
	''' <summary>
	''' One selected cell opens the narrow manual frame showing the cell's current text; several
	''' cells open the wide automatic frame.
	''' </summary>
	Private Sub visualizzaFraNumerazione()

		With msMappaArticoli
            If .SelectedCells.Count = 1 Then
                lblTextNumerazione.Text = "Numerazione manuale:"
                _fraNum_0.Visible = True
                _fraNum_1.Visible = False
                lblNumero.Text = CStr(.SelectedCells.Item(0).Value)
                fraCambiaNumerazione.Width = wCambiaNumerazioneRidotto
            Else
                lblTextNumerazione.Text = "Numerazione automatica:"
                _fraNum_0.Visible = False
                _fraNum_1.Visible = True
                fraCambiaNumerazione.Width = wCambiaNumerazioneIntero
            End If
            ' The close button is moved after the width change, so it sits at the frame's right
            ' edge in both sizes.
            cmdChiudiModifica.Left = fraCambiaNumerazione.Width - cmdChiudiModifica.Width

            PosizionaFrameStato()
        End With
	End Sub

    ''' <summary>
    ''' Rebuilds tblSituazioneAccessori from the grid, row by row, each row left to right. A cell's
    ''' type comes from its colour, and each counted type has its own running code in vtCont.
    ''' Example: three type-2 cells get codes 1, 2 and 3. If the second one was painted red in this
    ''' session, its label becomes "2". The quantities, the out-of-range sectors and the module size
    ''' are then updated, and the map is reloaded.
    ''' </summary>
    Private Sub salvaMappa()

        Dim tmpColor As Short = 0
        Dim cont As Short = 0
        contVuoti = 0
        VisualizzaFormAttesa(tipoAttesa.Salvataggio, "")
        With msMappaArticoli
            .SuspendLayout()

            eseguiQuery("Delete from tblSituazioneAccessori where nTab=" & nTabSelezionato)

            Dim strNum As String

            ' ReDim's argument is the upper bound, so the indices run from 0 to the item count.
            ReDim vtCont(getCampoDaRs("tblArticoliPrenotazione", "nTab=" & nTabSelezionato, "count(*)", Nothing, Nothing))
            For rig As Short = 0 To .RowCount - 1
                For col As Short = 0 To .ColumnCount - 1

                    strNum = .Item(col, rig).Value

                    tmpColor = getTipoDaColore(.Item(col, rig).Style.BackColor)

                    ' Uncounted colours and types beyond the array all share contVuoti.
                    If tmpColor > 0 And UBound(vtCont) >= tmpColor Then
                        cont = vtCont(tmpColor)

                        ' Red text marks cells painted by the mouse-up handler; their label is
                        ' replaced with the code they are about to get.
                        If .Item(col, rig).Style.ForeColor = Color.Red Then
                            strNum = cont + 1
                        End If


                        salvaAccessorio(strNum, cont, tmpColor, rig, col)

                        vtCont(tmpColor) = cont
                    Else
                        salvaAccessorio(strNum, contVuoti, tmpColor, rig, col)
                    End If
                Next
            Next

            ' salvaAccessorio stores 1 in bModificato, and this clears it for the whole table once
            ' every cell has been written.
            eseguiQuery("Update tblSituazioneAccessori set bModificato = false where nTab=" & nTabSelezionato)

            If Not bRsEOF("Select * from tblArticoliPrenotazione where bNumero=true and nTab=" & nTabSelezionato & " order by idaccessorio", False) Then
                While Not rs.EOF
                    ' rs(0) is used as the type code index; types outside vtCont get quantity 0.
                    If UBound(vtCont) >= rs(0).Value Then
                        If IsNumeric(vtCont(rs(0).Value)) Then
                            rs("quantita").Value = vtCont(rs(0).Value)
                        Else
                            rs("quantita").Value = 0
                        End If
                    Else
                        rs("quantita").Value = 0
                    End If
                    rs.Update()
                    rs.MoveNext()
                End While
                chiudiConnessione(False)
            End If

            ' Removes sector cells left outside the new size: with 10 rows and 15 columns, rows
            ' with colonna > 14 or riga > 9 are deleted.
            eseguiQuery("DELETE FROM tblSettoriAccessori WHERE nTab=" & nTabSelezionato & " and (colonna > " & .ColumnCount - 1 & " or riga > " & .RowCount - 1 & ")")

            ChiudiFormAttesa()

            'aggiorno le variabili con righe e colonne appena salvate
            nRigheMappa = CShort(.RowCount)
            txtNfile.Text = .RowCount
            nColonneMappa = CShort(.ColumnCount)
            txtNSpaziOrizzontali.Text = .ColumnCount

            ' Reloaded without resizing, so the grid keeps the size just saved.
            disegnaMappaAccessori(True)

            bModificato = True
            .ResumeLayout()

        End With

        MessageBox.Show("Mappa accessori salvata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
	
	''' <summary>
	''' Only a saved map makes the main form refresh its situation; otherwise closing changes
	''' nothing.
	''' </summary>
	Private Sub resettaMappaAccessori()
		If bModificato Then
			frmMappaMain.aggiornaSituazione(True)
			Exit Sub
		End If
		

	End Sub
	''' <summary>
	''' Appends one cell through the second recordset rs2, opening and closing the connection for
	''' each cell. Only cont is changed for the caller.
	''' </summary>
	Private Sub salvaAccessorio(ByVal visualizzato As String, ByRef cont As Short, ByRef tipo As Short, ByRef Riga As Short, ByRef colonna As Short)
        apriConnessione("Select * from tblSituazioneAccessori", True)
        rs2.AddNew()

        ' cont is incremented before being stored. The caller's counter advances by one per saved
        ' cell, and the codes of a type start at 1.
        cont = cont + 1

        rs2("cod_accessorio").Value = cont
        rs2("tipo").Value = tipo
        rs2("riga").Value = Riga
        rs2("colonna").Value = colonna
        rs2("bModificato").Value = 1
        rs2("nTab").Value = nTabSelezionato
        rs2("visualizzato").Value = visualizzato

        rs2.Update()

        chiudiConnessione(True)

    End Sub

	
#End Region

#Region "RICHIAMATO DAL FORM"

	''' <summary>
	''' Both images are refreshed because a change to either option can change the other.
	''' </summary>
	Private Sub optCapo_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optCapo_0.CheckedChanged, _optCapo_1.CheckedChanged
		chekka(_optCapo_0, _imgCapo_0)
		chekka(_optCapo_1, _imgCapo_1)
	End Sub

	''' <summary>
	''' Checking one of prefix or suffix unchecks the other, but both may be unchecked. Each text
	''' box is enabled only while its option is checked.
	''' </summary>
	Private Sub optNum_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optNum_0.CheckedChanged, _optNum_1.CheckedChanged
		If eventSender.Checked Then
			If eventSender.Equals(_optNum_0) Then
				_optNum_1.Checked = False
			Else
				_optNum_0.Checked = False
			End If
		End If

		chekka(_optNum_0, _imgNum_0)
		chekka(_optNum_1, _imgNum_1)

		txtPref.Enabled = _optNum_0.CheckState <> CheckState.Unchecked
		txtSuff.Enabled = _optNum_1.CheckState <> CheckState.Unchecked
	End Sub


	Private Sub optVerso_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optVerso_0.CheckedChanged, _optVerso_1.CheckedChanged
		chekka(_optVerso_0, _imgVerso_0)
		chekka(_optVerso_1, _imgVerso_1)
		' The label follows the button that raised the event.
		If eventSender.Equals(_optVerso_0) Then
			lblCapo.Text = "Per ogni riga:"
		Else
			lblCapo.Text = "Per ogni colonna:"
		End If
	End Sub


	''' <summary>
	''' Dispatches on the button's Tag; a Tag not listed does nothing.
	''' </summary>
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click
		Dim Pulsante As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

		'Button1 = SALVA
		'Button2 = AGGIORNA
		'button3 = ANNULLA
		'button4 = CANCELLA
		'button5 = CAMBIA TIPO DISEGNO (ARTICOLI/SETTORI)
		'Button6 = CHIUDI

		Select Case Pulsante.Tag
			Case "salva"
                ' Saves whichever map is showing, chosen by the visibility of the sector list.
                If msSettori.Visible Then
                    salvaSettori()
                Else
                    salvaMappa()
                End If
			Case "aggiorna"
				disegnaMappaAccessori(False)
			Case "annulla"
				' Redraws the current mode from the database, dropping any unsaved painting.
				CambiaDisegnoMappa(bSettori)
            Case "cancella"
                ' Removes every row from the grid only; the database changes only when the map is
                ' saved.
                msMappaArticoli.Rows.Clear()
            Case "chiudi"
                Me.Close()
                Exit Sub
		End Select

	End Sub

    ''' <summary>
    ''' Switches the map mode and redraws at once.
    ''' </summary>
    Private Sub Toolbar1_ButtonMenuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button5_ButtonMenu1.Click, _Toolbar1_Button5_ButtonMenu2.Click

		Select Case eventSender.Tag
			Case "articoli"
				bSettori = False
			Case "settori"
				bSettori = True
		End Select
		CambiaDisegnoMappa(bSettori)

	End Sub
	Private Sub txtNfile_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNfile.KeyPress

		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		NotNumeric(KeyAscii, txtNfile, Nothing)
		eventArgs.KeyChar = Chr(KeyAscii)
		' A KeyAscii set to 0 by the filter means the key is dropped.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNSpaziOrizzontali_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNSpaziOrizzontali.KeyPress

		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		NotNumeric(KeyAscii, txtNSpaziOrizzontali, Nothing)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNumDa_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumDa.TextChanged
		' Each of these handlers sets Confirm from its own box only, so the box edited last
		' decides.
		cmdSceltaConferma.Enabled = CBool(IIf(txtNumDa.Text <> "", True, False))
	End Sub

	Private Sub txtNumDa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumDa.KeyPress

		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		ControllaInserimentoEuro(KeyAscii, txtNumDa)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNumero_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumero.TextChanged
		cmdSceltaConferma.Enabled = CBool(IIf(txtNumero.Text <> "", True, False))
	End Sub

	Private Sub txtPref_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPref.TextChanged
		cmdSceltaConferma.Enabled = CBool(IIf(txtPref.Text <> "", True, False))
	End Sub

	Private Sub txtSuff_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSuff.TextChanged
		cmdSceltaConferma.Enabled = CBool(IIf(txtSuff.Text <> "", True, False))
	End Sub

	Private Sub chkSpazio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpazio.CheckedChanged
		chekka(chkSpazio, imgSpazio)
	End Sub

	''' <summary>
	''' Clicks on the header row (index -1) are ignored. A sector's id goes into selezionato as a
	''' positive value, so mouse-up looks up the sector's colour.
	''' </summary>
	Private Sub msSettori_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msSettori.CellClick
        If e.RowIndex = -1 Then Exit Sub
        With msSettori
            coloraRigaGriglia(msSettori, e.RowIndex, Nothing, 2)

            tmpSettoreSel = CStr(.Item(1, e.RowIndex).Value)
            selezionato = CShort(.Item(0, e.RowIndex).Value)
        End With
	End Sub

    ''' <summary>
    ''' Column 0 holds the type code and column 1 the description.
    ''' </summary>
    Private Sub msArticoli_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles msArticoli.CellClick
        'sceglie tipo oggetto da inserire
        If e.RowIndex = -1 Then Exit Sub
        With msArticoli
            coloraRigaGriglia(msArticoli, e.RowIndex, Nothing, 3)
            tmpInserimento = CStr(.Item(1, e.RowIndex).Value)
            selezionato = .Item(0, e.RowIndex).Value
        End With
    End Sub

    ''' <summary>
    ''' Paints the selection with the picked object. In sector mode a positive id takes its colour
    ''' from tblSettori, and -3 takes the getColore colour. In item mode the type gives both the
    ''' colour and the letter. Code -4 opens the numbering frame instead of painting.
    ''' </summary>
    Private Sub msMappaArticoli_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles msMappaArticoli.MouseUp

        If selezionato = 0 Or msMappaArticoli.SelectedCells.Count = 0 Then Exit Sub

        Dim num As String
        Dim coloreaux As Color
        Dim strNum As String = ""
        num = ""

        With msMappaArticoli
            .SuspendLayout()
            If msSettori.Visible Then


                num = CStr(msSettori.RowCount - 1)

                If selezionato > 0 Then
                    coloreaux = System.Drawing.ColorTranslator.FromOle(getCampoDaRs("tblSettori", "idsettore=" & selezionato & " and nTab=" & nTabSelezionato, "colore", Nothing, Nothing))

                ElseIf selezionato = -3 Then
                    coloreaux = getColore(selezionato, Nothing)
                End If
            Else

                num = getCampoDaRs("tblArticoliPrenotazione", "nTab=" & nTabSelezionato, "count(*)", Nothing, Nothing)
                coloreaux = getColore(selezionato, Nothing)
                strNum = getLetteraInizialeArticolo(CType(selezionato, tipoAccessori), "")
            End If


            If selezionato = -4 Then
                'NUMERAZIONE
                If .SelectedCells.Item(0).Value <> "" Then
                    visualizzaFraNumerazione()
                Else
                    fraCambiaNumerazione.Visible = False
                End If


                .ResumeLayout()
                Exit Sub
            End If
            For Each c As DataGridViewCell In msMappaArticoli.SelectedCells
                ' Cells that already have the colour keep their text. Red text marks a new item
                ' cell for salvaMappa; sector cells get black text.
                If c.Style.BackColor <> coloreaux Then
                    c.Style.BackColor = coloreaux
                    If Not msSettori.Visible Then
                        c.Style.ForeColor = Color.Red
                        c.Value = strNum
                    Else
                        c.Style.ForeColor = Color.Black
                    End If
                End If
            Next
            .ResumeLayout()
            ' Clearing the selection keeps the next click from repainting these cells.
            .ClearSelection()
        End With
    End Sub

    Private Sub btnAdattaMappa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdattaMappa.Click
        ' Calls the same layout helper as disegnaMappaAccessori, but with the flag false and
        ' without reloading any data.
        DisegnaGrigliaMappaAccessori(Me.msMappaArticoli, nColonneMappa, False)
    End Sub

#End Region
End Class
