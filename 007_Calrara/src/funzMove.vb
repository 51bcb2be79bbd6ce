' Wraps a form's controls in objMove entries and reacts to their mouse events, either as a layout
' editor (design mode) or at run time. InizializzaOggettiMovimento walks a container depth-first,
' and CreaNuovoOggetto appends each wrapper to oggettiMovimento and sends all five of its events
' to oggettoCliccato. That handler stores the object in objCorrente. In design mode it shows a
' floating property panel built by SettaGrigliaProprieta; otherwise it runs the associated
' function or shows the form's panQuantita panel. The grid handlers write edits back to
' objCorrente, so objCorrente must be set before any of them runs.
Imports System.Windows.Forms

Module funzMove
    ''' <summary>
    ''' Gates SettaGrigliaProprieta: while False, clicking an object in design mode selects it but
    ''' shows no property panel.
    ''' </summary>
    Public bProprietaOggetto As Boolean = False

    ''' <summary>
    ''' Holds one wrapper per registered control, in creation order; the index of each entry is the
    ''' count passed to CreaNuovoOggetto when it was made.
    ''' </summary>
    Public oggettiMovimento() As objMove
    ''' <summary>
    ''' The object most recently clicked, pressed or dragged; the property grid, the preview panel
    ''' and the lock toggle all read or change this object.
    ''' </summary>
    Public objCorrente As objMove

    ''' <summary>
    ''' Set only once, by the first InizializzaOggettiMovimento call. SettaGrigliaProprieta adds the
    ''' property panel to this container and subtracts its Location when placing the panel.
    ''' </summary>
    Public strPadreOggetti As Control
    Public nomePadreOggetti As String
    Public cForm As Control
    Public bTastieraVirtuale As Boolean = False

    ''' <summary>
    ''' Holds the property panel's grid, panel, button and label. InizializzaGrigliaProprieta
    ''' recreates any of them that is missing or disposed.
    ''' </summary>
    Public objProprietaCorrente As objProprieta = New objProprieta

    Private panAnteprima As Panel

    Public Structure objProprieta
        Public dgvProprieta As DataGridView
        Public panProprieta As Panel
        Public btnProprieta As Button
        Public lblProprieta As Label
    End Structure

    ''' <summary>
    ''' Registers every child of padre, and all their descendants, starting at array index indice;
    ''' it returns the next free index. Example: a panel with two buttons, starting at 0, fills
    ''' indexes 0 to 2 and returns 3.
    ''' </summary>
    Public Function InizializzaOggettiMovimento(ByRef f As Form, ByRef padre As Control, ByRef indice As Integer, Optional ByVal strPadre As String = "", Optional bProgettazione As Boolean = True) As Integer
        Dim nCount As Integer = indice

        ' A non-empty strPadre replaces padre with the first control of that name found anywhere
        ' below it. Because padre is ByRef, the caller's variable changes too.
        If Not String.IsNullOrEmpty(strPadre) Then
            padre = padre.Controls.Find(strPadre, True).GetValue(0)
        End If

        If strPadreOggetti Is Nothing Then
            strPadreOggetti = padre
        End If

        For Each c As Control In padre.Controls
            If isObjSpostabile(c) Then
                CreaNuovoOggetto(c, f, bProgettazione, nCount)
            End If
        Next

        Return nCount
    End Function

    ''' <summary>
    ''' Every control currently qualifies, so every child of the container is registered.
    ''' </summary>
    Public Function isObjSpostabile(ByRef c As Control) As Boolean
        Return True
    End Function

    Public Sub ImpostaProprietaBaseNuovoOggetto(ByRef c As Control)
        c.Location = New Drawing.Point(0, 0)
        c.Size = New Drawing.Size(60, 60)
        ' Gives the new control a name built from the current time down to the clock's
        ' sub-millisecond digits.
        c.Name = getNomeCasualeOggetto()
    End Sub

    Public Function getNomeCasualeOggetto() As String
        Dim nome As String

        ' The name differs from an earlier one only if the clock value has changed between the two
        ' calls.
        nome = "oggetto" & Now.ToString("yyyyMMddHHmmssfffffff")

        Return nome
    End Function

    ''' <summary>
    ''' Used for controls added at run time. Unless bGiaImpostato is set, the control is first reset
    ''' to the top-left corner at 60x60, then added to padre and registered in design mode.
    ''' </summary>
    Public Sub CreaNuovoOggetto(ByRef c As Control, ByRef f As Form, ByRef padre As Control, Optional bGiaImpostato As Boolean = False, Optional ByRef ht_prop_custom As Hashtable = Nothing)
        If Not bGiaImpostato Then
            ImpostaProprietaBaseNuovoOggetto(c)
        End If

        padre.Controls.Add(c)

        ' Appends at the current array length. Because the length is a property value, the
        ' incremented count is not passed back here.
        Call CreaNuovoOggetto(c, f, True, oggettiMovimento.Length, ht_prop_custom)
    End Sub

    ''' <summary>
    ''' Places a wrapper at index nCount, then advances nCount and recurses into c's own children,
    ''' so a parent always takes a lower index than its children.
    ''' </summary>
    Public Sub CreaNuovoOggetto(ByRef c As Control, ByRef f As Form, ByRef bProgettazione As Boolean, ByRef nCount As Integer, Optional ByRef ht_prop_custom As Hashtable = Nothing)
        ' The upper bound becomes exactly nCount, so the array ends up with nCount+1 elements; any
        ' entries past nCount are dropped.
        ReDim Preserve oggettiMovimento(nCount)

        oggettiMovimento(nCount) = New objMove(c, f, bProgettazione, IIf(ht_prop_custom Is Nothing, New Hashtable, ht_prop_custom))

        If Not oggettiMovimento(nCount) Is Nothing Then
            ' All five events go to one handler, which tells them apart by its TipoClick argument.
            AddHandler oggettiMovimento(nCount).ClickEvent, AddressOf oggettoCliccato
            AddHandler oggettiMovimento(nCount).MouseDownEvent, AddressOf oggettoCliccato
            AddHandler oggettiMovimento(nCount).MouseMoveEvent, AddressOf oggettoCliccato
            AddHandler oggettiMovimento(nCount).MouseUpEvent, AddressOf oggettoCliccato
            AddHandler oggettiMovimento(nCount).MousePressedEvent, AddressOf oggettoCliccato
        End If

        nCount += 1

        If c.Controls.Count > 0 Then
            ' The recursion starts at the updated nCount and hands back the next free index, so
            ' the indexes of sibling subtrees stay contiguous.
            nCount = InizializzaOggettiMovimento(f, c, nCount, , bProgettazione)
        End If

    End Sub


    ''' <summary>
    ''' Dispatches on the event type. In design mode a click opens the property panel, and a drag or
    ''' long press hides it. At run time a click runs the associated function, a long press shows
    ''' the quantity panel and a mouse down hides it.
    ''' </summary>
    Public Sub oggettoCliccato(ByRef refOggetto As objMove, ByVal index As Integer, ByVal tipo As TipoClick)

        Select Case tipo

            Case TipoClick.Click

                If refOggetto.InProgettazione Then
                    objCorrente = refOggetto
                    SettaGrigliaProprieta()
                Else
                    If refOggetto.EseguiFunzione Then
                        objCorrente = refOggetto
                        Call ChiamaFunzioneAssociata(Nothing)
                    End If
                End If


            Case TipoClick.MouseDown
                If refOggetto.InProgettazione Then

                Else
                    objCorrente = refOggetto
                    NascondiAnteprima()
                End If

            Case TipoClick.MouseMove
                ' The panel is hidden only while the button is held, so a plain hover leaves it
                ' open.
                If refOggetto.isMousePremuto Then

                    If refOggetto.InProgettazione Then
                        objCorrente = refOggetto
                        NascondiProprieta()
                    End If

                End If

            Case TipoClick.MouseUp

            Case TipoClick.MousePressed
                If refOggetto.InProgettazione Then
                    NascondiProprieta()
                Else
                    objCorrente = refOggetto
                    VisualizzaPanAnteprima()
                End If

        End Select
    End Sub

    Public Sub VisualizzaPanAnteprima()
        ' The indexer searches only the direct children of the top-level form, and it returns
        ' Nothing when no control named panQuantita is there.
        Dim cPanAnteprima As Control = objCorrente.Controllo.TopLevelControl.Controls("panQuantita")

        If Not cPanAnteprima Is Nothing Then
            ' The selected article id is set before the panel is shown; Codice must convert to an
            ' Integer.
            objListe.idArticoloSelezionato = CInt(objCorrente.Codice)
            cPanAnteprima.Visible = True
            cPanAnteprima.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Skipped right after a grid row drag, so the same mouse action does not also open the editor.
    ''' Sender is late-bound and must expose Visible and Text.
    ''' </summary>
    Public Sub VisualizzaTastieraVirtuale(ByVal sender As Object, ByVal e As EventArgs)
        If bDrag Then
            Exit Sub
        End If

        With sender
            If Not .Visible Then
                Exit Sub
            End If

            .Text = VuotoNumero(frmSceltaOrario.visualizzaXQuantita(.Text))
        End With
    End Sub

    ''' <summary>
    ''' Passes the preview text box content as the only parameter to the associated function, then
    ''' hides the preview.
    ''' </summary>
    Private Sub btnEseguiFunzione(ByVal sender As Object, ByVal e As EventArgs)

        Dim txtPanAnteprima As Control = panAnteprima.Controls("txtPanAnteprima")
        Dim params() As String = {txtPanAnteprima.Text}

        Call ChiamaFunzioneAssociata(params)

        NascondiAnteprima()

    End Sub

    Private Sub InizializzaPannelloAnteprima(ByRef pan As Panel)
        Dim dimensione As Size = objCorrente.Controllo.Size + New Size(20, 20)
        Dim posizione As Point = objCorrente.Controllo.Location + New Point(dimensione.Width * 2, dimensione.Height * 2)

        objCorrente.Controllo.Bounds.Inflate(20, 20)

        With panAnteprima
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
        End With
    End Sub

    ''' <summary>
    ''' Needs objCorrente to be set, because it reaches the form through that object's control.
    ''' </summary>
    Public Sub NascondiAnteprima()
        Dim cPanAnteprima As Control = objCorrente.Controllo.TopLevelControl.Controls("panQuantita")

        If Not cPanAnteprima Is Nothing Then
            cPanAnteprima.Visible = False
        End If
    End Sub

    Private bMousePremuto As Boolean

    ''' <summary>
    ''' Set when a row drag starts and cleared on the next cell mouse down. It stops the mouse-up
    ''' handler and the keyboard popup from acting on the drag's release.
    ''' </summary>
    Private bDrag As Boolean


    Private Sub CellaPremuta(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        bMousePremuto = True
        bDrag = False
    End Sub


    ''' <summary>
    ''' A left-button move over a data row whose value is not empty starts dragging that row.
    ''' DoDragDrop runs the drag loop until the drop ends.
    ''' </summary>
    Private Sub CellaSpostata(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)

        If e.Button = MouseButtons.Left Then

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If objProprietaCorrente.dgvProprieta.Item(1, e.RowIndex).Value Is Nothing Then
                Exit Sub
            End If

            bDrag = True

            objProprietaCorrente.dgvProprieta.DoDragDrop(objProprietaCorrente.dgvProprieta.Rows(e.RowIndex), DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Acts on a plain click (a release with no drag), choosing by the row's Tag. A Text row enters
    ''' edit mode and a Locked row toggles locking. The other tags do nothing.
    ''' </summary>
    Private Sub CellaRilasciata(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        If bDrag Then
            Exit Sub
        End If

        With objProprietaCorrente.dgvProprieta

            If Not .Visible Then
                Exit Sub
            End If

            If .CurrentCell.RowIndex < 0 Then
                Exit Sub
            End If

            Select Case .CurrentRow.Tag.ToString
                Case "Text"
                    .CurrentCell = .Item(1, .CurrentCell.RowIndex)
                    ' The grid's EditMode is EditProgrammatically, so this call is the only way a
                    ' value cell becomes editable.
                    .BeginEdit(True)
                    If bTastieraVirtuale Then
                        Call TastieraVirtuale("type=nonumbers type=notext")
                    End If
                Case "BackgroundImage"
                Case "GetFunction"
                Case "GetFunctionParameters"
                Case "Locked"
                    objCorrente.Locked = Not objCorrente.Locked
                    .SelectedCells(1).Value = getTestoBloccoProprieta()
                    ' Rebuilding the grid also refreshes the button caption and resets the current
                    ' cell to the first row.
                    SettaGrigliaProprieta()
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Runs on CurrentCellDirtyStateChanged and reacts only to cells in the value column of the
    ''' current row.
    ''' </summary>
    Private Sub CellaCambiata(ByVal sender As Object, ByVal e As EventArgs)

        With objProprietaCorrente.dgvProprieta

            If Not .Visible Then
                Exit Sub
            End If

            If .CurrentCell.RowIndex < 0 Then
                Exit Sub
            End If

            If .CurrentCell.ColumnIndex = 0 Then
                Exit Sub
            End If

            Dim valoreCella As String = .Item(1, .SelectedCells(0).RowIndex).Value
            ' Static, so it keeps its value between calls. The first dirty notice while a Text
            ' cell is being edited only clears it; the next notice writes the value and sets it
            ' again. Example: typing flips it to False with nothing written, and the following
            ' notice copies the text to objCorrente and to its control.
            Static objCorrenteLoad As Boolean = True


            Select Case .CurrentRow.Tag.ToString
                Case "Text"
                    If Not .CurrentCell.IsInEditMode Or Not objCorrenteLoad Then

                        objCorrente.Text = valoreCella
                        objCorrenteLoad = True
                        objCorrente.Controllo.Text = valoreCella
                    Else
                        objCorrenteLoad = False
                    End If
                Case "BackgroundImage"
                Case "GetFunction"
                Case "GetFunctionParameters"
                Case "Locked"
                    objCorrente.Locked = Not objCorrente.Locked
                    .SelectedCells(1).Value = getTestoBloccoProprieta()
                    SettaGrigliaProprieta()
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Adds up Location from Ctrl up through its parents until the parent is Frm. Example: a
    ''' control at (10,20) inside a panel at (100,50) on the form gives (110,70). Frm must be an
    ''' ancestor of Ctrl.
    ''' </summary>
    Private Function CalculatePosition(ByVal Frm As Form, ByVal Ctrl As Control) As Point
        If Ctrl.Parent Is Frm Then
            Return Ctrl.Location
        Else
            Return Ctrl.Location + CalculatePosition(Frm, Ctrl.Parent)
        End If
    End Function

    Private Sub NascondiProprieta()

        If Not objProprietaCorrente.panProprieta Is Nothing Then
            objProprietaCorrente.panProprieta.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Creates each piece of the property panel only when it is missing or disposed. Event handlers
    ''' are attached only when the grid is created, so repeated calls do not add duplicates.
    ''' </summary>
    Private Sub InizializzaGrigliaProprieta()

        With objProprietaCorrente

            If .dgvProprieta Is Nothing OrElse .dgvProprieta.IsDisposed Then

                .dgvProprieta = New DataGridView

                With .dgvProprieta
                    .BorderStyle = BorderStyle.FixedSingle
                    .CellBorderStyle = DataGridViewCellBorderStyle.None
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeColumns = True
                    .AllowUserToResizeRows = False
                    .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .MultiSelect = False
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                    .RowTemplate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                    AddHandler .CurrentCellDirtyStateChanged, AddressOf CellaCambiata
                    AddHandler .CellMouseDown, AddressOf CellaPremuta
                    AddHandler .CellMouseMove, AddressOf CellaSpostata
                    AddHandler .CellMouseUp, AddressOf CellaRilasciata
                End With

            End If

            If .panProprieta Is Nothing OrElse .panProprieta.IsDisposed Then
                .panProprieta = New Panel
                With .panProprieta
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = Color.DodgerBlue
                End With
                .panProprieta.Name = "panProprieta"
            End If

            If .lblProprieta Is Nothing OrElse .lblProprieta.IsDisposed Then
                .lblProprieta = New Label
                With .lblProprieta
                    .Location = New Drawing.Point(3, 10)
                    .Text = "Proprietà dell'oggetto selezionato"
                    .ForeColor = Color.White
                    .BackColor = Color.Transparent
                    .AutoSize = True
                End With
                .panProprieta.Controls.Add(.lblProprieta)
            End If

            If .btnProprieta Is Nothing OrElse .btnProprieta.IsDisposed Then
                .btnProprieta = New Button
                With .btnProprieta
                    .Size = New Size(40, 30)
                    .BackColor = Color.White

                    ' The X button hides the panel but keeps it, so the next selection reuses it.
                    AddHandler .Click, Sub() NascondiProprieta()
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the property rows for objCorrente, sizes the grid to fit the visible rows, and
    ''' places the panel just below the selected control. The panel is flipped left or up when it
    ''' would pass the form's edge.
    ''' </summary>
    Public Sub SettaGrigliaProprieta()

        If Not bProprietaOggetto Then
            Exit Sub
        End If

        InizializzaGrigliaProprieta()

        Dim [dim] As Size

        With objProprietaCorrente

            With .dgvProprieta

                If .IsDisposed Then
                    objProprietaCorrente.dgvProprieta = New DataGridView
                End If

                ' Columns and the row template are set up only on the grid's first use; later
                ' calls only replace the rows.
                If .ColumnCount = 0 Then
                    .RowHeadersVisible = False
                    .ColumnCount = 2
                    .ColumnHeadersVisible = True
                    .Columns(0).HeaderText = "Proprietà"
                    .Columns(1).HeaderText = "Valore"
                    .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns(0).Width = 100
                    .Columns(1).Width = 120
                    .Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(0).CellTemplate.Style.Font = New Font(.Font.Name, 8, FontStyle.Bold)
                    .Columns(1).CellTemplate.Style.Font = New Font(.Font.Name, 9, FontStyle.Regular)
                    .RowTemplate.Resizable = DataGridViewTriState.False
                    .ScrollBars = ScrollBars.None
                    .RowTemplate.Height = 50
                End If

                Dim i As Short = 0
                Dim nRigheVisibili As Short = 0
                ' Rows are cleared and added back in a fixed order, and the index i tracks each
                ' new row so its Tag, which the cell handlers dispatch on, can be set.
                .Rows.Clear()

                .Rows.Add("Descrizione", objCorrente.Text)
                .Rows(i).Tag = "Text"
                .Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                i += 1
                nRigheVisibili += 1

                Dim cellBackground As New DataGridViewImageCell
                cellBackground.Style.NullValue = Nothing
                cellBackground.Value = objCorrente.BackgroundImage
                cellBackground.ImageLayout = DataGridViewImageCellLayout.Zoom
                .Rows.Add("Sfondo", "")
                .Item(1, i) = cellBackground
                .Rows(i).Tag = "BackgroundImage"
                .Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                i += 1
                nRigheVisibili += 1

                .Rows.Add("Funzione associata", objCorrente.GetFunction)
                .Rows(i).Tag = "GetFunction"
                .Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                i += 1
                nRigheVisibili += 1

                Dim cellLocked As New DataGridViewButtonCell
                cellLocked.Value = getTestoBloccoProprieta()
                cellLocked.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                cellLocked.Style.Padding = New Padding(3)
                .Rows.Add("Movimento", "")
                .Item(1, i) = cellLocked
                .Rows(i).Height = 50
                .Rows(i).Tag = "Locked"
                i += 1
                nRigheVisibili += 1

                ' The price row appears only for a positive cost, so the row count varies by one.
                If objCorrente.Costo > 0 Then
                    .Rows.Add("Prezzo", objCorrente.Costo)
                    .Rows(i).Tag = "Costo"
                    .Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Rows(i).Visible = True
                    i += 1
                    nRigheVisibili += 1
                End If

                .Rows.Add("Parametri funzione", objCorrente.GetFunctionParameters)
                .Rows(i).Tag = "GetFunctionParameters"
                .Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Rows(i).Visible = False
                i += 1
                ' This excludes the hidden parameters row. Without a price, i reaches 5 and 4 rows
                ' are visible; with a price, i reaches 6 and 5 are visible.
                nRigheVisibili = i - 1

                cForm = objCorrente.Controllo.TopLevelControl
                ' The grid sits just below the close button, which occupies the panel's top strip.
                .Location = New Drawing.Point(-1, objProprietaCorrente.btnProprieta.Height)


                ' Width is 100+120+1 = 221. Height is 50 per visible row plus the header, so 4
                ' rows give 200 plus the header height.
                [dim] = New Size(.Columns(0).Width + .Columns(1).Width + 1, .RowTemplate.Height * nRigheVisibili + .ColumnHeadersHeight)
                .Size = [dim]
                ' The panel must also hold the button strip above the grid, so its height grows by
                ' the grid's top offset plus 2.
                [dim].Height += (.Top + 2)

                .CurrentCell = .Item(0, 0)
                .ClearSelection()
                .BringToFront()
            End With

            With .btnProprieta
                ' The button is aligned to the right edge with a 3-pixel margin: 221-40-3 = 178.
                .Location = New Drawing.Point([dim].Width - .Width - 3, 0)
                .Text = "X"
            End With

            With .panProprieta
                .Size = [dim]

                ' Converts the control's form position into the coordinate space of
                ' strPadreOggetti. The panel is then placed directly under the control.
                Dim pos As Point = CalculatePosition(cForm, objCorrente.Controllo) - strPadreOggetti.Location
                pos += New Point(0, objCorrente.Controllo.Height)

                .Location = pos

                If pos.X + [dim].Width >= cForm.Width Then
                    ' If the panel would pass the right edge, it moves left by its own width, so
                    ' its right edge meets the control's left edge.
                    .Location = pos - New Point([dim].Width, 0)
                End If

                If pos.Y + [dim].Height >= cForm.Height Then
                    ' If the panel would pass the bottom edge, it moves up by its own height plus
                    ' the control's height, so its bottom edge meets the control's top.
                    .Location = .Location - New Point(0, [dim].Height) - New Size(0, objCorrente.Controllo.Height)
                End If

                .Controls.Add(objProprietaCorrente.btnProprieta)
                .Controls.Add(objProprietaCorrente.dgvProprieta)
                strPadreOggetti.Controls.Add(objProprietaCorrente.panProprieta)
                .Visible = True
                .BringToFront()
            End With
        End With

    End Sub

    ''' <summary>
    ''' The caption names the action the button will take, so a locked object shows the unlock text.
    ''' </summary>
    Private Function getTestoBloccoProprieta() As String
        getTestoBloccoProprieta = IIf(objCorrente.Locked, "Sblocca movimento", "Blocca movimento")
    End Function
End Module
