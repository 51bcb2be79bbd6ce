Module Ridimensiona


    '*************************************************************************************************
    '* Ridimensiona tutti i Controls del Form in base alla percentuale del desktop indicata come input
    '*************************************************************************************************
    'F -> Nome del Form
    'PercentualeRiempimento  -> Setta il Form a occupare in percentuale rispetto allo schermo
    'RidimensionaFont -> Setta se  andare o meno ad intervenire a livello di Font sui cntrull
    '*************************************************************************************************

    Public Sub RidimensionaForm(ByRef F As Windows.Forms.Form, RiempimentoPercentuale As Integer, RidimensionaFont As Boolean)
        Dim S As Windows.Forms.Screen
        Dim areaDisponibile As System.Drawing.Rectangle
        Dim altezzaSchermo As Integer
        Dim larghezzaSchermo As Integer
        '
        Dim altezzaForm As Integer
        Dim larghezzaForm As Integer
        '
        Dim rapportoLarghezzaSuAltezza As Double
        Dim percentualeAltezzaSullaScrenn As Double
        Dim percentualeLarghezzarSullaScrenn As Double
        Dim ScalaFattore As Single
        '
        S = Windows.Forms.Screen.FromRectangle(F.Bounds)
        ' The working area excludes the taskbar and is taken from the screen holding the form's
        ' bounds.
        areaDisponibile = S.WorkingArea
        altezzaSchermo = areaDisponibile.Height
        larghezzaSchermo = areaDisponibile.Width
        '
        altezzaForm = F.Height
        larghezzaForm = F.Width
        '
        rapportoLarghezzaSuAltezza = larghezzaForm / altezzaForm
        percentualeAltezzaSullaScrenn = altezzaForm / altezzaSchermo
        percentualeLarghezzarSullaScrenn = larghezzaForm / larghezzaSchermo

        ' The larger fraction decides, so the dominant side reaches the target and the other side
        ' stays inside. Example: an 800x600 form on a 1600x900 area at 80 gives a height fraction
        ' of 0.667, a factor of 1.2 and a 960x720 form.
        If percentualeAltezzaSullaScrenn >= percentualeLarghezzarSullaScrenn Then
            ScalaFattore = Convert.ToSingle((RiempimentoPercentuale / (percentualeAltezzaSullaScrenn * 100)))
        Else
            ScalaFattore = Convert.ToSingle((RiempimentoPercentuale / (percentualeLarghezzarSullaScrenn * 100)))
        End If

        '
        'Scala il Form di K volte sia in altezza che in larghezza
        Dim K As SizeF = New SizeF(ScalaFattore, ScalaFattore)
        ' Scale resizes and moves the controls but leaves fonts unchanged; fonts are handled
        ' separately.
        F.Scale(K)
        '
        'Imposta Font a dimensioni 
        If RidimensionaFont Then Call ApplicaRidimensionamentoAiFont(F, ScalaFattore)
    End Sub


    Private Sub ApplicaRidimensionamentoAiFont(ByRef F As Windows.Forms.Form, K As Single)
        Dim C As Windows.Forms.Control
        For Each C In F.Controls
            Call CambiaFontDelControllo(C, K)
        Next

    End Sub


    Private Sub CambiaFontDelControllo(ByRef C As Windows.Forms.Control, K As Single)
        ' Keeps family, style and unit and multiplies only the size, so 10pt at factor 1.2 becomes
        ' 12pt.
        ' A control that inherits its font from an already scaled container is not scaled again.
        If C.Parent Is Nothing OrElse TypeOf C.Parent Is Windows.Forms.Form OrElse C.Font IsNot C.Parent.Font Then
            C.Font = New System.Drawing.Font(C.Font.FontFamily, C.Font.Size * K, C.Font.Style, C.Font.Unit)
        End If

        Dim cc As Windows.Forms.Control
        ' Recurses so that controls inside containers are resized too.
        For Each cc In C.Controls
            Call CambiaFontDelControllo(cc, K)
        Next
    End Sub
End Module
