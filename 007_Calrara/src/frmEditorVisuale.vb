' Implements the visual editor window where a layout of movable controls is built by dragging
' templates, images and functions onto a container and is then saved, reloaded or previewed. The
' objects being edited live in the oggettiMovimento array and in objCorrente, both shared with the
' imported modules; this form fills, empties and snapshots them. The form also sets cForm and
' nomePadreOggetti so the module routines know which form and container they work on. Two side
' lists, one of images and one of functions found by reflection, are shown below their picture
' box, scrolled by buttons or a repeating timer, and hand rows to drag and drop.
Imports Calrara.mdlEditorFunzioniOggetti
Imports Calrara.mdlEditorPosOggetti
Imports Calrara.funzMove
Imports System.Reflection

Public Class frmEditorVisuale

    ''' <summary>
    ''' Fixed image files used for the sample product rows and for random backgrounds;
    ''' Image.FromFile throws if a file is not there.
    ''' </summary>
    Private Const pathImg1 As String = "C:\Documents and Settings\All Users\Documenti\Immagini\Immagini campione\Colline azzurre.jpg"
    Private Const pathImg2 As String = "C:\Documents and Settings\All Users\Documenti\Immagini\Immagini campione\Tramonto.jpg"
    Private Const pathImg3 As String = "C:\Documents and Settings\All Users\Documenti\Immagini\Immagini campione\Inverno.jpg"
    Private Const pathImg4 As String = "C:\Documents and Settings\All Users\Documenti\Immagini\Immagini campione\Ninfee.jpg"


    ''' <summary>
    ''' One shared generator, so values drawn in quick succession don't repeat the way separately
    ''' created Random instances can.
    ''' </summary>
    Private Shared ReadOnly GeneratoreCasuale As New System.Random()

    ''' <summary>
    ''' Returns a value from MinNumber up to but not including MaxNumber, since Random.Next excludes
    ''' its upper bound; RandomNumber(5, 1) swaps to (1, 5) and yields 1 to 4, and equal bounds
    ''' return that bound.
    ''' </summary>
    Public Function RandomNumber(ByVal MaxNumber As Integer, _
                                 Optional ByVal MinNumber As Integer = 0) As Integer

        Dim Generator As System.Random = GeneratoreCasuale

        'Exchange MinNumber and MaxNumber if Min > Max 
        If MinNumber > MaxNumber Then
            Dim iTmp As Integer = MinNumber
            MinNumber = MaxNumber
            MaxNumber = iTmp
        End If


        Return Generator.Next(MinNumber, MaxNumber)

    End Function

    Private strFormContenitore As String
    ''' <summary>
    ''' Full height of the list panel, kept at load so CaricaPanElenco can restore it after
    ''' shrinking it for the function list.
    ''' </summary>
    Private hPanElenco As Integer

    ''' <summary>
    ''' Startup order matters: the movement objects are initialised on panMain before the lists are
    ''' filled, and the shared form and container references are set last.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strFormContenitore = "panMain"
        InizializzaOggettiMovimento(Me, Me, 0, strFormContenitore, True)


        Me.WindowState = FormWindowState.Maximized
        Me.Location = New Point(0, 0)
        ' Point with a single integer packs X in the low 16 bits and Y in the high 16, so a tools
        ' panel 200 wide places the container 205 pixels to its right on the same row.
        strPadreOggetti.Location = panStrumenti.Location + New Point(panStrumenti.Width + 5)

        CaricaImmaginiPredefinite()
        CaricaFunzioniPredefinite()

        ' Read before any CaricaPanElenco call changes the panel height.
        hPanElenco = panImgDefault.Height

        With DataGridView1
            ' Five plain columns are created; column 1 later receives image cells, and the last
            ' holds the action text.
            .ColumnCount = 5
            .Columns(0).Visible = True
            .Columns(1).Visible = True
            .Columns(2).Visible = True
            .Columns(3).Visible = True

            Const nImgIndex As Short = 1


            'Set column 1 to be an Image column '
            .Columns(nImgIndex).ValueType = GetType(DataGridViewImageCell)


            'Create an Image cell '
            Dim imgCell As New DataGridViewImageCell
            imgCell.Style.NullValue = Nothing  'necessary in case of no value '
            imgCell.Value = Image.FromFile(pathImg1)
            imgCell.ImageLayout = DataGridViewImageCellLayout.Zoom

            'Add a row '
            .Rows.Add("0000", "", "Prodotto1", "1,25", "Aggiungi al conto")
            ' Replaces the empty string just added in column 1 with the zoomed image cell.
            .Item(nImgIndex, 0) = imgCell

            .Rows(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            'Create another Image cell '
            imgCell = New DataGridViewImageCell
            imgCell.Style.NullValue = Nothing  'necessary in case of no value '
            imgCell.Value = Image.FromFile(pathImg2)
            imgCell.ImageLayout = DataGridViewImageCellLayout.Zoom


            'Add a row '
            .Rows.Add("0001", "", "Prodotto2", "2,00", "Aggiungi al conto")
            .Item(nImgIndex, 1) = imgCell

            Dim index As Int16
            ' Tagging every row "Prodotto" marks the row kind, which travels with the row when it
            ' is dragged.
            For index = 0 To .RowCount - 1
                .Rows(index).Tag = "Prodotto"
            Next
        End With

        cForm = Me
        nomePadreOggetti = strFormContenitore

    End Sub

    ''' <summary>
    ''' Fills the image list with ten rows, each one of the four sample images picked at random;
    ''' editing is left to code only.
    ''' </summary>
    Private Sub CaricaImmaginiPredefinite()
        With dgvImgDefault
            Dim index As Int32
 
            .Rows.Clear()

            .RowTemplate.Height = 50
            .EditMode = DataGridViewEditMode.EditProgrammatically

            For index = 1 To 10
                ' Values are 1 to 4, so every pass matches one case and adds exactly one row,
                ' making RowCount - 1 the row just added.
                Select Case RandomNumber(5, 1)
                    Case 1
                        .Rows.Add(Image.FromFile(pathImg1), "Colline Colline Colline Colline Colline Colline")
                    Case 2
                        .Rows.Add(Image.FromFile(pathImg3), "Inverno")
                    Case 3
                        .Rows.Add(Image.FromFile(pathImg4), "Ninfee")
                    Case 4
                        .Rows.Add(Image.FromFile(pathImg2), "Tramonto")
                End Select
                .Rows(.RowCount - 1).Tag = "BackgroundImage"
            Next

        End With
    End Sub

    ''' <summary>
    ''' Finds by reflection the public shared methods of mdlEditorFunzioniOggetti whose names start
    ''' with "f_" and lists them with readable names.
    ''' </summary>
    Private Sub CaricaFunzioniPredefinite()
        'carica tutte le funzioni con l'estensione f_ inerenti alla gestione della visualizzazione del menu

        With dgvFunzDefault

            .Rows.Clear()

            .RowTemplate.Height = 50
            .EditMode = DataGridViewEditMode.EditProgrammatically

            Dim t = GetType(mdlEditorFunzioniOggetti)
            Dim listaMetVisInizio As MethodInfo() = t.GetMethods()

            Dim nInizio As Integer = "f_".Length
            Dim strVis As String = ""

            For Each met As MethodInfo In listaMetVisInizio
                ' Module members compile as shared, so IsStatic picks them up; the prefix test
                ' keeps only names beginning with "f_".
                If met.IsStatic And met.IsPublic And Mid(met.Name, 1, nInizio) = "f_" Then

                    ' Every "f_" is removed and underscores become spaces, so a method named
                    ' f_Apri_Menu is shown as "Apri Menu".
                    strVis = met.Name.Replace("f_", "")
                    strVis = strVis.Replace("_", " ")
                    ' The hidden second column holds the method's ParameterInfo array, or an empty
                    ' string when it takes no parameters.
                    .Rows.Add(strVis, IIf(met.GetParameters().Length = 0, "", met.GetParameters()))
                End If
            Next

            Dim index As Int16
            For index = 0 To .RowCount - 1
                .Rows(index).Tag = "GetFunction"
            Next

            .Columns(0).Visible = True
            .Columns(1).Visible = False

        End With

    End Sub


    ''' <summary>
    ''' Snapshot of oggettiMovimento taken before a preview.
    ''' </summary>
    Private tmpDati() As objMove
    Private Sub SalvaTmpDati()
        ' Resize then copy makes tmpDati match the current array in length and elements.
        Array.Resize(tmpDati, oggettiMovimento.Length)
        Array.Copy(oggettiMovimento, tmpDati, oggettiMovimento.Length)
    End Sub

    Private Sub RipristinaTmpDati()
        ' Undoes whatever the preview load did to the array's length and elements.
        Array.Resize(oggettiMovimento, tmpDati.Length)
        Array.Copy(tmpDati, oggettiMovimento, tmpDati.Length)

    End Sub


    ''' <summary>
    ''' Saving must come before CaricaPosizioneOggetti, and ShowDialog blocks until the preview
    ''' closes, so the restore runs only afterwards; a form shown as a dialog is not disposed on
    ''' close, hence the explicit Dispose.
    ''' </summary>
    Private Sub AnteprimaSchema()

        SalvaTmpDati()

        Dim FormAnteprima As New Form
        CaricaPosizioneOggetti(FormAnteprima, False)
        FormAnteprima.WindowState = FormWindowState.Maximized
        FormAnteprima.ShowDialog()
        RipristinaTmpDati()
        FormAnteprima.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the saved layout: the movement array is emptied, the container control found by name
    ''' is removed from the form, and CaricaPosizioneOggetti rebuilds it before it is placed beside
    ''' the tools panel again.
    ''' </summary>
    Private Sub Carica()

        'cancello tutti gli elementi movimento
        Array.Resize(oggettiMovimento, 0)

        'remove all objects 
        Me.Controls.Remove(TrovaOggettoInForm(Me, strPadreOggetti.Name))
        'load all saved objects
        CaricaPosizioneOggetti(Me, True)

        strPadreOggetti.Location = panStrumenti.Location + New Point(panStrumenti.Width + 5)

        ' Set again because the reload replaces the container the modules refer to.
        cForm = Me
        nomePadreOggetti = strFormContenitore
    End Sub

    Private Sub btnImmagineTutti_Click(sender As Object, e As EventArgs) Handles btnImmagineTutti.Click
        Dim ctrDinamic As Control 'controllo nel form creato dinamicamente

        ' Each direct child of the current object's control gets one of the four sample images
        ' chosen at random.
        For Each ctrDinamic In objCorrente.Controllo.Controls

            Select Case RandomNumber(5, 1)
                Case 1
                    ctrDinamic.BackgroundImage = Image.FromFile(pathImg1)
                Case 2
                    ctrDinamic.BackgroundImage = Image.FromFile(pathImg3)
                Case 3
                    ctrDinamic.BackgroundImage = Image.FromFile(pathImg4)
                Case 4
                    ctrDinamic.BackgroundImage = Image.FromFile(pathImg2)
            End Select

        Next
       
        SettaGrigliaProprieta()
    End Sub

    ''' <summary>
    ''' Selects or deselects only objects whose parent is the current object's control, and sets
    ''' their BrotherMovement to the same flag; with no current object nothing changes.
    ''' </summary>
    Private Sub SelezionaTuttiOggetti(bSeleziona As Boolean)
        If objCorrente Is Nothing Then Exit Sub

        Dim ctrObj As objMove = Nothing
        For index As Integer = 0 To oggettiMovimento.Length - 1

            If Not oggettiMovimento(index).Parent Is Nothing Then
                'prende tutti gli oggetti che hanno come papà l'oggetto selezionato, elimina tutti gli oggetti del pannello corrente contenitore
                If ReferenceEquals(oggettiMovimento(index).Parent, objCorrente.Controllo) Then
                    If bSeleziona Then
                        oggettiMovimento(index).SelectObject()
                    Else
                        oggettiMovimento(index).DeselectObject()
                    End If
                    oggettiMovimento(index).BrotherMovement = bSeleziona
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Starts an empty layout: the movement array and the container's children are cleared, then a
    ''' new Panel is created as the first object.
    ''' </summary>
    Private Sub NuovoSchema()

        'cancello tutti gli elementi movimento
        Array.Resize(oggettiMovimento, 0)
        strPadreOggetti.Controls.Clear()

        'viene inserito il primo panel, che farà da padre
        Dim objDatiDefault As Control = New Panel
        Dim objCollegamentoObject As Hashtable = Nothing
        CreaNuovoOggetto(objDatiDefault, Me, strPadreOggetti, False, objCollegamentoObject)

    End Sub


    Private Sub panModello_MouseDown(sender As Object, e As MouseEventArgs) Handles panModello.MouseDown
        'oggetto usato per spostare gli oggetti (gestione classica per pannello senza codice per gli oggetti)
        DoDragDrop(panModello, DragDropEffects.Copy)
    End Sub


    Private Sub lblModello_MouseDown(sender As Object, e As MouseEventArgs) Handles lblModello.MouseDown
        'oggetto usato per spostare gli oggetti (gestione classica per etichetta senza codice per gli oggetti)
        DoDragDrop(lblModello, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' Recentres the visible list around its selected row whenever that row falls outside the
    ''' middle band of the displayed rows.
    ''' </summary>
    Private Sub ScrollGrid()

        Dim dg As DataGridView = Nothing
        getGrigliaElencoVisibile(dg)

        With dg

            ' Integer assignment rounds the half, so 6 displayed rows give 3; with the first
            ' displayed row at 10 and row 12 selected, 10 + 3 > 12 holds and the first displayed
            ' row becomes 9.
            Dim ViewRows As Integer = .DisplayedRowCount(False) / 2

            'If current selected row is not visible '
            If (.FirstDisplayedScrollingRowIndex + ViewRows) > .SelectedRows(0).Index Or
                ((.FirstDisplayedScrollingRowIndex + .DisplayedRowCount(False)) - ViewRows) <= .SelectedRows(0).Index Then

                'Locate current selected row in middle of displayed list. '

                Dim intRow As Int32 = .SelectedRows(0).Index
                ' Math.Max keeps the index from going negative near the top of the list.
                intRow = Math.Max(intRow - ViewRows, 0)
                .FirstDisplayedScrollingRowIndex = intRow

            End If

        End With
    End Sub

    ''' <summary>
    ''' The function list wins when both lists are visible; when neither is, dg is Nothing.
    ''' </summary>
    Private Sub getGrigliaElencoVisibile(ByRef dg As DataGridView)
        If dgvFunzDefault.Visible Then
            dg = dgvFunzDefault
        ElseIf dgvImgDefault.Visible Then
            dg = dgvImgDefault
        Else
            dg = Nothing
        End If

    End Sub

    ''' <summary>
    ''' With no selection the first row is selected; otherwise the selection moves one row down when
    ''' bAvanti is True, or up when False, and stops at the ends without wrapping.
    ''' </summary>
    Private Sub ScrollGridInizializza(bAvanti As Boolean)

        Dim dg As DataGridView = Nothing
        getGrigliaElencoVisibile(dg)

        With dg

            If .RowCount > 0 Then
                'If they are no selection then set selection to first row '

                If .SelectedRows.Count = 0 Then
                    .Rows(0).Selected = True

                    'Scroll List'      
                    ScrollGrid()

                Else 'Else select up o down row '
                    Dim intRow As Int32 = .SelectedRows(0).Index
                    If bAvanti Then
                        If intRow < .RowCount - 1 Then
                            .ClearSelection()
                            .Rows(intRow + 1).Selected = True

                            'Scroll List'      
                            ScrollGrid()
                        End If
                    Else
                        If intRow > 0 Then
                            .ClearSelection()
                            .Rows(intRow - 1).Selected = True
                            'Scroll List'      
                            ScrollGrid()
                        End If
                    End If
                End If
            End If
        End With
    End Sub


    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnImgUp.Click
        ScrollGridInizializza(False)
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnImgDown.Click
        ScrollGridInizializza(True)
    End Sub

    Private Sub btnNascondiImg_Click(sender As Object, e As EventArgs) Handles btnNascondiImg.Click
        VisualizzaImgDefault(False)
    End Sub


    ''' <summary>
    ''' FileName stays empty when the dialog is cancelled, so only a chosen file adds a row,
    ''' labelled with the file name without its path, and the list scrolls to it.
    ''' </summary>
    Private Sub btnCaricaNuovaImg_Click(sender As Object, e As EventArgs) Handles btnCaricaNuovaImg.Click
        Dim file As New OpenFileDialog
        file.CheckFileExists = True
        file.CheckPathExists = True
        file.Filter = "Formati immagine compatibili (*.bmp;*.jpg;*.jpeg;*.gif;*.png)|*.bmp;*.jpg;*.jpeg;*.gif;*.png"

        file.ShowDialog()

        If Not String.IsNullOrEmpty(file.FileName) Then

            dgvImgDefault.Rows.Add(Image.FromFile(file.FileName), file.SafeFileName)
            dgvImgDefault.FirstDisplayedScrollingRowIndex = dgvImgDefault.RowCount - 1

        End If
    End Sub

    ''' <summary>
    ''' Which list CaricaPanElenco shows.
    ''' </summary>
    Enum CaricamentoElenco
        Immagine = 1
        Funzione = 2
    End Enum

    ''' <summary>
    ''' Switches the shared list panel to images or functions and opens it just under the clicked
    ''' picture box.
    ''' </summary>
    Private Sub CaricaPanElenco(tipo As CaricamentoElenco, ByRef pic As PictureBox)
        Select Case tipo
            Case CaricamentoElenco.Immagine
                lblDescrizioneElenco.Text = "Trascina l'immagine per inserirla"
                dgvImgDefault.Visible = True
                dgvFunzDefault.Visible = False
                btnCaricaNuovaImg.Visible = True
                panImgDefault.Height = hPanElenco

            Case CaricamentoElenco.Funzione
                lblDescrizioneElenco.Text = "Trascina la funzione per inserirla"
                dgvImgDefault.Visible = False
                dgvFunzDefault.Visible = True
                btnCaricaNuovaImg.Visible = False
                ' The load button is hidden for functions, so the panel shrinks by its height.
                panImgDefault.Height = hPanElenco - btnCaricaNuovaImg.Height

        End Select

        'porta in primo piano il paienco e lo visualizza subito sotto al pictureBox.
        panStrumenti.Controls.Add(panImgDefault)
        ' The picture's position is added to the group's, so a group at (10, 100) and a picture at
        ' Y 40 with height 32 place the panel at (10, 172).
        panImgDefault.Location = New Point(grpOggetti.Location.X, grpOggetti.Location.Y + pic.Location.Y + pic.Height)
        VisualizzaImgDefault(True)
        panImgDefault.BringToFront()

    End Sub

    Private Sub picModello_Click(sender As Object, e As EventArgs) Handles picModello.Click
        CaricaPanElenco(CaricamentoElenco.Immagine, picModello)
    End Sub

    Private Sub dgvImgDefault_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvImgDefault.CellMouseDown
        ' RowIndex -1 is the header row, which is not dragged.
        If e.RowIndex = -1 Then Exit Sub

        dgvImgDefault.CurrentRow.Selected = True
        ' The DataGridViewRow itself is the drag data, carrying its Tag and cells.
        DoDragDrop(dgvImgDefault.Rows(e.RowIndex), DragDropEffects.Copy)

    End Sub

    Private Sub dgvFunzDefault_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFunzDefault.CellMouseDown
        If e.RowIndex = -1 Then Exit Sub

        dgvFunzDefault.CurrentRow.Selected = True
        DoDragDrop(dgvFunzDefault.Rows(e.RowIndex), DragDropEffects.Copy)

    End Sub

    Private Sub VisualizzaImgDefault(bVisible As Boolean)
        panImgDefault.Visible = bVisible
    End Sub

    ''' <summary>
    ''' Clears on the current object the property named in cell 0 of a dragged grid row, then
    ''' empties cell 1; an unknown name leaves the object and the row unchanged.
    ''' </summary>
    Private Sub CestinaProprieta(e As System.Windows.Forms.DragEventArgs)
        Dim bCestinaFunzione As Boolean = True

        ' The flag is always True, so this passes only when the drag carries a DataGridViewRow.
        If bCestinaFunzione = e.Data.GetDataPresent(GetType(DataGridViewRow)) Then
            Dim row As DataGridViewRow = CType(e.Data.GetData(GetType(DataGridViewRow)), DataGridViewRow)

            'vedo quale proprietà verrà tolta dall'oggetto
            Select Case row.Cells(0).Value.ToString
                Case "Sfondo"
                    objCorrente.BackgroundImage = Nothing
                Case "Nome"
                    objCorrente.Name = ""
                Case "Descrizione"
                    objCorrente.Text = ""
                Case "Funzione associata"
                    objCorrente.GetFunction = ""
                    ' A function and its parameters are cleared together so no parameters remain
                    ' without a function.
                    objCorrente.GetFunctionParameters = Nothing
                Case Else
                    Exit Sub
            End Select

            row.Cells(1).Value = Nothing

        End If

    End Sub

    Private Sub panCestino_DragDrop(sender As Object, e As DragEventArgs) Handles panCestino.DragDrop
        panCestino.BackColor = Color.White
        CestinaProprieta(e)

    End Sub

    Private Sub panCestino_DragLeave(sender As Object, e As EventArgs) Handles panCestino.DragLeave
        panCestino.BackColor = Color.White
    End Sub

    Private Sub panCestino_DragOver(sender As Object, e As DragEventArgs) Handles panCestino.DragOver
        ' Accepting the drag as Move and turning green shows the bin will take it; DragLeave and
        ' DragDrop turn it back to white.
        e.Effect = DragDropEffects.Move
        panCestino.BackColor = Color.LightGreen

    End Sub

    Private Sub panCestino_MouseMove(sender As Object, e As MouseEventArgs) Handles panCestino.MouseMove
        If panCestino.Controls.Count > 0 Then
            panCestino.Controls.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Direction and timer for repeated scrolling while an arrow button is held.
    ''' </summary>
    Dim bAvantiScroll As Boolean
    Dim tScroll As New Timer
    Private Sub btnImgUp_MouseDown(sender As Object, e As MouseEventArgs) Handles btnImgUp.MouseDown
        bAvantiScroll = False
        tScroll.Interval = 500
        ' Removing before adding keeps a single Tick handler however many times the button is
        ' pressed; removing one not attached does nothing.
        RemoveHandler tScroll.Tick, AddressOf TimerScorriImg
        AddHandler tScroll.Tick, AddressOf TimerScorriImg
        ' Ticks every half second until MouseUp disables the timer; the button's Click gives its
        ' own single step as well.
        tScroll.Enabled = True
    End Sub

    Private Sub btnImgDown_MouseDown(sender As Object, e As MouseEventArgs) Handles btnImgDown.MouseDown
        bAvantiScroll = True
        tScroll.Interval = 500
        RemoveHandler tScroll.Tick, AddressOf TimerScorriImg
        AddHandler tScroll.Tick, AddressOf TimerScorriImg
        tScroll.Enabled = True

    End Sub

    Private Sub btnImgUp_MouseUp(sender As Object, e As MouseEventArgs) Handles btnImgUp.MouseUp
        tScroll.Enabled = False

    End Sub

    Private Sub btnImgDown_MouseUp(sender As Object, e As MouseEventArgs) Handles btnImgDown.MouseUp
        tScroll.Enabled = False

    End Sub

    ''' <summary>
    ''' Reuses the click handlers, so a held button moves the selection one row per tick.
    ''' </summary>
    Private Sub TimerScorriImg(ByVal sender As Object, ByVal e As EventArgs)
        If bAvantiScroll Then
            btnDown_Click(btnImgDown, EventArgs.Empty)
        Else
            btnUp_Click(btnImgUp, EventArgs.Empty)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        NuovoSchema()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Carica()
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Saves the positions of the objects in panMain.
        SalvaPosizioneOggetti(Me, Me, strFormContenitore)
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        AnteprimaSchema()
    End Sub

    Private Sub picFunzione_Click(sender As Object, e As EventArgs) Handles picFunzione.Click
        CaricaPanElenco(CaricamentoElenco.Funzione, picFunzione)
    End Sub

    Private Sub chkSelOggetti_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelOggetti.CheckedChanged
        SelezionaTuttiOggetti(chkSelOggetti.Checked)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' The checked state of each toggle button is copied into a flag shared with the modules.
        bTastieraVirtuale = ToolStripButton7.Checked
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        bProprietaOggetto = ToolStripButton6.Checked
    End Sub

    ''' <summary>
    ''' Same drag start as the image and function lists, here for the sample product rows.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        If e.RowIndex = -1 Then Exit Sub

        DataGridView1.CurrentRow.Selected = True
        DoDragDrop(DataGridView1.Rows(e.RowIndex), DragDropEffects.Copy)
    End Sub

    Private Sub dgvModello_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvModello.MouseDown
        ' The template grid control itself is dragged as a copy, like the panel and label
        ' templates.
        DoDragDrop(dgvModello, DragDropEffects.Copy)
    End Sub
End Class
