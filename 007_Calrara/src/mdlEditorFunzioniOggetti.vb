' Routes the function names stored on objMove objects to this module's public f_ methods and
' carries out those actions for an ordering screen: it fills host panels with clickable tiles for
' price lists, categories and products read from a recordset, and keeps a running bill.
' CaricaFunzioneOggettoMove first records in objListe which objMove hosts each list. The loaders
' then fill those hosts, giving each tile a function name that ChiamaFunzioneAssociata later turns
' into a call to narrow the product list or add to the bill. The bill lives in module-level
' parallel arrays plus ContoTotale. f_Aggiorna_conto redraws it into the gridTotale grid and
' lblTotale label that f_Visualizza_totale_conto creates.
Imports ADODB
Module mdlEditorFunzioniOggetti

    ''' <summary>
    ''' Holds the objMove that hosts each list, and the category and price-list ids that filter the
    ''' product query in CaricaOggettiMove.
    ''' </summary>
    Public Structure StructListeBar
        Dim objListaTotale As objMove
        Dim objListaProdotti As objMove
        Dim objListaListini As objMove
        Dim objListaCategorie As objMove

        Dim idCategoriaSelezionata As Integer
        Dim idListinoSelezionato As Integer
        Dim idArticoloSelezionato As Integer
    End Structure


    ''' <summary>
    ''' ChiamaFunzioneAssociata builds method names from this prefix, so "Aggiungi al conto" becomes
    ''' "f_Aggiungi_al_conto".
    ''' </summary>
    Public Const prefisso_funzione_objmove As String = "f_"

    Public objListe As StructListeBar

    Private htConto As Hashtable
    Private ContoTotale As Double = 0
    ''' <summary>
    ''' Both arrays start with one empty slot at index 0 (Nothing and 0), so real bill lines begin
    ''' at index 1, and loops must skip Nothing entries.
    ''' </summary>
    Private objTotaleConto(0) As objMove
    ''' <summary>
    ''' Parallel to objTotaleConto: the same index holds that item's quantity.
    ''' </summary>
    Private objQuantitaTotaleConto(0) As Integer


    ''' <summary>
    ''' Reads the current objMove's function name, swaps spaces for underscores, adds the prefix and
    ''' invokes the matching public method of this module. It uses the caller's parameters if given,
    ''' otherwise those stored on the objMove.
    ''' </summary>
    Public Sub ChiamaFunzioneAssociata(Optional parametri() As String = Nothing)
        Dim f As String = funzMove.objCorrente.GetFunction
        If f Is Nothing OrElse f = "" Then
            Exit Sub
        End If
        f = f.Replace(" ", "_")
        f = prefisso_funzione_objmove & f

        Dim tmpParametri() As String
        If parametri Is Nothing Then
            tmpParametri = funzMove.objCorrente.GetFunctionParameters
        Else
            tmpParametri = parametri
        End If

        'trasforma la stringa in nome di funzione
        Dim tp As Type
        tp = GetType(mdlEditorFunzioniOggetti)
        ' GetMethod finds only public members, matched case-sensitively. If none matches, mif is
        ' Nothing and the Invoke below throws inside the Try, so the user sees the error box
        ' instead of a crash; a wrong parameter count ends the same way.
        Dim mif As System.Reflection.MethodInfo = tp.GetMethod(f)
        Try
            mif.Invoke(Nothing, tmpParametri)
        Catch ex As Exception
            MessageBox.Show("Impossibile eseguire l'operazione richiesta. (" & ex.Message & ")", "ERRORE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the grid read-only, with single full-row selection and monospace 12 pt text;
    ''' Columns(0) must already exist.
    ''' </summary>
    Private Sub ImpostaGriglia(ByRef dgv As DataGridView, bInProgettazione As Boolean)
        With dgv
            ' Only at run time does the first column stretch to fill the spare width.
            If Not bInProgettazione Then
                .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .MultiSelect = False
            .DefaultCellStyle.SelectionBackColor = Color.LightCoral
            .DefaultCellStyle.SelectionForeColor = Color.White

            .ColumnHeadersDefaultCellStyle.Font = New Font(FontFamily.GenericMonospace, 12, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font(FontFamily.GenericMonospace, 12, FontStyle.Regular)
        End With
    End Sub

    ''' <summary>
    ''' Picks the list an objMove hosts from its function name, ignoring case; names not listed are
    ''' ignored. The product list and the total are registered only when their control is a Panel.
    ''' </summary>
    Public Sub CaricaFunzioneOggettoMove(ByRef obj As objMove)
        With objListe
            Select Case LCase(obj.GetFunction)
                Case "carica listini"
                    .objListaListini = obj
                Case "carica categorie prodotti"
                    .objListaCategorie = obj
                Case "carica lista prodotti"
                    If Not TypeOf obj.Controllo Is Panel Then
                        Exit Sub
                    End If
                    .objListaProdotti = obj
                Case "visualizza totale conto"
                    If Not TypeOf obj.Controllo Is Panel Then
                        Exit Sub
                    End If
                    .objListaTotale = obj
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Resets only the data; the grid changes on the next f_Aggiorna_conto.
    ''' </summary>
    Public Sub f_Azzera_conto()
        ContoTotale = 0
        ReDim objTotaleConto(0)
        ReDim objQuantitaTotaleConto(0)
    End Sub

    ''' <summary>
    ''' Takes the quantity as a String because reflection passes the String parameters stored on the
    ''' tile; CInt throws on non-numeric text. Example: Costo 2.5 and nQuant "2" add 5 to
    ''' ContoTotale.
    ''' </summary>
    Public Sub f_Aggiungi_al_conto(ByVal nQuant As String)
        ContoTotale += (funzMove.objCorrente.Costo * CInt(nQuant))

        Dim i As Integer
        i = 0
        For Each c In objTotaleConto
            ' A line matches only on both Codice and CodiceListino, so the same product from two
            ' price lists gets two separate lines.
            If Not c Is Nothing AndAlso funzMove.objCorrente.Codice = c.Codice AndAlso funzMove.objCorrente.CodiceListino = c.CodiceListino Then
                objQuantitaTotaleConto(i) += CInt(nQuant)

                f_Aggiorna_conto()

                Exit Sub
            End If
            i = i + 1
        Next

        ' Grows both arrays by one and appends at the new last index; for example, lengths 1 and 1
        ' become 2 and 2, with the item at index 1.
        ReDim Preserve objTotaleConto(UBound(objTotaleConto) + 1)
        ReDim Preserve objQuantitaTotaleConto(UBound(objQuantitaTotaleConto) + 1)
        objTotaleConto(objTotaleConto.Length - 1) = funzMove.objCorrente
        objQuantitaTotaleConto(objQuantitaTotaleConto.Length - 1) = nQuant

        f_Aggiorna_conto()
    End Sub

    ''' <summary>
    ''' Uses the clicked category tile's Codice as the product filter, then rebuilds the product
    ''' tiles.
    ''' </summary>
    Public Sub f_Aggiorna_categoria_prodotti()
        objListe.idCategoriaSelezionata = funzMove.objCorrente.Codice
        f_Carica_lista_prodotti()
    End Sub

    ''' <summary>
    ''' Same as above, but the clicked price list becomes the filter.
    ''' </summary>
    Public Sub f_Aggiorna_listino_prodotti()
        objListe.idListinoSelezionato = funzMove.objCorrente.Codice
        f_Carica_lista_prodotti()
    End Sub

    ''' <summary>
    ''' Compares references, so it is True only for the very instance held in funzMove.objCorrente,
    ''' not for an equal Codice.
    ''' </summary>
    Private Function bEsisteInConto(obj As objMove) As Boolean
        If obj Is funzMove.objCorrente Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Finds the bill grid and fills it from the arrays. When the current objMove itself owns
    ''' gridTotale, it becomes the registered total host; otherwise the host registered earlier is
    ''' used, and with neither the method does nothing.
    ''' </summary>
    Public Sub f_Aggiorna_conto()
        Dim g As DataGridView
        If Not funzMove.objCorrente Is Nothing AndAlso Not funzMove.objCorrente.Controllo.Controls("gridTotale") Is Nothing Then
            g = funzMove.objCorrente.Controllo.Controls("gridTotale")
            objListe.objListaTotale = funzMove.objCorrente
        Else
            If Not objListe.objListaTotale Is Nothing Then
                g = objListe.objListaTotale.Controllo.Controls("gridTotale")
            Else
                Exit Sub
            End If
        End If

        If Not g Is Nothing Then
            With g

                ' Rows are rebuilt from scratch on every call.
                .Rows.Clear()
                .RowTemplate.Height = 50
                Dim i As Integer = 0
                For Each c In objTotaleConto
                    ' Skips the empty index-0 slot and entries without text, but i still advances
                    ' so the quantity array stays aligned. Example: quantity 3 at Costo 1.5 gives
                    ' the cells text, 3, 1.5 and 4.5, the last two formatted as euro.
                    If Not c Is Nothing AndAlso Not c.Text = "" Then
                        .Rows.Add(c.Text.ToString, objQuantitaTotaleConto(i), FormattaInEuro(c.Costo), FormattaInEuro(objQuantitaTotaleConto(i) * c.Costo))
                    End If
                    i = i + 1
                Next

                ' Looked up on objListaTotale, which is the same control as g's owner in both
                ' branches above.
                Dim l As Label = objListe.objListaTotale.Controllo.Controls("lblTotale")
                l.Text = "Totale: " & FormattaInEuro(ContoTotale)
            End With

        End If
    End Sub

    ''' <summary>
    ''' Creates the grid and total label inside the registered total host the first time, then fills
    ''' them. It needs objListaTotale to have been set by CaricaFunzioneOggettoMove.
    ''' </summary>
    Public Sub f_Visualizza_totale_conto()
        Dim obj = objListe.objListaTotale

        Dim g As DataGridView = obj.Controllo.Controls("gridTotale")
        If g Is Nothing Then
            g = New DataGridView
            With g
                .Name = "gridTotale"
                .Location = New Point(0, 0)
                ' Leaves 45 px at the bottom for the label (40 high, plus a 5 px gap). Example: a
                ' host 300 high gives a grid 255 high.
                .Size = New Size(obj.Controllo.Width, obj.Controllo.Height - .Top - 40 - 5)
                .Dock = DockStyle.None

                .ColumnCount = 4
                .RowHeadersVisible = False

                .Columns(0).HeaderText = "Riepilogo conto"
                .Columns(1).HeaderText = "Quantità"
                .Columns(2).HeaderText = "Costo Un."
                .Columns(3).HeaderText = "Costo Tot."

            End With

            ' Called after ColumnCount is set, because ImpostaGriglia touches Columns(0).
            ImpostaGriglia(g, obj.InProgettazione)

            obj.Controllo.Controls.Add(g)
        End If

        Dim l As Label = obj.Controllo.Controls("lblTotale")
        If l Is Nothing Then
            l = New Label
            With l
                .Name = "lblTotale"
                .Size = New Size(150, 40)
                .Text = "Totale: 0,00"
                ' Sits 5 px under the grid; with the 255 px grid above, the label spans 260 to
                ' 300.
                .Location = New Point(5, g.Top + g.Height + 5)
                .Font = New Font(.Font.Name, 12, FontStyle.Bold)
                .Dock = DockStyle.None
            End With
            obj.Controllo.Controls.Add(l)
        End If

        f_Aggiorna_conto()

    End Sub

    Private Sub AggiornaTotaleConto(sender As Object, e As EventArgs)
        f_Aggiorna_conto()
    End Sub

    ''' <summary>
    ''' Chooses both the query and the host objMove in CaricaOggettiMove.
    ''' </summary>
    Private Enum TipoOggettoMove
        LISTINO = 1
        CATEGORIA = 2
        ARTICOLO = 3
    End Enum
    ''' <summary>
    ''' Always removes index 0, because the list shifts after each removal. It unhooks doDraw and
    ''' disposes the background images of each child's children before disposing the child itself,
    ''' matching what CaricaOggettiMove attaches.
    ''' </summary>
    Private Sub SvuotaContenitore(ByVal contenitore As Control)
        Do While contenitore.Controls.Count > 0
            Dim c As Control = contenitore.Controls(0)
            contenitore.Controls.RemoveAt(0)
            For Each f As Control In c.Controls
                RemoveHandler f.Paint, AddressOf doDraw
                If Not f.BackgroundImage Is Nothing Then f.BackgroundImage.Dispose()
            Next
            c.Dispose()
        Loop
    End Sub
    ''' <summary>
    ''' Builds the query for the chosen type and opens rs2 through bRsEOF. It then replaces the
    ''' host's contents with one inner panel holding a 100x100 tile per record, registers every
    ''' panel through CreaNuovoOggetto, and closes the connection in the Finally block.
    ''' </summary>
    Private Sub CaricaOggettiMove(tipo As TipoOggettoMove)
        Dim strQuery As String = ""

        Dim obj As objMove = Nothing
        With objListe

            '==============================================================================================================
            'SELEZIONA LA QUERY DA UTILIZZARE IN BASE AL TIPO E L'OBJMOVE IN CUI CARICARE I RISULTATI
            '==============================================================================================================

            Select Case tipo
                Case TipoOggettoMove.ARTICOLO
                    Dim strExtra As String = ""

                    ' IsNullOrEmpty sees the Integer converted to text, which is never empty, so
                    ' the real test is > 0; a value of 0 means no filter.
                    If Not String.IsNullOrEmpty(.idCategoriaSelezionata) AndAlso .idCategoriaSelezionata > 0 Then
                        strExtra &= " and idcat=" & .idCategoriaSelezionata
                    End If
                    If Not String.IsNullOrEmpty(.idListinoSelezionato) AndAlso .idListinoSelezionato > 0 Then
                        strExtra &= " and idrif=" & .idListinoSelezionato
                    End If

                    strQuery = getQueryArticoliListino(False, strExtra, "queryArticoliCategorie.", "distinct queryArticoliCategorie.descrizione,idaccessorio,icolibero,icooccupato,bnumero")
                    obj = .objListaProdotti

                Case TipoOggettoMove.CATEGORIA
                    strQuery = getQueryCategorie()
                    obj = .objListaCategorie

                Case TipoOggettoMove.LISTINO
                    strQuery = getQueryListini()
                    obj = .objListaListini

                Case Else
                    Exit Sub
            End Select

            ' State 1 is ADODB's open state: while rs2 is already open, the load is skipped.
            If Not rs2 Is Nothing AndAlso rs2.State = 1 Then Exit Sub
            'apre il recordset in cui sono contenute tutte le informazioni
            If bRsEOF(strQuery, True) = True Then
                If Not obj Is Nothing Then SvuotaContenitore(obj.Controllo)
                Exit Sub
            End If
            Try

            '==============================================================================================================

            'for each della tabella risultante dalla query
            Dim sizeControllo As Size = New Size(100, 100)
            ' This is the last index, not the count: 5 records give 4, and the loop from 0 to 4
            ' makes 5 tiles.
            Dim nControlliLista As Integer = rs2.RecordCount - 1
            Dim margineControlli As Size = New Size(10, 10)


            Dim tmpControllo As New Panel
            With tmpControllo
                ' Each side is 110 px times that index, then grown to at least the host's size.
                ' Example: 5 records give 440x440, and a 600x300 host makes it 600x440.
                .Size = New Size((sizeControllo.Width + margineControlli.Width) * nControlliLista, (sizeControllo.Height + margineControlli.Height) * nControlliLista)
                If .Size.Width < obj.Controllo.Size.Width Then
                    .Size = New Size(obj.Controllo.Size.Width, .Size.Height)
                End If
                If .Size.Height < obj.Controllo.Size.Height Then
                    .Size = New Size(.Size.Width, obj.Controllo.Size.Height)
                End If
                .Location = Point.Empty
                .Name = getNomeCasualeOggetto()
                .BorderStyle = BorderStyle.None
            End With

            SvuotaContenitore(obj.Controllo)
            obj.Controllo.Controls.Add(tmpControllo)

            Dim htPersonalizzazioneControllo As Hashtable = New Hashtable()
            htPersonalizzazioneControllo.Clear()
            ' The inner panel is registered disabled and locked, so only its tiles act.
            htPersonalizzazioneControllo.Add("Enabled", False)
            htPersonalizzazioneControllo.Add("Locked", True)

            CreaNuovoOggetto(tmpControllo, obj.Controllo.TopLevelControl, False, oggettiMovimento.Length, htPersonalizzazioneControllo)

            ' VB array bounds are upper indexes, so these arrays hold nControlliLista + 1 items,
            ' one per record.
            Dim htPersonalizzazioneFiglio(nControlliLista) As Hashtable
            Dim tmpFiglio(nControlliLista) As Panel

            Dim puntoCentrale As Point = New Point(margineControlli.Width, margineControlli.Height)
            ' All product tiles share this {"1"} array, so each click adds a quantity of one
            ' through f_Aggiungi_al_conto.
            Dim commonFunctionParameters() = {"1"}

            Dim i, nController, indice, indiceRiga As Integer

            'nController = numero di righe di controlli
            nController = 0
            indice = 0
            indiceRiga = 0
            For i = 0 To nControlliLista
                tmpFiglio(i) = New Panel
                With tmpFiglio(i)
                    .Size = sizeControllo
                    If i = 0 Then
                        indiceRiga += 1
                    Else
                        ' Each tile goes 110 px right of the previous one. Once the previous x
                        ' plus 110 reaches the panel width, a new row starts at x = 10, 110 px
                        ' lower. Example: at width 600, tiles sit at 10, 120, 230, 340, 450 and
                        ' 560, then wrap.
                        If i >= 0 AndAlso puntoCentrale.X + sizeControllo.Width + margineControlli.Width >= tmpControllo.Size.Width Then
                            'Nuova riga
                            puntoCentrale = New Point(margineControlli.Width, puntoCentrale.Y + margineControlli.Height + .Size.Height)
                            indiceRiga += 1
                        Else
                            puntoCentrale = New Point(puntoCentrale.X + sizeControllo.Width + margineControlli.Width, puntoCentrale.Y)

                        End If
                    End If
                    .Location = puntoCentrale
                    .Name = getNomeCasualeOggetto()
                    .BorderStyle = BorderStyle.FixedSingle

                    htPersonalizzazioneFiglio(i) = New Hashtable

                    Select Case tipo
                        Case TipoOggettoMove.ARTICOLO
                            .BackgroundImageLayout = ImageLayout.Zoom
                            ' The free-state icon takes precedence over the occupied one, and with
                            ' neither the tile has no picture. The file is read fully into memory
                            ' first, so the image does not keep it open.
                            If Nullo(rs2.Fields("icolibero")) <> "" Then
                                .BackgroundImage = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & rs2.Fields("icolibero").Value)))
                            ElseIf Nullo(rs2.Fields("icooccupato")) <> "" Then
                                .BackgroundImage = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(objConnessioni.pathImgArticoli & rs2.Fields("icooccupato").Value)))
                            End If
                            ' The keys name the settings handed to CreaNuovoOggetto for this tile.
                            htPersonalizzazioneFiglio(i).Add("Codice", rs2.Fields("idaccessorio").Value)
                            htPersonalizzazioneFiglio(i).Add("BackgroundImage", .BackgroundImage)
                            ' ChiamaFunzioneAssociata turns this name into f_Aggiungi_al_conto.
                            htPersonalizzazioneFiglio(i).Add("GetFunction", "Aggiungi al conto")
                            htPersonalizzazioneFiglio(i).Add("GetFunctionParameters", commonFunctionParameters)
                            htPersonalizzazioneFiglio(i).Add("bPrenotabileNumero", CBool(rs2.Fields("bNumero").Value))

                            htPersonalizzazioneFiglio(i).Add("Text", rs2.Fields("descrizione").Value)

                            ' Tag holds the caption that doDraw paints over the tile.
                            .Tag = rs2.Fields("descrizione").Value


                        Case TipoOggettoMove.CATEGORIA
                            htPersonalizzazioneFiglio(i).Add("Codice", rs2.Fields("id").Value)
                            ' A click runs f_Aggiorna_categoria_prodotti, which filters on this
                            ' tile's Codice.
                            htPersonalizzazioneFiglio(i).Add("GetFunction", "Aggiorna categoria prodotti")
                            htPersonalizzazioneFiglio(i).Add("GetFunctionParameters", Nothing)

                            htPersonalizzazioneFiglio(i).Add("Costo", Nothing)
                            htPersonalizzazioneFiglio(i).Add("Text", rs2.Fields("descrizione").Value)

                            .Tag = rs2.Fields("descrizione").Value
                        Case TipoOggettoMove.LISTINO
                            htPersonalizzazioneFiglio(i).Add("Codice", rs2.Fields("id").Value)
                            htPersonalizzazioneFiglio(i).Add("GetFunction", "Aggiorna listino prodotti")
                            htPersonalizzazioneFiglio(i).Add("GetFunctionParameters", Nothing)

                            htPersonalizzazioneFiglio(i).Add("Costo", Nothing)
                            htPersonalizzazioneFiglio(i).Add("Text", rs2.Fields("descrizione").Value)

                            .Tag = rs2.Fields("descrizione").Value

                    End Select

                End With
                ' SvuotaContenitore removes this handler before the tile is disposed.
                AddHandler tmpFiglio(i).Paint, AddressOf doDraw

                tmpControllo.Controls.Add(tmpFiglio(i))

                CreaNuovoOggetto(tmpFiglio(i), obj.Controllo.TopLevelControl, False, oggettiMovimento.Length, htPersonalizzazioneFiglio(i))
                ' Advanced once per tile, so tile i shows record i.
                rs2.MoveNext()
            Next

            Finally
                ' Runs even if reading an image throws partway through.
                chiudiConnessione(True)
            End Try

        End With
    End Sub

    Public Sub f_Carica_listini()
        CaricaOggettiMove(TipoOggettoMove.LISTINO)
    End Sub

    Public Sub f_Carica_categorie_prodotti()
        CaricaOggettiMove(TipoOggettoMove.CATEGORIA)
    End Sub

    Public Sub f_Carica_lista_prodotti()
        CaricaOggettiMove(TipoOggettoMove.ARTICOLO)
    End Sub


    ''' <summary>
    ''' Paints the sender's Tag at the top left in bold 8 pt sans serif over the tile, creating and
    ''' disposing the font and format on every paint.
    ''' </summary>
    Private Sub doDraw(sender As Object, e As PaintEventArgs)

        'RESPONSABILE DEL DISEGNO DEL TESTO NEI PANEL CHE CONTENGONO TUTTI GLI OGGETTI
        Dim Sf As StringFormat = New StringFormat(StringFormatFlags.FitBlackBox)
        Sf.LineAlignment = StringAlignment.Near
        Sf.Alignment = StringAlignment.Near

        Dim tmpFont As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Bold, GraphicsUnit.Point)
        e.Graphics.DrawString(sender.Tag, tmpFont, Brushes.Black, sender.ClientRectangle, Sf)
        tmpFont.Dispose()
        Sf.Dispose()

        e.Dispose()
    End Sub

    ''' <summary>
    ''' Loads price lists and categories first, then products using whatever filters are current,
    ''' and builds the bill view last, which requires its host to be registered.
    ''' </summary>
    Public Sub f_Avvia_offerta()

        f_Carica_listini()
        f_Carica_categorie_prodotti()
        f_Carica_lista_prodotti()

        f_Visualizza_totale_conto()

    End Sub

    Public Sub f_Avvia_prenotazione()
        frmPrenotazione.visualizza("", Nothing, False)
    End Sub

End Module
