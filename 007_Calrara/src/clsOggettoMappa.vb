' A PictureBox that stands for one object on a map, holding its booking data (client, dates,
' notes, occupant codes) and showing it through the background image, back color, painted text and
' a balloon tooltip. Setting TipoStato picks one of four state images, SettoreVisibile switches
' the back color to the sector color, and NumerazioneVisibile or OccupantiVisibili force a repaint
' in which PaintOggetto draws either the description or the occupant count. The tooltip text is
' built by GetRiepilogoStato only when MostraRiepilogo is set to True, so data properties must be
' set before it for the summary to include them.
Imports System.Windows.Forms
Imports System.Drawing

Public Class clsOggettoMappa
    Inherits PictureBox

    Dim nTipo As Integer
    Dim imgSfondo As Image
    Dim pPosizione As Point
    Dim sDimensione As Size
    Dim strStato As String
    Dim nStato As Integer 'Tipologia dello stato, stato per previsioni
    Dim strCliente As String
    Dim nIDCliente As Long
    Dim strDescrizione As String
    Dim codOggetto As String
    Dim dtOccupatoDal As Date
    Dim dtOccupatoAl As Date
    Dim imgLibero As Image
    Dim imgOccupato As Image
    Dim imgOccupatoPagato As Image
    Dim imgOccupatoNonPagato As Image
    Dim bNumerazione As Boolean
    Dim bSettore As Boolean
    Dim colSettore As Color
    Dim idPrenotazione As String
    Dim strNote As String
    Dim strNomeArticolo As String
    Dim bRiepilogo As Boolean
    ''' <summary>
    ''' Holds the back color captured at initialization, which is Transparent; MouseOut restores it
    ''' when the sector is hidden.
    ''' </summary>
    Dim coloreSfondo As Color
    Dim pPosizioneGriglia As Point
    ''' <summary>
    ''' Occupant codes separated by ';', each followed by ';', as GetNumeroOccupanti expects when it
    ''' counts them.
    ''' </summary>
    Dim idOccupanti As String
    Dim bNumeroOccupanti As Boolean

    ''' <summary>
    ''' One tooltip per map object; its text is assigned only by the MostraRiepilogo setter.
    ''' </summary>
    Dim tooltipOggetto As ToolTip = New ToolTip()

    ''' <summary>
    ''' Gives a 32x32 transparent control with no data; each constructor attaches its own handlers,
    ''' and an instance runs only one constructor, so they are attached once.
    ''' </summary>
    Public Sub New()
        ImpostaProprietaIniziali()
        AddHandler Me.Paint, AddressOf PaintOggetto
        AddHandler Me.MouseEnter, AddressOf MouseOver
        AddHandler Me.MouseLeave, AddressOf MouseOut
    End Sub

    ''' <summary>
    ''' TipoStato runs before the four state images are stored, so on a new object it finds them all
    ''' Nothing and the picture stays img; ColoreSettore precedes SettoreVisibile so the sector
    ''' color is applied; MostraRiepilogo comes after every data field so the summary sees them.
    ''' </summary>
    Public Sub New(
                   ByVal tipo As Integer,
                   ByVal img As Image,
                   ByVal posAssoluta As Point,
                   ByVal dimensione As Size,
                   ByVal stato As String,
                   ByVal tipo_stato As Integer,
                   ByVal cliente As String,
                   ByVal idcliente As Long,
                   ByVal descrizione As String,
                   ByVal codice As String,
                   ByVal data_occupazione_dal As Date,
                   ByVal data_occupazione_al As Date,
                   ByVal imgLibero As Image,
                   ByVal imgOccupato As Image,
                   ByVal imgOccupatoPagato As Image,
                   ByVal imgOccupatoNonPagato As Image,
                   ByVal colSettore As Color,
                   ByVal idPrenotazione As String,
                   ByVal strNote As String,
                   ByVal bSettoreVisibile As Boolean,
                   ByVal strNomeArticolo As String,
                   ByVal bRiepilogo As Boolean,
                   ByVal posGriglia As Point,
                   ByVal idOccupanti As String)

        ' Runs first so that Dimensione below replaces the default 32x32 size.
        ImpostaProprietaIniziali()

        Me.Tipo_Oggetto = tipo
        Me.Immagine = img
        Me.Posizione = posAssoluta
        Me.Dimensione = dimensione
        Me.Stato = stato
        Me.TipoStato = tipo_stato
        Me.Cliente = cliente
        Me.CodiceCliente = idcliente
        Me.Descrizione = descrizione
        Me.CodiceOggetto = codice
        Me.OccupatoDal = data_occupazione_dal
        Me.OccupatoAl = data_occupazione_al
        Me.ImmagineLibero = imgLibero
        Me.ImmagineOccupato = imgOccupato
        Me.ImmagineOccupatoPagato = imgOccupatoPagato
        Me.ImmagineOccupatoNonPagato = imgOccupatoNonPagato
        Me.ColoreSettore = colSettore
        Me.CodicePrenotazione = idPrenotazione
        Me.NotePrenotazione = strNote
        Me.SettoreVisibile = bSettoreVisibile
        Me.NomeArticolo = strNomeArticolo
        Me.MostraRiepilogo = bRiepilogo
        Me.PosizioneGriglia = posGriglia
        Me.CodiciOccupanti = idOccupanti
        ' The occupant count starts hidden whatever idOccupanti holds.
        Me.OccupantiVisibili = False

        AddHandler Me.Paint, AddressOf PaintOggetto
        AddHandler Me.MouseEnter, AddressOf MouseOver
        AddHandler Me.MouseLeave, AddressOf MouseOut
    End Sub

    Private Sub ImpostaProprietaIniziali()
        Me.BackColor = Color.Transparent
        coloreSfondo = Me.BackColor
        Me.BackgroundImage = Nothing
        Me.BackgroundImageLayout = ImageLayout.Center
        Me.Width = 32
        Me.Height = 32

        With tooltipOggetto
            .UseAnimation = True
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.Info
            .ToolTipTitle = "Stato occupazione"
            ' AutomaticDelay must come first: setting it also resets AutoPopDelay to ten times its
            ' value, which the next line then overrides to 5000 ms.
            .AutomaticDelay = 100
            .AutoPopDelay = 5000
        End With
    End Sub

    Public Property Tipo_Oggetto() As Integer
        Get
            Return nTipo
        End Get
        Set(ByVal value As Integer)
            nTipo = value
        End Set
    End Property

    Public Property Immagine() As Image
        Get
            Return imgSfondo
        End Get
        Set(ByVal value As Image)
            ' Images are shown centered because ImageLayout.Center was set at initialization;
            ' TipoStato writes through this property when it swaps state images.
            imgSfondo = value
            Me.BackgroundImage = imgSfondo
        End Set
    End Property

    ''' <summary>
    ''' Setting moves the control; reading returns the stored point, which does not follow moves
    ''' made through Location directly.
    ''' </summary>
    Public Property Posizione() As Point
        Get
            Return pPosizione
        End Get
        Set(ByVal value As Point)
            pPosizione = value
            Me.Location = pPosizione
        End Set
    End Property

    ''' <summary>
    ''' Setting resizes the control; reading returns the stored size, not the current Size.
    ''' </summary>
    Public Property Dimensione() As Size
        Get
            Return sDimensione
        End Get
        Set(ByVal value As Size)
            sDimensione = value
            Me.Size = sDimensione
        End Set
    End Property

    Public Property Stato() As String
        Get
            Return strStato
        End Get
        Set(ByVal value As String)
            strStato = value
        End Set
    End Property

    Public Property TipoStato() As Integer
        Get
            Return nStato
        End Get
        Set(ByVal value As Integer)
            nStato = value

            ' Values 0 to 3 pick the free, occupied, occupied-paid and occupied-unpaid image; any
            ' other value, or a state whose image is Nothing, stores the number but leaves
            ' Immagine as it was. E.g. TipoStato = 2 with ImmagineOccupatoPagato set swaps the
            ' background to that image.
            Select Case nStato
                Case 0 'Libero
                    If Not Me.ImmagineLibero Is Nothing Then Me.Immagine = Me.ImmagineLibero

                Case 1 'Occupato
                    If Not Me.ImmagineOccupato Is Nothing Then Me.Immagine = Me.ImmagineOccupato

                Case 2 'Occupato e Pagato
                    If Not Me.ImmagineOccupatoPagato Is Nothing Then Me.Immagine = Me.ImmagineOccupatoPagato

                Case 3 'Occupato e Non Pagato
                    If Not Me.ImmagineOccupatoNonPagato Is Nothing Then Me.Immagine = Me.ImmagineOccupatoNonPagato

            End Select
        End Set
    End Property

    Public Property Cliente() As String
        Get
            Return strCliente
        End Get
        Set(ByVal value As String)
            strCliente = value
        End Set
    End Property

    ''' <summary>
    ''' GetRiepilogoStato treats zero as the object being free, whatever TipoStato says.
    ''' </summary>
    Public Property CodiceCliente() As Long
        Get
            Return nIDCliente
        End Get
        Set(ByVal value As Long)
            nIDCliente = value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return strDescrizione
        End Get
        Set(ByVal value As String)
            strDescrizione = value
        End Set
    End Property

    Public Property CodiceOggetto() As String
        Get
            Return codOggetto
        End Get
        Set(ByVal value As String)
            codOggetto = value
        End Set
    End Property

    Public Property OccupatoDal() As Date
        Get
            Return dtOccupatoDal
        End Get
        Set(ByVal value As Date)
            dtOccupatoDal = value
        End Set
    End Property

    Public Property OccupatoAl() As Date
        Get
            Return dtOccupatoAl
        End Get
        Set(ByVal value As Date)
            dtOccupatoAl = value
        End Set
    End Property

    ''' <summary>
    ''' Storing a state image does not change the picture; it takes effect the next time TipoStato
    ''' is set.
    ''' </summary>
    Public Property ImmagineLibero() As Image
        Get
            Return imgLibero
        End Get
        Set(ByVal value As Image)
            imgLibero = value
        End Set
    End Property

    Public Property ImmagineOccupato() As Image
        Get
            Return imgOccupato
        End Get
        Set(ByVal value As Image)
            imgOccupato = value
        End Set
    End Property

    Public Property ImmagineOccupatoPagato() As Image
        Get
            Return imgOccupatoPagato
        End Get
        Set(ByVal value As Image)
            imgOccupatoPagato = value
        End Set
    End Property

    Public Property ImmagineOccupatoNonPagato() As Image
        Get
            Return imgOccupatoNonPagato
        End Get
        Set(ByVal value As Image)
            imgOccupatoNonPagato = value
        End Set
    End Property

    ''' <summary>
    ''' Invalidate makes PaintOggetto run at once, so the description appears or disappears without
    ''' waiting for another repaint.
    ''' </summary>
    Public Property NumerazioneVisibile() As Boolean
        Get
            Return bNumerazione
        End Get
        Set(ByVal value As Boolean)
            bNumerazione = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Changing the color alone does not touch BackColor; it is applied when SettoreVisibile is set
    ''' or when the mouse leaves while the sector is shown.
    ''' </summary>
    Public Property ColoreSettore() As Color
        Get
            Return colSettore
        End Get
        Set(ByVal value As Color)
            colSettore = value
        End Set
    End Property

    Public Property SettoreVisibile() As Boolean
        Get
            Return bSettore
        End Get
        Set(ByVal value As Boolean)
            bSettore = value

            ' MouseOver overwrites BackColor with light gray and MouseOut restores this same
            ' choice.
            If bSettore Then
                Me.BackColor = Me.ColoreSettore
            Else
                Me.BackColor = Color.Transparent
            End If
        End Set
    End Property

    Public Property CodicePrenotazione() As String
        Get
            Return idPrenotazione
        End Get
        Set(ByVal value As String)
            idPrenotazione = value
        End Set
    End Property

    Public Property NotePrenotazione() As String
        Get
            Return strNote
        End Get
        Set(ByVal value As String)
            strNote = value
        End Set
    End Property

    Public Property NomeArticolo() As String
        Get
            Return strNomeArticolo
        End Get
        Set(ByVal value As String)
            strNomeArticolo = value
        End Set
    End Property

    Public Property MostraRiepilogo() As Boolean
        Get
            Return bRiepilogo
        End Get
        Set(ByVal value As Boolean)
            bRiepilogo = value

            ' bRiepilogo is stored before the call because GetRiepilogoStato returns an empty
            ' string while it is False. The text is a snapshot: later changes to client, dates or
            ' notes reach the tooltip only when this is set to True again.
            If bRiepilogo Then
                tooltipOggetto.SetToolTip(Me, GetRiepilogoStato)
            End If
        End Set
    End Property

    Public Property PosizioneGriglia() As Point
        Get
            Return pPosizioneGriglia
        End Get
        Set(ByVal value As Point)
            pPosizioneGriglia = value
        End Set
    End Property

    Public Property CodiciOccupanti() As String
        Get
            Return idOccupanti
        End Get
        Set(ByVal value As String)
            idOccupanti = value
        End Set
    End Property

    Public Property OccupantiVisibili() As Boolean
        Get
            Return bNumeroOccupanti
        End Get
        Set(ByVal value As Boolean)
            ' Repaints at once, but PaintOggetto draws the count only while NumerazioneVisibile is
            ' False.
            bNumeroOccupanti = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Counts codes by splitting on ';' and dropping the last piece: '12;15;' splits into '12',
    ''' '15' and '' and gives 3 - 1 = 2; '12' with no trailing ';' gives 1 - 1 = 0.
    ''' </summary>
    Public Function GetNumeroOccupanti() As Integer
        If String.IsNullOrEmpty(Me.CodiciOccupanti) Then
            GetNumeroOccupanti = 0
        Else
            Dim arrOccupanti() As String = Me.CodiciOccupanti.Split(";"c)
            GetNumeroOccupanti = arrOccupanti.Length - 1 'Lascio l'ultimo perchè è uguale a ""
        End If
    End Function

    ''' <summary>
    ''' Builds the article name and description, then either '  - Libero' when CodiceCliente is 0,
    ''' or the client line, an optional occupant count, the dates and any notes after a blank line.
    ''' </summary>
    Public Function GetRiepilogoStato() As String
        If Not Me.MostraRiepilogo Then
            Return String.Empty
        End If

        GetRiepilogoStato = Me.NomeArticolo & Space(1) & Me.Descrizione

        If Me.CodiceCliente = 0 Then
            GetRiepilogoStato += "  - Libero"
        Else
            Dim strNewLine As String = ControlChars.NewLine

            GetRiepilogoStato += " - Occupato" & strNewLine & "Cliente: " & Me.Cliente & " (codice: " & Me.CodiceCliente & ")"
            If Not String.IsNullOrEmpty(Me.CodiciOccupanti) Then
                GetRiepilogoStato += " - Occupanti: " & GetNumeroOccupanti()
            End If
            ' Equal start and end dates give a single-day line 'Il ...' instead of 'Dal ... al
            ' ...'.
            If Me.OccupatoDal <> Me.OccupatoAl Then
                GetRiepilogoStato += strNewLine & "Dal " & Me.OccupatoDal & " al " & Me.OccupatoAl
            Else
                GetRiepilogoStato += strNewLine & "Il " & Me.OccupatoDal
            End If
            ' VB string comparison treats Nothing as "", so a missing note also skips this block.
            If Me.NotePrenotazione <> "" Then
                GetRiepilogoStato += strNewLine & strNewLine & "Note: " & Me.NotePrenotazione
            End If
        End If
    End Function

#Region "Eventi dell'oggetto"
    ''' <summary>
    ''' Numbering wins over the occupant count: when NumerazioneVisibile is True only the
    ''' description is drawn. Text is bold 10 pt sans serif at the top edge (y 0), with X from
    ''' getCoordinataCentrata given the control width and measured text width; the font is created
    ''' and disposed on every paint.
    ''' </summary>
    Private Sub PaintOggetto(ByVal sender As Object, ByVal e As PaintEventArgs)
        If Me.NumerazioneVisibile Then
            With e.Graphics
                Dim tagFont As Font = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold)
                Dim viewTextSize As SizeF
                viewTextSize = .MeasureString(Me.Descrizione, tagFont)
                .DrawString(
                    Me.Descrizione,
                    tagFont,
                    Brushes.Black,
                    getCoordinataCentrata(Me.Width, CInt(viewTextSize.Width)),
                    0)
                tagFont.Dispose()
            End With
        Else
            If Me.OccupantiVisibili Then
                ' Zero occupants draws nothing, so no number shows over a free object.
                If Me.GetNumeroOccupanti > 0 Then
                    With e.Graphics
                        Dim tagFont As Font = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold)
                        Dim viewTextSize As SizeF
                        viewTextSize = .MeasureString(CStr(Me.GetNumeroOccupanti), tagFont)
                        .DrawString(
                            CStr(Me.GetNumeroOccupanti),
                            tagFont,
                            Brushes.Black,
                            getCoordinataCentrata(Me.Width, CInt(viewTextSize.Width)),
                            0)
                        tagFont.Dispose()
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hover highlight replaces the sector color too; MouseOut puts it back.
    ''' </summary>
    Private Sub MouseOver()
        Me.BackColor = Color.LightGray
    End Sub

    Private Sub MouseOut()
        ' IIf evaluates both branches and returns Object: the sector color when the sector is
        ' shown, otherwise the color saved at initialization.
        Me.BackColor = IIf(Me.SettoreVisibile, Me.ColoreSettore, Me.coloreSfondo)
    End Sub
#End Region

End Class
