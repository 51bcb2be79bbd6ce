' General helpers for a WinForms application. Keystroke filters work on KeyAscii codes passed
' ByRef, where setting the code to 0 cancels the key. Other helpers cover date and string
' conversions, pixel-by-pixel image comparison, and ListView loading, sorting, searching and
' highlighting. Layout helpers embed forms in panels and stack panels. The routines are
' independent and share no state except the image-extension constants, which
' CaricaAnteprimaFileInListView uses to filter files.
Imports System.Security.Cryptography
Imports System.Globalization

Module mdlGenericFunction

    Public Const FILTRO_IMMAGINI = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
    ''' <summary>
    ''' Extensions are concatenated with their dots; the listing code appends a trailing dot before
    ''' searching so each entry matches only whole.
    ''' </summary>
    Public Const IMMAGINI_SUPPORTATE As String = ".bmp.wmf.emf.jpeg.jpg.gif"

#Region "ENUM"

    Enum tipoFormat
        DATACOMPLETA_TO_DATARIDOTTA
        DATACOMPLETA_TO_DATAINVERSA
        DATARIDOTTA_TO_DATAINVERSA
        STRINGA_TO_DATARIDOTTA
    End Enum

#End Region

    Sub Delay(ByRef HowLong As Integer)
        Dim st As Date = Now
        Dim nd As Date = Now
        nd = nd.AddSeconds(HowLong)
        ' Polls the clock while pumping window messages with DoEvents, so the UI keeps responding
        ' while the loop spins for HowLong seconds.
        Do While nd > Now
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub

#Region "Trova se esiste un file"

    ''' <summary>
    ''' Controlla se il file esiste
    ''' </summary>
    ''' <param name="FileName">Il nome del file con il path</param>
    ''' <returns>Restituisce True se esiste, False in caso contrario</returns>
    ''' <remarks></remarks>
    Public Function FileExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.FileExists(FileName)
    End Function

    ''' <summary>
    ''' Controlla se il directory per file esiste
    ''' </summary>
    ''' <param name="FileName">Il nome del file con il path</param>
    ''' <returns>Restituisce True se esiste, False in caso contrario</returns>
    ''' <remarks></remarks>
    Public Function DirectoryExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.DirectoryExists(FileName)
    End Function
#End Region

#Region "Controlli su una text Box"

    Public Function NotNumeric(ByRef ValAscii As Short, ByRef txt As Object, Optional defZero As Object = Nothing) As Boolean

        Select Case ValAscii
            Case 8 'backspace
                ' Deleting the last remaining character is cancelled and the box is set to 1, or
                ' to 0 when defZero is passed, so it never becomes empty; e.g. "5" plus backspace
                ' without defZero leaves "1". Backspace on longer text returns False.
                If Len(txt.Text) = 1 Then
                    ValAscii = 0
                    If IsNothing(defZero) Then
                        txt.Text = 1
                    Else
                        txt.Text = 0

                    End If
                    Return True
                End If

            Case 48 To 57
            Case Else
                ' Any key other than a digit or backspace is cancelled, and True tells the caller
                ' it was rejected.
                ValAscii = 0
                Return True
        End Select

        Return False
    End Function

    Public Function Upper(KeyAscii As Short) As Short
        ' Lowercase ASCII letters 97–122 are shifted down by 32, e.g. 97 ('a') becomes 65 ('A');
        ' other codes pass unchanged.
        If KeyAscii > 96 And KeyAscii < 123 Then KeyAscii = KeyAscii - 32
        Return KeyAscii
    End Function

#End Region

#Region "Conversioni di date o numeri"

    Public Function VuotoNumero(ByVal x As String) As String
        ' Blank or whitespace-only input returns "0" so it can be used as a number.
        If Trim(x) = "" Then Return 0
        Return x
    End Function
    Public Function getStringaSenzaFinale(testo As String, nCaratteri As Short) As String
        If String.IsNullOrEmpty(testo) Then Return String.Empty

        ' Drops the last nCaratteri characters, e.g. ("report.txt", 4) gives "report"; a count
        ' larger than the length makes Substring throw.
        Return testo.Substring(0, Len(testo) - nCaratteri)
    End Function
    Public Function verificaDate(x As String, y As String, Optional msgErrore As Object = Nothing) As Boolean
        ' CDate parses with the current culture; text that is not a valid date throws.
        Dim data1 As DateTime = CDate(x)
        Dim data2 As DateTime = CDate(y)

        If data1 <= data2 Then
            Return True
        End If

        ' The message appears only when msgErrore is passed; its value is never read.
        If Not IsNothing(msgErrore) Then MessageBox.Show("La data finale inserita è precedente alla data iniziale!", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    Public Sub MostraMsgPrivilegi()
        MessageBox.Show("Non si dispone dei privilegi necessari per accedere alla funzione!", "ACCESSO NEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Function getFormatoData(ByVal x As Object, Optional ByVal inverso As Object = Nothing) As String

        If IsNothing(inverso) Then
            Return Format(DateTime.Parse(x), "dd/MM/yyyy")
        Else
            Return Format(DateTime.Parse(x), "MM/dd/yyyy")
        End If

    End Function

    Public Function Vuoto(ByVal testo As String) As String
        If testo = "" Then Return ""
        Return testo
    End Function
    Public Function FormattaInOreMinuti(orario As String, Optional bSecondi As Object = Nothing) As String
        If String.IsNullOrEmpty(orario) Then Return String.Empty
        ' Inputs shorter than three characters are treated as a bare hour, e.g. "9" becomes "9.00"
        ' before CDate parses it.
        If Len(orario) < 3 Then orario &= ".00"

        If IsNothing(bSecondi) Then
            Return FormatDateTime(CDate(orario), DateFormat.ShortTime)
        Else
            Return FormatDateTime(CDate(orario), DateFormat.LongTime)
        End If

    End Function

#End Region

#Region "Controlli su una text box generici"

    Public Sub ControllaInserimentoEuro(ByRef KeyAscii As Short, ByRef obj As Object)
        If KeyAscii = 46 Then
            'il separatore può essere il punto o la virgola KeyAscii=44
            'il basic accetta solo la virgola per cui sostituisco eventuali punti con virgola
            KeyAscii = 44
        Else
            'Se diverso da un numero, virgola o backspace annullo l'input
            If ((KeyAscii < 48) Or (KeyAscii > 57)) And (KeyAscii <> 44) And (KeyAscii <> 8) Then
                KeyAscii = 0
                Exit Sub
            End If
        End If

        'Se ho già inserito la virgola o il punto e ripremo cancello il carattere
        If InStr(1, obj.Text, ",", 1) <> 0 Or (InStr(1, obj.Text, ".", 1) <> 0) Then
            If KeyAscii = 44 Or KeyAscii = 46 Then
                KeyAscii = 0
            End If
        End If
    End Sub

#End Region

#Region "Immagini"
    Public Function bImmaginiIdentiche(ByVal img1 As Image, ByVal img2 As Image) As Boolean

        ' CType throws InvalidCastException if an image is not a Bitmap.
        Dim bmp1 As Bitmap = CType(img1, Bitmap)
        Dim bmp2 As Bitmap = CType(img2, Bitmap)

        If bmp1 Is Nothing Or bmp2 Is Nothing Then
            Return False
        End If

        Dim w As Integer = Math.Min(bmp1.Width, bmp2.Width)
        Dim h As Integer = Math.Min(bmp1.Height, bmp2.Height)
        Dim bmp_Output As New Bitmap(w, h)


        Dim i_tmp_x As Integer
        Dim i_tmp_y As Integer
        Dim nIsStessaImagine As Boolean = True

        Dim clrRight As Color = Color.White
        Dim clrWrong As Color = Color.Red

        ' Only the overlapping area, the smaller width by the smaller height, is compared; any
        ' differing pixel marks the images different.
        For i_tmp_x = 0 To w - 1

            For i_tmp_y = 0 To h - 1

                If bmp1.GetPixel(i_tmp_x, i_tmp_y).Equals(bmp2.GetPixel(i_tmp_x, i_tmp_y)) Then
                    bmp_Output.SetPixel(i_tmp_x, i_tmp_y, clrRight)
                Else
                    bmp_Output.SetPixel(i_tmp_x, i_tmp_y, clrWrong)
                    nIsStessaImagine = False
                End If

            Next i_tmp_y

        Next i_tmp_x

        'controllo i margini eventuali extra del confronto
        If bmp1.Width <> bmp2.Width OrElse bmp1.Height <> bmp2.Height Then
            ' e.g. a 10×10 and a 10×12 image with an identical overlap still give False.
            nIsStessaImagine = False
        End If

        If nIsStessaImagine Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Carica le immagini in una ListView contenute dentro sottoCartella 
    ''' </summary>
    ''' <param name="lst">Listview di destinazione</param>
    ''' <param name="pathFileList">Comprende il path dove sono contenute</param>
    ''' <returns>La lst popolata</returns>
    ''' <remarks></remarks>
    Public Function CaricaAnteprimaFileInListView(ByRef lst As ListView,
                                                  ByVal pathFileList As String,
                                                  ByRef imgLst As ImageList,
                                                  ByVal sizeImg As Size,
                                                  ByVal vistaInLst As Short,
                                                  ByVal pathImg As String) As ListView

        With lst
            'svuoto la ListView
            .Items.Clear()
            .View = vistaInLst
            imgLst.Images.Clear()
            imgLst.ImageSize = sizeImg
            'prendo tutti i file
            For Each strFile As String In IO.Directory.GetFiles(pathFileList)

                'prendo l'estensione di file
                Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strFile)
                ' Both sides get a trailing dot, so ".jpeg." is found in
                ' ".bmp.wmf.emf.jpeg.jpg.gif." but ".jp." is not; the length test skips files
                ' without an extension.
                If fi.Extension.Length > 1 AndAlso (IMMAGINI_SUPPORTATE.ToLower & ".").Contains(fi.Extension.ToLower & ".") Then

                    'aggiungo immagine
                    Using img As Image = Image.FromFile(strFile)
                        ' Copying into a new Bitmap lets the file be released when Using disposes
                        ' the original; the image key is the file name, which the ListView item
                        ' reuses.
                        imgLst.Images.Add(fi.Name, New Bitmap(img))
                    End Using
                    'aggiungo file in ListView
                    .Items.Add("", fi.Name, fi.Name)

                End If
            Next

            .LargeImageList = imgLst
            .SmallImageList = imgLst


        End With

        Return lst

    End Function

#End Region

#Region "Metodi generici"

    Public Function GetPercorsoFile(ByVal sFilename As String, ByVal bConSlashFinale As Boolean) As String

        ' A path ending in a backslash is returned unchanged whatever bConSlashFinale says;
        ' otherwise its parent is returned, e.g. ("C:\a\b.txt", True) gives "C:\a\".
        If sFilename.EndsWith("\") Then Return sFilename
        Return FileIO.FileSystem.GetParentPath(sFilename) & IIf(bConSlashFinale, "\", "")

    End Function

    Public Sub OrdinaInLstView(lst As ListView, colonna As Short)
        ' The column only leads back to the same ListView. Each call toggles the direction and
        ' sorts the list by the text of column colonna.
        Dim lstView As ListView = lst.Columns(colonna).ListView
        ' A list with SortOrder.None becomes Ascending on the first call.
        If lstView.Sorting = SortOrder.Ascending Then
            lstView.Sorting = SortOrder.Descending
        Else
            lstView.Sorting = SortOrder.Ascending
        End If

        lstView.ListViewItemSorter = New ComparatoreColonna(colonna, lstView.Sorting)
        lstView.Sort()

        lstView = Nothing
    End Sub

#End Region

#Region "Formattazione data in DATETIMEPICKER"
    'DATACOMPLETA_TO_DATARIDOTTA
    'DATACOMPLETA_TO_DATAINVERSA
    'DATARIDOTTA_TO_DATAINVERSA
    'STRINGA_TO_DATARIDOTTA
    Public Function FormattaPersonale(stringa As String, tipo As Short) As String
        Select Case tipo
            Case tipoFormat.DATACOMPLETA_TO_DATARIDOTTA
                Return FormatDateTime(stringa, DateFormat.ShortDate)
            Case tipoFormat.DATACOMPLETA_TO_DATAINVERSA
                Return invertiData(FormatDateTime(stringa, DateFormat.ShortDate).Replace("/", ""))
            Case tipoFormat.DATARIDOTTA_TO_DATAINVERSA
                ' e.g. "01/05/2024" becomes "01052024", and invertiData then gives "240501".
                Return invertiData(Replace(stringa, "/", ""))
            Case tipoFormat.STRINGA_TO_DATARIDOTTA
                ' e.g. "010524" becomes "01/05/2024"; the year is always placed in the 2000s.
                Return Left(stringa, 2) & "/" & Mid(stringa, 3, 2) & "/20" & Right(stringa, 2)

            Case Else
                Return stringa
        End Select

    End Function

    Public Function invertiData(data As String) As String
        ' Takes the last two characters, then characters 3–4, then the first two: "01052024" gives
        ' "24" & "05" & "01".
        Return Right(data, 2) & Mid(data, 3, 2) & Left(data, 2)
    End Function

#End Region

#Region "Controlli su un File"

    Private Function IsStessaStrConnDB(stringa1 As String, stringa2 As String) As Boolean
        ' Two connection strings count as equal when their Data Source parts match, whatever else
        ' differs.
        Return EstrapolaPathDB(stringa1) = EstrapolaPathDB(stringa2)
    End Function

    Private Function EstrapolaPathDB(stringa As String) As String
        ' Keeps the text from "Data source" (case-insensitive) through the next semicolon, e.g.
        ' "Provider=X;Data Source=C:\db.mdb;" gives "Data Source=C:\db.mdb;". With no semicolon
        ' the result is empty; with no "Data source", n is 0 and Mid throws.
        Dim n As Integer = InStr(stringa, "Data source", CompareMethod.Text)
        EstrapolaPathDB = Mid(stringa, n)
        n = InStr(EstrapolaPathDB, ";", CompareMethod.Text)
        EstrapolaPathDB = Mid(EstrapolaPathDB, 1, n)
    End Function

    Public Function GetNomeFile(sFilename As String, Optional bSenzaEstensione As Boolean = False) As String
        If bSenzaEstensione = True Then
            Return IO.Path.GetFileNameWithoutExtension(FileIO.FileSystem.GetFileInfo(sFilename).Name)
        Else
            Return FileIO.FileSystem.GetFileInfo(sFilename).Name
        End If

    End Function

    Public Function GetEstensioneFile(sFileName As String) As String
        Return FileIO.FileSystem.GetFileInfo(sFileName).Extension
    End Function

#End Region

#Region "SQL"

    Public Function getStringaXSql(stringa As String) As String
        ' Doubles each single quote so the text fits inside a SQL string literal, e.g. "l'auto"
        ' becomes "l''auto".
        Return stringa.Replace("'", "''")
    End Function

#End Region

#Region "ListView"

    Public Sub ChekkaLstView(bCheck As Boolean, ByRef lstView As ListView)
        For Each ListItem As ListViewItem In lstView.Items
            ListItem.Checked = bCheck
        Next
    End Sub

    Public Sub CompattaDB(ByVal tmpStrConn As String, ByVal strTbl As String)

    End Sub

#End Region

#Region "Rendi automaticamente il centro"

    Public Function getCoordinataCentrata(sContenitore As Integer, sOggetto As Integer) As Integer
        ' Both halves use integer division, e.g. container 801 and object 200 give 400 - 100 =
        ' 300.
        Return (sContenitore \ 2) - (sOggetto \ 2)
    End Function

    Public Function Capitalize(testo As String) As String
        Dim textInfo As TextInfo = New CultureInfo("it-IT", False).TextInfo
        ' Lowercasing first lets all-caps words be title-cased too, e.g. "MARIO ROSSI" becomes
        ' "Mario Rossi".
        Return textInfo.ToTitleCase(testo.ToLower)
    End Function

#End Region

#Region "Incapsula Form in PANEL"
    Public Sub IncapsulaForm(ByRef frm As Form, ByRef pan As Panel)

        With frm
            ' TopLevel must be False before Parent is set, because a top-level form cannot be
            ' parented to a control.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Parent = pan
            .Dock = DockStyle.Fill
        End With

    End Sub
#End Region

#Region "Incrementa spazi bianchi alla stringa"

    Public Function getStringaConSpazi(stringa As String, totCaratteri As Integer) As String
        ' Appends totCaratteri spaces rather than padding to that length, e.g. ("ab", 3) gives
        ' "ab" followed by three spaces.
        Return stringa & Space(totCaratteri)
    End Function

#End Region

#Region "Text LstView"

    Public Sub RicercaTestoInLstView(ByRef lst As ListView, ByRef txtric As String, Optional ByRef txtassociazione As Object = Nothing)

        Try

            Dim trovato As ListViewItem = Nothing

            With lst
                If txtric <> "" Then
                    ' Prefix search from index 0, including subitems; an empty search leaves
                    ' trovato Nothing, which clears the highlighting, the associated text and the
                    ' focused item.
                    trovato = .FindItemWithText(txtric, True, 0, True)
                    If Not trovato Is Nothing Then
                        trovato.EnsureVisible()
                        trovato.Selected = True
                    End If
                End If
                ImpostaLstItemTrovato(trovato, lst, txtassociazione)
                .FocusedItem = trovato
            End With

        Catch ex As Exception
            If Err.Number Then
                MsgBox(Err.Number & Space(1) & Err.Description, vbCritical, "Errore")
            End If
        End Try

    End Sub

    Private Sub ImpostaLstItemTrovato(ByRef lst As ListViewItem, lstView As ListView, Optional associa As Object = Nothing)

        ' Only items whose text equals the found item's text are bold and red; all others are
        ' regular and black.
        For Each ListItem As ListViewItem In lstView.Items

            If Not lst Is Nothing AndAlso lst.Text = ListItem.Text Then
                ListItem.Font = New Font(ListItem.Font, FontStyle.Bold)
                ListItem.ForeColor = Color.Red
            Else
                ListItem.Font = New Font(ListItem.Font, FontStyle.Regular)
                ListItem.ForeColor = Color.Black
            End If

        Next

        If Not associa Is Nothing Then
            associa.Text = If(lst Is Nothing, "", lst.Text)
        End If

    End Sub

#End Region

#Region "Visualizzo su panel 'pContainer' in modo sovrapposto tutti i pannelli presenti"

    Public Sub VisualizzaPanelSovrapposti(ByRef p As Panel, pContainer As Control, frm As Form)
        If Not frm.Visible Then
            ' Only while the form is hidden, every child of pContainer is sized to p's parent and
            ' placed at the origin, so they stack; a child that is not a Panel makes the loop
            ' throw.
            For Each pan As Panel In pContainer.Controls
                pan.AutoScroll = True
                pan.Size = p.Parent.Size
                pan.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
                pan.Location = Point.Empty
                pan.Visible = True
            Next
        End If

        ' Bringing p to the front and docking it to fill shows it on top of the stacked panels.
        p.BringToFront()
        p.Dock = DockStyle.Fill
    End Sub

#End Region

End Module
