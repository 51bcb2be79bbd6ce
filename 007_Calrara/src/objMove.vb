''' <summary>
''' Wraps a WinForms control so it can be dragged, resized and used as a clickable item, in two
''' modes. In design mode (InProgettazione True), panels show eight resize handles and drop targets
''' copy a dragged control's properties by reflection. In run mode, with BrotherMovement on, a drag
''' moves the control and all its siblings with wrap-around, and a decaying inertia scroll follows
''' the release. The constructor hooks the control's mouse, paint and drag events and loads settings
''' from a Hashtable. Presses then flow through ObjCliccato, PictureBox1_MouseMove or SpostaOggetto,
''' and obj_MouseUp, which share Go, OffLeft/OffTop and DragRect, while a 100 ms click timer and a 5
''' ms movement timer handle long presses and inertia.
''' </summary>
Public Class objMove
    ''' <summary>
    ''' The wrapped control: every property without a field of its own, every hooked handler and
    ''' every move or resize acts on it.
    ''' </summary>
    Private obj As Control
    ''' <summary>
    ''' Host form: its border style fixes the screen-to-client offsets, its Location is subtracted
    ''' when placing the control, and its visibility gates inertia ticks.
    ''' </summary>
    Private frm As Form
    ''' <summary>
    ''' BackColor captured before any highlight; obj_MouseUp and Paint put it back when the press or
    ''' drag ends.
    ''' </summary>
    Private col As Color
    Private ReadOnly COLOR_DEFAULT As Color = Color.LightGreen
    ''' <summary>
    ''' Caption height plus top and bottom border, set from the form's border style;
    ''' getControlloPosizioneMouse adds it to OffTop when a container sits directly on the form.
    ''' </summary>
    Private ALTEZZA_TITOLO_FORM As Integer = 0
    ''' <summary>
    ''' Twice the form's border width, added to OffLeft for a container on the form and, doubled
    ''' again, to the vertical placement.
    ''' </summary>
    Private OFFSET_BORDI_FORM As Integer = 0
    ''' <summary>
    ''' Scratch references filled by the container lookup in SpostaOggetto and
    ''' getControlloPosizioneMouse.
    ''' </summary>
    Private c As Control = Nothing
    Private tmpCtrl As Control = Nothing
    ''' <summary>
    ''' p is shared: getControlloPosizioneMouse stores the computed location in it and Paint reuses
    ''' it as the resize shift. pOffsetSpostamento is the step every sibling moves by, written by a
    ''' drag and then by each inertia tick; pOffsetCursore is the pointer target while siblings
    ''' wrap.
    ''' </summary>
    Private p, pOffsetSpostamento, pOffsetCursore, tmpPos As Point
    ''' <summary>
    ''' True for every control except a Panel, which makes CalcAdornments skip handle layout, so
    ''' only panels get resize handles.
    ''' </summary>
    Private bIgnoraRidimensionamento As Boolean
    'Boolean che viene settato a True quando si clicca su un oggetto e a False quando si rilascia il mouse
    Private Go As Boolean = False
    ''' <summary>
    ''' Offsets accumulated by getControlloPosizioneMouse that double as a moved marker:
    ''' SpostaOggetto sets both to 1 in brother mode, and obj_MouseUp and MousePressedTimer treat
    ''' 0,0 as a press without movement.
    ''' </summary>
    Private OffLeft As Integer = 0
    Private OffTop As Integer = 0
    ''' <summary>
    ''' 5 ms timer that drives the inertia scroll after a run-mode release; ImpostaTimer creates it
    ''' disabled.
    ''' </summary>
    Private temporizzatore As Timer = Nothing
    ''' <summary>
    ''' Length of the inertia step divided by SPAZIO_LIMITE with integer division; a value below 1
    ''' ends the inertia before anything moves.
    ''' </summary>
    Private moduloMovimento As Integer = 0
    ''' <summary>
    ''' Pixel threshold: the inertia keeps moving only while at least one axis of the step is 20 or
    ''' more.
    ''' </summary>
    Private SPAZIO_LIMITE As Integer = 20
    'Events----------------------------------------------------------------------------------------------------------------
    Public Event ClickEvent(ByRef refOggetto As objMove, index As Integer, tipo As TipoClick)
    ''' <summary>
    ''' Each event passes this wrapper ByRef, its Index and the TipoClick that
    ''' SegnalaSelezioneOggetto mapped to it, so one handler can serve all five.
    ''' </summary>
    Public Event MouseDownEvent(ByRef refOggetto As objMove, index As Integer, tipo As TipoClick)
    Public Event MouseMoveEvent(ByRef refOggetto As objMove, index As Integer, tipo As TipoClick)
    Public Event MouseUpEvent(ByRef refOggetto As objMove, index As Integer, tipo As TipoClick)
    Public Event MousePressedEvent(ByRef refOggetto As objMove, index As Integer, tipo As TipoClick)

    ''' <summary>
    ''' Enabled is only stored here; Locked stops dragging in SpostaOggetto and, in run mode, skips
    ''' the drag set-up in ObjCliccato.
    ''' </summary>
    Private bAbilitato, bBloccato As Boolean
    Private Indice As Integer
    Private NomeFunzione As String
    Private ParametriFunzione() As String
    Private bEseguiFunzione As Boolean
    Private bInProgettazione As Boolean
    Private MousePremuto As Boolean
    Private Descrizione As String
    Private MouseMantenutoPremuto As Boolean
    Private bInCreazione As Boolean
    Private bSpostamentoSingolo, bRidimensionamentoSingolo As Boolean
    Private CostoProdotto As Double = 0
    Private CodiceProdotto As String = ""
    Private bNumero As String
    Private strCodiceListino As String
    Public Property Enabled() As Boolean
        Get
            Return bAbilitato
        End Get
        Set(ByVal value As Boolean)
            bAbilitato = value
        End Set
    End Property
    Public Property Locked() As Boolean
        Get
            Return bBloccato
        End Get
        Set(ByVal value As Boolean)
            bBloccato = value
        End Set
    End Property
    ''' <summary>
    ''' Name, Parent and BackgroundImage have no field of their own; they read and write the wrapped
    ''' control, so obj must be set before they are used.
    ''' </summary>
    Public Property Name() As String
        Get
            Return obj.Name
        End Get
        Set(ByVal value As String)
            obj.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Handlers were attached to the control given to the constructor; assigning another control
    ''' here does not move them.
    ''' </summary>
    Public Property Controllo() As Control
        Get
            Return obj
        End Get
        Set(ByVal value As Control)
            obj = value
        End Set
    End Property
    Public Property Parent() As Control
        Get
            Return obj.Parent
        End Get
        Set(ByVal value As Control)
            obj.Parent = value
        End Set
    End Property
    Public Property BackgroundImage() As Image
        Get
            Return obj.BackgroundImage
        End Get
        Set(ByVal value As Image)
            obj.BackgroundImage = value
        End Set
    End Property
    ''' <summary>
    ''' Set at construction to the last slot of funzMove.oggettiMovimento and sent with every event.
    ''' </summary>
    Public Property Index() As Integer
        Get
            Return Indice
        End Get
        Set(ByVal value As Integer)
            Indice = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as the inverse of bInProgettazione, so turning brother movement on switches design
    ''' mode off and the reverse; the two can never be set independently.
    ''' </summary>
    Public Property BrotherMovement() As Boolean
        Get
            Return Not bInProgettazione
        End Get
        Set(ByVal value As Boolean)
            bInProgettazione = Not value
        End Set
    End Property
    Public Property GetFunction() As String
        Get
            Return NomeFunzione
        End Get
        Set(ByVal value As String)
            NomeFunzione = value
        End Set
    End Property
    Public Property GetFunctionParameters() As String()
        Get
            Return ParametriFunzione
        End Get
        Set(ByVal value As String())
            ParametriFunzione = value
        End Set
    End Property
    ''' <summary>
    ''' Re-armed on each drag-start press and cleared by a long press on a non-Label; obj_MouseUp
    ''' raises Click only while it is True.
    ''' </summary>
    Public Property EseguiFunzione() As Boolean
        Get
            Return bEseguiFunzione
        End Get
        Set(ByVal value As Boolean)
            bEseguiFunzione = value
        End Set
    End Property
    Public Property InProgettazione() As Boolean
        Get
            Return bInProgettazione
        End Get
        Set(ByVal value As Boolean)
            bInProgettazione = value
        End Set
    End Property
    ''' <summary>
    ''' True from a left press to a left release; while True, MouseMove stops refreshing the cursor
    ''' and MouseLeave keeps the drag state.
    ''' </summary>
    Public Property isMousePremuto() As Boolean
        Get
            Return MousePremuto
        End Get
        Set(ByVal value As Boolean)
            MousePremuto = value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return Descrizione
        End Get
        Set(ByVal value As String)
            Descrizione = value
        End Set
    End Property
    ''' <summary>
    ''' Reset on each left press and set by MousePressedTimer once the press lasts DoubleClickTime
    ''' without movement.
    ''' </summary>
    Public Property isMouseMantenutoPremuto() As Boolean
        Get
            Return MouseMantenutoPremuto
        End Get
        Set(ByVal value As Boolean)
            MouseMantenutoPremuto = value
        End Set
    End Property
    ''' <summary>
    ''' True only while the constructor runs ImpostaOggettoPerFunzione.
    ''' </summary>
    Public Property InCreazione() As Boolean
        Get
            Return bInCreazione
        End Get
        Set(ByVal value As Boolean)
            bInCreazione = value
        End Set
    End Property
    Public Property isSpostabileSingolarmente() As Boolean
        Get
            Return bSpostamentoSingolo
        End Get
        Set(ByVal value As Boolean)
            bSpostamentoSingolo = value
        End Set
    End Property
    Public Property isRidimensionabileSingolarmente() As Boolean
        Get
            Return bRidimensionamentoSingolo
        End Get
        Set(ByVal value As Boolean)
            bRidimensionamentoSingolo = value
        End Set
    End Property
    Public Property Costo() As Double
        Get
            Return CostoProdotto
        End Get
        Set(ByVal value As Double)
            CostoProdotto = value
        End Set
    End Property
    Public Property Codice() As String
        Get
            Return CodiceProdotto
        End Get
        Set(ByVal value As String)
            CodiceProdotto = value
        End Set
    End Property
    Public Property bPrenotabileNumero() As Boolean
        Get
            Return bNumero
        End Get
        Set(ByVal value As Boolean)
            bNumero = value
        End Set
    End Property
    Public Property CodiceListino() As String
        Get
            Return strCodiceListino
        End Get
        Set(ByVal value As String)
            strCodiceListino = value
        End Set
    End Property
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SelectObject()
        ' Draws the handles at once through a Graphics taken from the control's handle instead of
        ' waiting for Paint; handle positions are recomputed only for panels in design mode.
        CalcAdornments(DragRect.Rettangolo)
        Using g As Graphics = Graphics.FromHwnd(obj.Handle)
            DisegnaRettangolo(New PaintEventArgs(g, DragRect.Rettangolo))
        End Using
        bSelezionato = True
    End Sub
    ''' <summary>
    ''' Clearing RectIsVisible before Invalidate makes the next Paint skip the handles, which erases
    ''' them.
    ''' </summary>
    Public Sub DeselectObject()
        DragRect.RectIsVisible = False
        obj.Invalidate()
        bSelezionato = False
    End Sub

    ''' <summary>
    ''' Order matters: the timer must exist before InizializzaParametriClasse hooks its Tick,
    ''' DragRect must exist before a grid copies its size into it, and the function is loaded last,
    ''' once GetFunction has been read from the settings.
    ''' </summary>
    Public Sub New(ByRef o As Control, ByRef f As Form, bProgettazione As Boolean, ht_setting As Hashtable)
        obj = New Control
        obj = o
        frm = f
        ' Captured before anything recolours the control, so it is the colour restored after every
        ' press.
        col = obj.BackColor
        ImpostaTimer()
        InizializzaParametriClasse(bProgettazione)
        SettaImpostazioniOggetto(ht_setting, bProgettazione)
        ImpostaProprietaOggettoSpecifico()
        InCreazione = True
        ImpostaOggettoPerFunzione()
        InCreazione = False
    End Sub

    Private Sub InizializzaParametriClasse(bProgettazione As Boolean)
        bIgnoraRidimensionamento = ignoraOggetto()
        InProgettazione = bProgettazione
        'Inizializzo oggetti click
        InizializzaOggettiClick()

        ' Fixed styles use the 3D border size, all others the plain border size, both doubled; the
        ' title height adds two border heights to the caption. getControlloPosizioneMouse uses
        ' these to turn screen positions into positions inside the form.
        Select Case frm.FormBorderStyle
            Case FormBorderStyle.FixedSingle, FormBorderStyle.Fixed3D, FormBorderStyle.FixedDialog
                OFFSET_BORDI_FORM = SystemInformation.Border3DSize.Width * 2
                ALTEZZA_TITOLO_FORM = SystemInformation.CaptionHeight + SystemInformation.Border3DSize.Height * 2
            Case Else
                OFFSET_BORDI_FORM = SystemInformation.BorderSize.Width * 2
                ALTEZZA_TITOLO_FORM = SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height * 2
        End Select

        ' Handlers are attached once per wrapper; Paint is where a resize is actually applied to
        ' the control.
        AddHandler obj.MouseDown, AddressOf obj_MouseDown
        AddHandler obj.MouseMove, AddressOf obj_MouseMove
        AddHandler obj.MouseUp, AddressOf obj_MouseUp
        AddHandler obj.MouseLeave, AddressOf obj_MouseLeave
        AddHandler obj.Paint, AddressOf PictureBox1_Paint
        AddHandler obj.DragDrop, AddressOf obj_DragDrop
        AddHandler obj.DragOver, AddressOf obj_DragOver
        AddHandler temporizzatore.Tick, AddressOf TimerMovimento
        ' The drag rectangle starts at (-1,-1) with the control's size, so it covers the control;
        ' a button-less move inside it sets MouseInRect, which a later press needs to start a
        ' drag.
        DragRect = New myRect(obj, False)
    End Sub

    Private Sub ImpostaProprietaOggettoSpecifico()
        Select Case True
            ' Panels get drop and stretch settings, grids their dock mode, and text-like controls
            ' and buttons a stretched background; other types are left as they are.
            Case TypeOf obj Is Panel
                AggiungiProprietaPanel(obj)
            Case TypeOf obj Is DataGridView
                AggiungiProprietaDataGrid(obj)
            Case TypeOf obj Is Label, TypeOf obj Is RichTextBox, TypeOf obj Is TextBox, TypeOf obj Is Button
                obj.BackgroundImageLayout = ImageLayout.Stretch
        End Select
    End Sub

    ''' <summary>
    ''' Runs only when the settings named a function; the loader receives the whole wrapper.
    ''' </summary>
    Private Sub ImpostaOggettoPerFunzione()
        'Carico eventuale funzione
        If Not String.IsNullOrEmpty(GetFunction) Then
            mdlEditorFunzioniOggetti.CaricaFunzioneOggettoMove(Me)
        End If
    End Sub

    ''' <summary>
    ''' Late-bound on Object: any border other than None becomes FixedSingle, and AllowDrop lets
    ''' design-mode drops reach obj_DragDrop.
    ''' </summary>
    Private Sub AggiungiProprietaPanel(ByRef oggetto As Object)
        With oggetto
            If .BorderStyle <> .BorderStyle.None Then .BorderStyle = BorderStyle.FixedSingle
            .BackgroundImageLayout = ImageLayout.Stretch
            .AllowDrop = True
        End With
    End Sub
    ''' <summary>
    ''' At run time the grid fills its parent and DragRect takes its size; in design mode it stays
    ''' undocked so it can be moved and resized.
    ''' </summary>
    Private Sub AggiungiProprietaDataGrid(ByRef oggetto As DataGridView)
        With oggetto
            oggetto.AllowDrop = True
            If Not bInProgettazione Then
                oggetto.Dock = DockStyle.Fill
                DragRect.Rettangolo.Width = oggetto.Width
                DragRect.Rettangolo.Height = oggetto.Height
            Else
                oggetto.Dock = DockStyle.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Missing keys fall back to Enabled True, Locked False and BrotherMovement Not bProgettazione.
    ''' Other keys are assigned as they are, so a missing one gives Nothing, which VB turns into 0
    ''' for Costo and False for the Boolean flags.
    ''' </summary>
    Private Sub SettaImpostazioniOggetto(ByRef ht_setting As Hashtable, bProgettazione As Boolean)
        BackgroundImage = obj.BackgroundImage
        Enabled = IIf(ht_setting("Enabled") Is Nothing, True, ht_setting("Enabled"))
        Locked = IIf(ht_setting("Locked") Is Nothing, False, ht_setting("Locked"))
        Name = obj.Name
        Parent = obj.Parent
        ' Last position of the array at this moment; an empty array gives -1.
        Index = funzMove.oggettiMovimento.Length - 1
        'Se sono in modalità progettazione, la modalità fratello è sempre off!
        BrotherMovement = IIf(ht_setting("BrotherMovement") Is Nothing, Not bProgettazione, ht_setting("BrotherMovement"))
        GetFunction = ht_setting("GetFunction")
        GetFunctionParameters = ht_setting("GetFunctionParameters")
        ' At start, functions run only in run mode; ObjCliccato re-arms this flag on each
        ' drag-start press.
        EseguiFunzione = Not bProgettazione
        ' Both properties write bInProgettazione, so this line overrides the BrotherMovement value
        ' read above: on return, BrotherMovement equals Not bProgettazione.
        InProgettazione = bProgettazione
        Text = ht_setting("Text")
        Costo = ht_setting("Costo")
        Codice = ht_setting("Codice")
        isRidimensionabileSingolarmente = ht_setting("isRidimensionabileSingolarmente")
        isSpostabileSingolarmente = ht_setting("isSpostabileSingolarmente")
        bPrenotabileNumero = ht_setting("bPrenotabileNumero")
        CodiceListino = ht_setting("CodiceListino")
        ' An empty or missing Text keeps the control's own text.
        If Not String.IsNullOrEmpty(Text) Then Controllo.Text = Text
    End Sub
    ''' <summary>
    ''' moduloMovimento is reset here, and CalcolaOffsetMovimento recomputes it from
    ''' pOffsetSpostamento on the first tick.
    ''' </summary>
    Private Sub AbilitaTimer()
        moduloMovimento = 0
        With temporizzatore
            .Enabled = True
            .Start()
        End With
    End Sub

    Private Sub DisabilitaTimer()
        With temporizzatore
            .Enabled = False
            .Stop()
        End With
    End Sub

    Private Sub ImpostaTimer()
        temporizzatore = New Timer
        With temporizzatore
            .Enabled = False
            .Interval = 5
        End With
    End Sub
    ''' <summary>
    ''' Ticks arrive while the form is hidden but do nothing, so the inertia resumes from its saved
    ''' step when the form shows again.
    ''' </summary>
    Private Sub TimerMovimento(sender As Object, e As EventArgs)
        If frm.Visible = True Then CalcolaOffsetMovimento()
    End Sub
    ''' <summary>
    ''' Decays the step by 10% (integer division, toward zero) and shifts all siblings by the result
    ''' without moving the pointer. Example: a step of (30,40) becomes (27,36), then (25,33). The
    ''' threshold check uses the step before decay; once both axes are below SPAZIO_LIMITE, it stops
    ''' the timer and returns False.
    ''' </summary>
    Private Function ScrollAutomaticoOggetti(ByRef offScroll As Point) As Boolean
        If Math.Abs(offScroll.X) >= SPAZIO_LIMITE Or Math.Abs(offScroll.Y) >= SPAZIO_LIMITE Then
            If offScroll.X <> 0 Then offScroll.X = offScroll.X - (offScroll.X * 10 \ 100)
            If offScroll.Y <> 0 Then offScroll.Y = offScroll.Y - (offScroll.Y * 10 \ 100)

            tmpPos = obj.Location
            pOffsetSpostamento = New Point(offScroll.X, offScroll.Y)
            If pOffsetSpostamento.IsEmpty Then
                Return False
            Else
                SpostaOggettiFratelli(False)
                Return True
            End If
        Else
            moduloMovimento = 0
            DisabilitaTimer()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Static locals keep the step between ticks. The first tick of a run copies the last drag
    ''' step: for (30,40) the length is 50, and 50 \ 20 gives moduloMovimento 2, so the inertia
    ''' starts, while a step shorter than 20 stops the timer at once. Later ticks only decay pTemp,
    ''' and bEsiste falls back to False when the decay ends, so the next release starts fresh.
    ''' </summary>
    Private Sub CalcolaOffsetMovimento()
        Static bEsiste As Boolean = False
        Static pTemp As Point = Point.Empty
        If Not bEsiste Then
            pTemp = pOffsetSpostamento
            moduloMovimento = Math.Sqrt(Math.Pow(pTemp.X, 2) + Math.Pow(pTemp.Y, 2)) \ SPAZIO_LIMITE
            If moduloMovimento < 1 Then
                DisabilitaTimer()
                bEsiste = False
                Return
            Else
                bEsiste = True
            End If
        End If
        bEsiste = ScrollAutomaticoOggetti(pTemp)
    End Sub
    'Listeni--------------------------------------------------------------
    Private Sub SegnalaSelezioneOggetto(tipo As TipoClick)
        ' Maps each TipoClick to its own event; every raise passes the current Index.
        Select Case tipo
            Case TipoClick.Click
                RaiseEvent ClickEvent(Me, Index, tipo)
            Case TipoClick.MouseDown
                RaiseEvent MouseDownEvent(Me, Index, tipo)
            Case TipoClick.MouseMove
                RaiseEvent MouseMoveEvent(Me, Index, tipo)
            Case TipoClick.MouseUp
                RaiseEvent MouseUpEvent(Me, Index, tipo)
            Case TipoClick.MousePressed
                RaiseEvent MousePressedEvent(Me, Index, tipo)
        End Select
    End Sub
    Private Sub obj_MouseDown(sender As Object, e As MouseEventArgs)
        'Imposto il controllo selezionato per il palesamento del ridimensionamento
        ObjCliccato(sender, e)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs the handle and drag bookkeeping first. If the press landed inside the drag rectangle
    ''' and off any handle, it starts a drag. The pointer is moved back by the click offset to the
    ''' control's top-left corner, plus one pixel for panels, so later offsets in SpostaOggetto
    ''' measure how far the control must follow.
    ''' </summary>
    Private Sub ObjCliccato(sender As Object, e As MouseEventArgs)
        PictureBox1_MouseDown(sender, e)

        If RectDragging Then
            ' Go is set before the lock check, so a locked run-mode control still goes through the
            ' release handling in obj_MouseUp but skips the highlight, the press timer and
            ' MouseDownEvent here.
            Go = True
            OffLeft = 0
            OffTop = 0
            'Se sono bloccato e non sono In progettazione esci
            If Locked And Not InProgettazione Then Exit Sub
            'In questa fase serve la posizione e non le dimensioni dell'oggetto
            Cursor.Position -= New Point(e.X, e.Y)
            'Se è un panel
            If True = TypeOf obj Is Panel Then
                Cursor.Position -= New Point(1, 1)
            End If
            obj.BackColor = COLOR_DEFAULT
            ' Design mode brings the control to the front; run mode restarts the long-press count
            ' from zero.
            If bInProgettazione Then
                obj.BackColor = COLOR_DEFAULT
                obj.BringToFront()
            Else
                If isMousePremuto Then
                    'Ogni click deve essere emesso in relazione alla pressione mantenuta
                    milliseconds = 0
                    clickTimer.Start()
                End If
            End If
            ' Re-arms Click for this press; MousePressedTimer may clear it before release.
            EseguiFunzione = True
            SegnalaSelezioneOggetto(TipoClick.MouseDown)
        End If
    End Sub
    Private Sub ObjDoppioCliccato()

    End Sub
    Private Sub obj_MouseUp(sender As Object, e As MouseEventArgs)
        ' Stopping first means a release before DoubleClickTime never produces MousePressedEvent.
        clickTimer.Stop()
        If Go Then
            ' Click only for a press with no recorded movement and no long press on a non-Label.
            If OffLeft = 0 And OffTop = 0 Then
                If EseguiFunzione Then
                    SegnalaSelezioneOggetto(TipoClick.Click)
                End If
            End If

            Go = False
            OffLeft = 0
            OffTop = 0
            obj.BackColor = col

            If bInProgettazione Then
            Else
                ' A run-mode release starts the inertia, seeded from the last drag step in
                ' pOffsetSpostamento.
                AbilitaTimer()
            End If

            SegnalaSelezioneOggetto(TipoClick.MouseUp)
        End If
        ' Flags are reset after the events, so handlers still see isMousePremuto and RectDragging
        ' set.
        PictureBox1_MouseUp(sender, e)
        DragRect.RectIsVisible = False
    End Sub

    Private Sub obj_MouseMove(sender As Object, e As MouseEventArgs)
        ' In design mode any move over the control shows the handles.
        If bInProgettazione Then DragRect.RectIsVisible = True
        ' A double click detected by Form1_MouseDown turns the move into a copy drag of the
        ' control itself; a drop on another wrapped control reaches its obj_DragDrop.
        If isDoubleClick Then
            obj.DoDragDrop(obj, DragDropEffects.Copy)
        Else
            PictureBox1_MouseMove(sender, e)
            SegnalaSelezioneOggetto(TipoClick.MouseMove)
        End If
    End Sub
    ''' <summary>
    ''' Acts only in design mode with no button held: it hides the handles, cancels drag and resize,
    ''' and repaints. A held button keeps the drag alive outside the control.
    ''' </summary>
    Private Sub obj_MouseLeave(sender As Object, e As EventArgs)
        If Not isMousePremuto Then
            If bInProgettazione Then
                DragRect.RectIsVisible = False
                RectDragging = False
                RectResizing = False
                obj.Invalidate()
                isMousePremuto = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dropped data is matched by type in order, and the first match wins; only a Label sets
    ''' bPassato. A control drop creates a new control from the dragged one's properties in design
    ''' mode, while a row drop sets properties on this wrapper instead.
    ''' </summary>
    Private Sub obj_DragDrop(sender As Object, e As DragEventArgs)
        Dim t1 As Type = Nothing
        Dim bPassato As Boolean = False
        Select Case True
            Case e.Data.GetDataPresent(GetType(Label))
                t1 = GetType(Label)
                bPassato = True
            Case e.Data.GetDataPresent(GetType(Panel))
                t1 = GetType(Panel)
            Case e.Data.GetDataPresent(GetType(Image))
                t1 = GetType(Image)
            Case e.Data.GetDataPresent(GetType(DataGridView))
                t1 = GetType(DataGridView)
            Case e.Data.GetDataPresent(GetType(DataGridViewRow))
                'Trascinamento riga DB nella tabella oggetti (provenienza Database del tastierino)
                Dim dgvr As DataGridViewRow
                dgvr = e.Data.GetData(GetType(DataGridViewRow))
                ' The row's Tag names the property, and several accepted tags change nothing.
                ' Afterwards the grid is refreshed and the method exits, so no control is created.
                Select Case dgvr.Tag.ToString
                    Case "BackgroundImage"
                        BackgroundImage = dgvr.Cells(0).Value
                        Text = dgvr.Cells(1).Value
                    Case "BrotherMovement"
                    Case "Controllo"
                    Case "Enabled"
                    Case "EseguiFunzione"
                    Case "GetFunction", "GetFunctionParameters"
                        GetFunction = dgvr.Cells(0).Value
                        If dgvr.Cells(1).Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(dgvr.Cells(1).Value) Then
                            ' Example: a cell holding 10|abc gives the parameters 10 and abc; an
                            ' empty cell clears them.
                            Dim ristemp() As String = Split(dgvr.Cells(1).Value, "|")
                            GetFunctionParameters = ristemp
                        Else
                            GetFunctionParameters = Nothing
                        End If
                    Case "Index"  ' Generato automaticamente
                    Case "Locked"
                    Case "Name"
                    Case "Parent"
                    Case "Text"
                    Case "Prodotto"
                        ' Prodotto rows carry, in cells 0 to 4, code, image, text, cost and
                        ' function name.
                        Codice = dgvr.Cells(0).Value
                        BackgroundImage = dgvr.Cells(1).Value
                        Text = dgvr.Cells(2).Value
                        Costo = dgvr.Cells(3).Value
                        GetFunction = dgvr.Cells(4).Value
                    Case "Costo"
                        Costo = dgvr.Cells(1).Value
                    Case "Codice"
                        Codice = dgvr.Cells(1).Value
                End Select
                'Azzero la griglia dei parametri degli oggetti--------------------
                funzMove.SettaGrigliaProprieta()
                Exit Sub
            Case Else
                Exit Sub
        End Select
        ' The type name (Label, Panel, Image or DataGridView) chooses what getNuovoOggetto builds.
        Dim nuovoCtrl = getNuovoOggetto(t1.Name)
        'Oggetto per prendere la proprietà da inserire
        Dim ht_setting As New Hashtable
        ' Properties are read from the data of the first format the drop offers, converted formats
        ' included.
        mdlEditorPosOggetti.getProprietaOggetto(ht_setting, e.Data.GetData(e.Data.GetFormats(True)(0)))

        'inserisco le proprietà all'oggetto
        If InProgettazione Then
            ' Each key is set by reflection on the dropped type. An unknown name makes GetProperty
            ' return Nothing, and that exception is swallowed like any failed set, so bad keys are
            ' skipped silently. A run-mode drop leaves below without creating anything.
            Dim pi As System.Reflection.PropertyInfo
            For Each key As String In ht_setting.Keys
                Try
                    pi = t1.GetProperty(key)
                    pi.SetValue(nuovoCtrl, ht_setting(key), Nothing)
                Catch ex As Exception

                End Try
            Next
            ' Cleared after copying, so the table passed on below holds at most the Label's Text.
            ht_setting.Clear()
        Else
            Exit Sub
        End If
        Dim ctrlNewLabel As Control
        'Se è una label
        If bPassato Then
            Dim NewLabel As Label = CType(e.Data.GetData(e.Data.GetFormats(True)(0)), Label)
            ht_setting.Add("Text", NewLabel.Text)
        End If
        ctrlNewLabel = nuovoCtrl
        ' nuovoCtrl takes back whatever ctrlNewLabel holds after the call and is then placed at
        ' the drop point, converted from screen to obj's client coordinates.
        funzMove.CreaNuovoOggetto(ctrlNewLabel, frm, obj, False, ht_setting)
        nuovoCtrl = ctrlNewLabel

        'Aggiungo le proprietà funzionali e specifiche per l'oggetto
        nuovoCtrl.Location = obj.PointToClient(New Point(e.X, e.Y))
        nuovoCtrl.BringToFront()

        'Azzero la griglia dei parametri degli oggetti--------------------
        funzMove.SettaGrigliaProprieta()
    End Sub
    Private Sub obj_DragOver(sender As Object, e As DragEventArgs)
        ' Every drag is accepted as Copy here; obj_DragDrop decides what to do with it.
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Finds what lies under the pointer, starting from CtrlPadre (the form), and places obj there.
    ''' If the first hit is obj itself or nothing, nothing changes. Otherwise it walks down through
    ''' nested Panel and GroupBox controls, stopping at any other type, at obj or at empty space. It
    ''' leaves the last container found in Ctrl, or the first hit if there was none.
    ''' </summary>
    Private Sub getControlloPosizioneMouse(ByRef Ctrl As Control, ByRef CtrlPadre As Control)
        tmpPos = Control.MousePosition
        Ctrl = CtrlPadre.GetChildAtPoint(CtrlPadre.PointToClient(tmpPos), GetChildAtPointSkip.Invisible)
        If Ctrl IsNot Nothing Then
            If Object.ReferenceEquals(Ctrl, obj) Then Exit Sub
            tmpCtrl = Nothing
            Do While CtrlPadre.HasChildren Or Not Object.ReferenceEquals(CtrlPadre, obj)
                tmpCtrl = CtrlPadre.GetChildAtPoint(CtrlPadre.PointToClient(tmpPos), GetChildAtPointSkip.Invisible)
                If tmpCtrl IsNot Nothing And Not Object.ReferenceEquals(tmpCtrl, obj) Then
                    Select Case tmpCtrl.GetType.Name
                        Case "Panel", "GroupBox"
                            Ctrl = tmpCtrl
                            CtrlPadre = Ctrl
                            ' A container on the form resets the offsets to its position plus the
                            ' form border and caption, and a nested container adds its own
                            ' position, so the offsets add up down the chain.
                            If Ctrl.Parent Is frm Then
                                OffLeft = Ctrl.Location.X + OFFSET_BORDI_FORM
                                OffTop = Ctrl.Location.Y + ALTEZZA_TITOLO_FORM
                            Else
                                OffLeft += Ctrl.Location.X
                                OffTop += Ctrl.Location.Y
                            End If
                        Case "Label",
                             "Button",
                             "RichTextBox", "TextBox",
                             "Form", "DataGridView"
                            Exit Do
                        Case Else
                            Exit Do
                    End Select
                Else
                    Exit Do
                End If
            Loop

            ' Screen pointer minus container offsets and form location gives the new position,
            ' with the vertical adding twice OFFSET_BORDI_FORM. A result with both coordinates at
            ' or below 0 leaves the control where it was.
            p.X = tmpPos.X - OffLeft - frm.Location.X
            p.Y = tmpPos.Y - OffTop - frm.Location.Y + OFFSET_BORDI_FORM * 2
            If p.X <= 0 And p.Y <= 0 Then Exit Sub
            obj.Location = p
        End If
    End Sub
    ''' <summary>
    ''' Shifts every control in obj's parent by pOffsetSpostamento and wraps any that leave the
    ''' parent. Example: in a parent 800 wide, a 100-wide control at x -60 moved by -50 reaches
    ''' -110, which is past -100, so it reappears at 690. With bCursore, the pointer gets the same
    ''' wrap when obj itself wraps, so it stays on the control.
    ''' </summary>
    Private Sub SpostaOggettiFratelli(bCursore As Boolean)
        Dim ptmpCursore As Point = Point.Empty
        If bCursore Then ptmpCursore = Cursor.Position
        For Each ctrl As Control In obj.Parent.Controls
            tmpPos = ctrl.Location + pOffsetSpostamento
            pOffsetCursore = ptmpCursore
            If tmpPos.X <= 0 - ctrl.Width Then
                tmpPos.X += obj.Parent.Width
                If ctrl.Equals(obj) Then pOffsetCursore.X += obj.Parent.Width
            End If
            If tmpPos.X >= obj.Parent.Width Then
                tmpPos.X -= obj.Parent.Width
                If ctrl.Equals(obj) Then pOffsetCursore.X -= obj.Parent.Width
            End If
            If tmpPos.Y <= 0 - ctrl.Height Then
                tmpPos.Y += obj.Parent.Height
                If ctrl.Equals(obj) Then pOffsetCursore.Y += obj.Parent.Height
            End If
            If tmpPos.Y >= obj.Parent.Height Then
                tmpPos.Y -= obj.Parent.Height
                If ctrl.Equals(obj) Then pOffsetCursore.Y -= obj.Parent.Height
            End If
            ctrl.Location = tmpPos
            If bCursore Then
                ' The pointer moves only when a wrap changed its target; without bCursore the
                ' target stays empty and equal, so the pointer never moves.
                If Not pOffsetCursore.Equals(ptmpCursore) Then Cursor.Position = pOffsetCursore
            End If
        Next
    End Sub
    ''' <summary>
    ''' In brother mode the whole group follows the pointer, and OffLeft/OffTop are set to 1 so the
    ''' release is not treated as a click. Otherwise obj is placed under the pointer and adopted by
    ''' the container found there. Nothing happens when locked, when the step is zero, or in run
    ''' mode while the inertia timer runs.
    ''' </summary>
    Private Sub SpostaOggetto()
        If Go = True Then
            If Locked Then Exit Sub
            If temporizzatore.Enabled And Not bInProgettazione Then Exit Sub
            tmpPos = obj.Location
            ' With the pointer parked at the control's corner on press, this is how far the
            ' pointer moved since the last step: a control at (100,50) and a pointer now at
            ' (107,50) in parent coordinates give (7,0).
            pOffsetSpostamento = obj.Parent.PointToClient(Control.MousePosition) - tmpPos
            If pOffsetSpostamento.IsEmpty Then Exit Sub
            Dim ptmpCursore As Point = Cursor.Position
            If BrotherMovement Then
                SpostaOggettiFratelli(True)
                OffLeft = 1
                OffTop = 1
            Else
                c = Nothing
                getControlloPosizioneMouse(c, CType(frm, Control))
                If c IsNot Nothing AndAlso Not Object.ReferenceEquals(c, obj) Then
                    ' Reparents only if the container does not already hold obj and accepts new
                    ' children.
                    If Not c.Controls.Contains(obj) And Not c.Controls.IsReadOnly Then
                        c.Controls.Add(obj)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only panels take resize handles.
    ''' </summary>
    Private Function ignoraOggetto() As Boolean
        Select Case True
            Case TypeOf obj Is Panel
                Return False
            Case Else
                Return True
        End Select
    End Function

    '----------------------------------------------------------------
    'utilizzo del drag & drop per il mouse per il resize dei controlli
    '----------------------------------------------------------------
    Private Structure myRect
        ''' <summary>
        ''' Rectangle in the control's client coordinates; a resize changes it first, and Paint then
        ''' copies its size to the control.
        ''' </summary>
        Public Rettangolo As Rectangle
        Public RectIsVisible As Boolean
        ''' <summary>
        ''' Rectangle location just before each resize step; Paint moves the control by the
        ''' difference.
        ''' </summary>
        Public xPrec, yPrec As Integer
        Public Sub New(o As Control, RectVisible As Boolean)
            xPrec = -1
            yPrec = -1
            Rettangolo = New Rectangle(xPrec, yPrec, o.Width, o.Height)
            RectIsVisible = RectVisible
        End Sub
    End Structure
    Private DragRect As myRect
    ''' <summary>
    ''' Handle rectangles, clockwise from the top-left: 0 top-left, 1 top-middle, 2 top-right, 3
    ''' right-middle, 4 bottom-right, 5 bottom-middle, 6 bottom-left, 7 left-middle.
    ''' SetAdornmentCursor uses the same numbering.
    ''' </summary>
    Private Adornments(7) As RectangleF
    ''' <summary>
    ''' Set by a button-less move over the rectangle or a handle; PictureBox1_MouseDown needs it to
    ''' start a drag.
    ''' </summary>
    Private MouseInRect As Boolean = False
    ''' <summary>
    ''' RectDragging and RectResizing are chosen on a left press and cleared on a left release or,
    ''' in design mode, on leaving the control.
    ''' </summary>
    Private RectDragging As Boolean = False
    Private RectResizing As Boolean = False
    ''' <summary>
    ''' Index into Adornments of the handle under the pointer, or -1 for none.
    ''' </summary>
    Private ActiveAdornment As Short = -1
    ''' <summary>
    ''' Last pointer position in screen coordinates, clamped to the control; drag and resize steps
    ''' are measured from it.
    ''' </summary>
    Private MousePos As Point
    'you could make the size a f of ThumbHeight/Width
    Private sizeAd As Short = 15
    ''' <summary>
    ''' Lays the handles out from the rectangle's size only, not its location, rounding to Short
    ''' (half to even). Example with sizeAd 15 and a 200x100 rectangle: columns at x 6, 92 and 176,
    ''' rows at y 6, 42 and 76. It does nothing for non-panels or outside design mode, leaving the
    ''' previous layout in place.
    ''' </summary>
    Private Sub CalcAdornments(rettangolo As RectangleF)
        'Calculate the adornment rectangles
        If bIgnoraRidimensionamento Then Exit Sub
        If Not InProgettazione Then Exit Sub
        Dim midx As Short = rettangolo.Width / 2 - sizeAd / 2 - 1
        Dim midy As Short = rettangolo.Height / 2 - sizeAd / 2 - 1
        Dim botx As Short = rettangolo.Width - sizeAd - sizeAd / 2 - 1
        Dim boty As Short = rettangolo.Height - sizeAd - sizeAd / 2 - 1
        Dim topx As Short = sizeAd / 2 - 1
        Dim topy As Short = sizeAd / 2 - 1

        Adornments(0) = New RectangleF(topx, topy, sizeAd, sizeAd)
        Adornments(1) = New RectangleF(midx, topy, sizeAd, sizeAd)
        Adornments(2) = New RectangleF(botx, topy, sizeAd, sizeAd)
        Adornments(6) = New RectangleF(topx, boty, sizeAd, sizeAd)
        Adornments(5) = New RectangleF(midx, boty, sizeAd, sizeAd)
        Adornments(4) = New RectangleF(botx, boty, sizeAd, sizeAd)
        Adornments(7) = New RectangleF(topx, midy, sizeAd, sizeAd)
        Adornments(3) = New RectangleF(botx, midy, sizeAd, sizeAd)
    End Sub
    ''' <summary>
    ''' Opposite corners share a diagonal cursor and opposite edges share a straight one.
    ''' </summary>
    Private Sub SetAdornmentCursor()
        'Set the cursor according to the active adornment
        Select Case ActiveAdornment
            Case -1
                Cursor.Current = Cursors.[Default]
            Case 0
                Cursor.Current = Cursors.SizeNWSE
            Case 1
                Cursor.Current = Cursors.SizeNS
            Case 2
                Cursor.Current = Cursors.SizeNESW
            Case 3
                Cursor.Current = Cursors.SizeWE
            Case 4
                Cursor.Current = Cursors.SizeNWSE
            Case 5
                Cursor.Current = Cursors.SizeNS
            Case 6
                Cursor.Current = Cursors.SizeNESW
            Case 7
                Cursor.Current = Cursors.SizeWE
            Case 8
                Cursor.Current = Cursors.SizeAll
        End Select
    End Sub
    ''' <summary>
    ''' Only the left button counts. It marks the press, clears the long-press flag, and chooses
    ''' drag (inside the rectangle, off any handle) or resize (on a handle) from the state left by
    ''' the last button-less move.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs)
        'Set some variables when the MouseDown event fires
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMousePremuto = True
            'Se è premuto è passato il primo secondo
            isMouseMantenutoPremuto = False
            If MouseInRect And ActiveAdornment = -1 Then
                RectDragging = True
            ElseIf Not ActiveAdornment = -1 Then
                RectResizing = True
            End If
            MousePos = e.Location
            ' Stored in screen coordinates so later moves compare like with like after clamping.
            MousePos = obj.PointToScreen(MousePos)
        End If
    End Sub

    Private bSelezionato As Boolean = False
    ''' <summary>
    ''' Takes one of three paths. With no button held, it refreshes the cursor and handles and
    ''' hit-tests them. With the left button, a drag goes to SpostaOggetto, while a resize changes
    ''' DragRect, which Paint then applies to the control.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs)
        Dim bEsiste As Boolean = True

        'The mouse has not been pressed so just see if the cursor needs changing
        If Not isMousePremuto Then
            If bInProgettazione Or bEsiste Then
                SetAdornmentCursor()
                'Calculate the adornment rectangles
                CalcAdornments(DragRect.Rettangolo)
                'Redraw
                obj.Invalidate()
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If RectDragging Then
                ' A drag never reaches the rectangle code below.
                SpostaOggetto()
                Exit Sub
            Else
            End If

            'Keep the mouse in the window
            Dim CurrentPos As Point = e.Location
            ' Clamped to the control and converted to screen, so movement outside the control
            ' still counts, but only up to its edge.
            CurrentPos.X = Math.Max(0, Math.Min(CurrentPos.X, obj.Width))
            CurrentPos.Y = Math.Max(0, Math.Min(CurrentPos.Y, obj.Height))

            'Convert to screen
            CurrentPos = obj.PointToScreen(CurrentPos)

            If RectDragging Then
                'If a large enough move then move the rect
                If Math.Abs(CurrentPos.X - MousePos.X) > 2 Or Math.Abs(CurrentPos.Y - MousePos.Y) > 2 Then
                    DragRect.Rettangolo.Offset(CurrentPos.X - MousePos.X, CurrentPos.Y - MousePos.Y)
                    'Keep the rect inside the PictureBox
                    DragRect.Rettangolo.X = Math.Max(0, Math.Min(DragRect.Rettangolo.X, obj.Width - DragRect.Rettangolo.Width))
                    DragRect.Rettangolo.Y = Math.Max(0, Math.Min(DragRect.Rettangolo.Y, obj.Height - DragRect.Rettangolo.Height))
                    MousePos = New Point(e.X, e.Y)
                    'Keep the mouse in the window
                    MousePos.X = Math.Max(0, Math.Min(MousePos.X, obj.Width))
                    MousePos.Y = Math.Max(0, Math.Min(MousePos.Y, obj.Height))
                    'Convert to screen
                    MousePos = obj.PointToScreen(MousePos)
                    'Calculate the adornment rectangles
                    CalcAdornments(DragRect.Rettangolo)
                    'Redraw
                    obj.Invalidate()
                End If
            ElseIf RectResizing Then
                ' Steps of 2 pixels or less on both axes are ignored and MousePos stays put, so
                ' slow moves add up until they pass the threshold.
                If Not ActiveAdornment = -1 Then
                    'Resize the rect according to which adornment the mouse is pressed on
                    'And only if a large enough move
                    If Math.Abs(CurrentPos.X - MousePos.X) > 2 Or Math.Abs(CurrentPos.Y - MousePos.Y) > 2 Then
                        ' Snapshot that Paint uses to shift the control by the rectangle's move.
                        DragRect.xPrec = DragRect.Rettangolo.X : DragRect.yPrec = DragRect.Rettangolo.Y
                        ' Top and left edges move the rectangle's origin and keep at least 20
                        ' pixels, while right and bottom edges only change the size and keep at
                        ' least 1. Example: dragging handle 0 from (100,100) to (95,90) grows
                        ' Height by 10 and lowers Y by 10, and grows Width by 5 and lowers X by 5.
                        Select Case ActiveAdornment
                            Case 0
                                DragRect.Rettangolo.Height -= CurrentPos.Y - MousePos.Y
                                If DragRect.Rettangolo.Height >= 20 Then
                                    DragRect.Rettangolo.Y -= 0 - CurrentPos.Y + MousePos.Y
                                Else
                                    ' Below 20 the height is pinned at 20 and the origin is not
                                    ' moved.
                                    DragRect.Rettangolo.Height = 20
                                End If
                                DragRect.Rettangolo.Width -= CurrentPos.X - MousePos.X
                                If DragRect.Rettangolo.Width >= 20 Then
                                    DragRect.Rettangolo.X -= 0 - CurrentPos.X + MousePos.X
                                Else
                                    DragRect.Rettangolo.Width = 20
                                End If

                            Case 1
                                DragRect.Rettangolo.Height -= CurrentPos.Y - MousePos.Y
                                If DragRect.Rettangolo.Height >= 20 Then
                                    DragRect.Rettangolo.Y -= 0 - CurrentPos.Y + MousePos.Y
                                Else
                                    DragRect.Rettangolo.Height = 20
                                End If
                            Case 2
                                DragRect.Rettangolo.Height -= CurrentPos.Y - MousePos.Y
                                If DragRect.Rettangolo.Height >= 20 Then
                                    DragRect.Rettangolo.Y -= 0 - CurrentPos.Y + MousePos.Y
                                Else
                                    DragRect.Rettangolo.Height = 20
                                End If
                                DragRect.Rettangolo.Width += CurrentPos.X - MousePos.X
                                DragRect.Rettangolo.Width = Math.Max(1, DragRect.Rettangolo.Width)
                            Case 3
                                DragRect.Rettangolo.Width += CurrentPos.X - MousePos.X
                                DragRect.Rettangolo.Width = Math.Max(1, DragRect.Rettangolo.Width)
                            Case 4
                                DragRect.Rettangolo.Width += CurrentPos.X - MousePos.X
                                DragRect.Rettangolo.Width = Math.Max(1, DragRect.Rettangolo.Width)
                                DragRect.Rettangolo.Height += CurrentPos.Y - MousePos.Y
                                DragRect.Rettangolo.Height = Math.Max(1, DragRect.Rettangolo.Height)
                            Case 5
                                DragRect.Rettangolo.Height += CurrentPos.Y - MousePos.Y
                                DragRect.Rettangolo.Height = Math.Max(1, DragRect.Rettangolo.Height)
                            Case 6
                                DragRect.Rettangolo.Height += CurrentPos.Y - MousePos.Y
                                DragRect.Rettangolo.Height = Math.Max(1, DragRect.Rettangolo.Height)
                                DragRect.Rettangolo.Width -= CurrentPos.X - MousePos.X
                                If DragRect.Rettangolo.Width >= 20 Then
                                    DragRect.Rettangolo.X -= 0 - CurrentPos.X + MousePos.X
                                Else
                                    DragRect.Rettangolo.Width = 20
                                End If
                            Case 7
                                DragRect.Rettangolo.Width -= CurrentPos.X - MousePos.X
                                If DragRect.Rettangolo.Width >= 20 Then
                                    DragRect.Rettangolo.X -= 0 - CurrentPos.X + MousePos.X
                                Else
                                    DragRect.Rettangolo.Width = 20
                                End If
                        End Select

                        'Keep the mouse in the window
                        MousePos = New Point(e.X, e.Y)
                        ' MousePos restarts from this event, so the next step is measured from
                        ' here.
                        MousePos.X = Math.Max(0, Math.Min(MousePos.X, obj.Width))
                        MousePos.Y = Math.Max(0, Math.Min(MousePos.Y, obj.Height))
                        'Convert to screen
                        MousePos = obj.PointToScreen(MousePos)
                        'Calculate the adornment rectangles
                        CalcAdornments(DragRect.Rettangolo)
                        'Redraw
                        obj.Invalidate()
                    End If
                End If
            End If
            'No mouse button is pressed
        Else
            ' With no button held, clears the hit state and looks for a handle first (design mode
            ' only), then for the body of the rectangle.
            MouseInRect = False
            ActiveAdornment = -1
            Dim r As RectangleF
            Dim i As Short = 0
            'If mouse is over any adornments then set ActiveAdornment
            If bInProgettazione Then
                ' The first handle containing the point wins; i follows array order, so it matches
                ' the handle numbering.
                For Each r In Adornments
                    If r.Contains(e.X, e.Y) Then
                        MouseInRect = True
                        ActiveAdornment = i
                        SetAdornmentCursor()
                        Exit Sub
                    End If
                    i = i + 1
                Next
            End If

            ' In run mode no handle check happens, so the body is the only target and only
            ' dragging is possible.
            If DragRect.Rettangolo.Contains(e.X, e.Y) Then
                MouseInRect = True
                Cursor.Current = Cursors.SizeAll
            Else
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only a left release clears the drag, resize and press flags.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            RectDragging = False
            RectResizing = False
            isMousePremuto = False
        End If
    End Sub
    ''' <summary>
    ''' Painting applies a resize. In design mode with handles visible, the control moves by how far
    ''' the rectangle's origin moved since the snapshot, the rectangle returns to (-1,-1), and the
    ''' control takes the rectangle's size. Example: after the handle 0 step above, the control
    ''' moves by (-5,-10) and grows by (5,10).
    ''' </summary>
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs)
        With DragRect
            If .RectIsVisible And bInProgettazione Then
                DisegnaRettangolo(e)
                If RectResizing Then
                    'a che distanza è avvenuto il click?
                    If .xPrec <= .Rettangolo.Location.X Then
                        p.X = .Rettangolo.Location.X - .xPrec
                    Else
                        p.X = .Rettangolo.Location.X - .xPrec
                    End If

                    If .yPrec <= .Rettangolo.Location.Y Then
                        p.Y = .Rettangolo.Location.Y - .yPrec
                    Else
                        p.Y = .Rettangolo.Location.Y - .yPrec
                    End If
                    'sposto l'oggetto che sto modificando
                    obj.Location += p
                    p.X = -1
                    p.Y = -1
                    'aggiorno il rettangolo con le coordinate che avrà il mio controllo
                    .Rettangolo.Location = p
                    SetAdornmentCursor()
                    obj.Size = .Rettangolo.Size
                    If bInProgettazione Then obj.BackColor = COLOR_DEFAULT
                Else
                    ' Without a resize, the colour shows the state: highlight while dragging,
                    ' original colour otherwise.
                    If RectDragging Then
                        If bInProgettazione Then obj.BackColor = COLOR_DEFAULT
                    Else
                        If bInProgettazione Then obj.BackColor = col
                    End If
                End If
            End If
        End With
        e.Dispose()
    End Sub
    ''' <summary>
    ''' The outline uses a transparent pen, so only the white handles with black borders are
    ''' visible; drawing errors are swallowed.
    ''' </summary>
    Private Sub DisegnaRettangolo(e As PaintEventArgs)
        With DragRect
            Try
                e.Graphics.DrawRectangle(Pens.Transparent, .Rettangolo)
                'Calculate the adornment rectangles
                CalcAdornments(.Rettangolo)

                e.Graphics.FillRectangles(Brushes.White, Adornments)
                e.Graphics.DrawRectangles(Pens.Black, Adornments)
            Catch ex As Exception

            End Try
        End With
        e.Dispose()
    End Sub
    '------------------------------------------------------------------------------
    'Click mantenuto/premuto su un oggetto e relativo doppio click
    '------------------------------------------------------------------------------
    Private WithEvents clickTimer As New Timer
    ''' <summary>
    ''' True until the first press of a possible double click has been stored; MousePressedTimer
    ''' sets it back when the window closes.
    ''' </summary>
    Private isFirstClick As Boolean = True
    ''' <summary>
    ''' Set when a second press lands inside doubleClickRectangle in time; obj_MouseMove then starts
    ''' a drag-and-drop.
    ''' </summary>
    Private isDoubleClick As Boolean = False
    ''' <summary>
    ''' Elapsed press time counted as 100 per tick, not measured.
    ''' </summary>
    Private milliseconds As Integer = 0
    ''' <summary>
    ''' Area of the system double-click size centred on the first press.
    ''' </summary>
    Private doubleClickRectangle As New Rectangle
    Private mousePosDown As MouseEventArgs 'per prendere solo la prima posizione della pressione del mouse

    ''' <summary>
    ''' Ticks every 100 ms, with the handler attached once from InizializzaParametriClasse;
    ''' ObjCliccato and Form1_MouseDown start the timer.
    ''' </summary>
    Private Sub InizializzaOggettiClick()
        clickTimer.Interval = 100
        AddHandler clickTimer.Tick, AddressOf MousePressedTimer
    End Sub
    ''' <summary>
    ''' The first press stores the event and a rectangle of the system double-click size centred on
    ''' it, then starts the count. A later press inside that rectangle before DoubleClickTime marks
    ''' a double click. Example: a 4x4 size and a press at (50,30) give the rectangle (48,28,4,4).
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs)
        ' Is first click?
        If isFirstClick Then
            ' Then set flag and store this click


            isFirstClick = False
            mousePosDown = e 'popola con la prima posizione dopo il mousedown

            ' Setup double click rectangle
            doubleClickRectangle = New Rectangle(e.X - SystemInformation.DoubleClickSize.Width / 2,
                                            e.Y - SystemInformation.DoubleClickSize.Height / 2,
                                            SystemInformation.DoubleClickSize.Width,
                                            SystemInformation.DoubleClickSize.Height)

            clickTimer.Start()
            ' Is it within double click area?
        Else
            If doubleClickRectangle.Contains(e.Location) And
           milliseconds < SystemInformation.DoubleClickTime Then
                isDoubleClick = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends when the count reaches DoubleClickTime; with 500 ms that is the fifth tick. A double
    ''' click calls ObjDoppioCliccato, and otherwise a press with no movement becomes a long press.
    ''' Either way the double-click state is reset for the next press.
    ''' </summary>
    Private Sub MousePressedTimer(sender As Object, e As EventArgs)
        'incrementa un intervallo al raggiungimento della durata massima che è la velocità del doppio click(ms)
        milliseconds += 100
        If milliseconds >= SystemInformation.DoubleClickTime Then
            clickTimer.Stop()

            If isDoubleClick Then
                ObjDoppioCliccato()
            Else
                If OffLeft = 0 And OffTop = 0 Then
                    isMouseMantenutoPremuto = True
                    ' A Label keeps EseguiFunzione, so its release still raises Click and it sends
                    ' no MousePressedEvent; other controls send MousePressedEvent and suppress the
                    ' Click.
                    If TypeOf Controllo Is Label Then
                    Else
                        EseguiFunzione = False
                        SegnalaSelezioneOggetto(TipoClick.MousePressed)
                    End If
                Else
                    isMouseMantenutoPremuto = False
                End If
            End If

            isFirstClick = True
            isDoubleClick = False
            milliseconds = 0
        End If

    End Sub
End Class
