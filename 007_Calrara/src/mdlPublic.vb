' Global state and shared helpers for a booking application. The module holds the logged-in user,
' the selected tab nTabSelezionato that scopes many queries, palette colours and grid constants.
' Its functions build SQL text, read and write through bNotDatasetEof, bRsEOF, getCampoDaRs and
' eseguiQuery, and fill WinForms controls. Season rows in tblStagioni drive the date-range and
' day-count routines, whose three per-slot counts feed getPrezzoArticolo. Article ids inside list
' fields are "-id;" tokens, which several functions build, split or search. getImpostazioni must
' run before the colours are used, and nTabSelezionato must be set before any query builder here
' is called.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Calrara.mdlStruttureEnumerazioni
Imports System.Windows.Forms
Imports fgen
Imports System.Drawing
Imports Calrara.mdlUC_PrenotazioneArticolo
Imports Calrara.mdlParametriDaMain
Imports Calrara.mdlExtensions

Module mdlPublic
    Public strIDUtenteLoggato As String
    Public strNomeUtenteLoggato As String
    Public strNomeUtenteVisualizzato As String
    Public bIsAmministratoreLoggato As Boolean
    Public nPrivilegi As Privilegi

    Public Const captionForm As String = "CALRARA"

    ''' <summary>
    ''' Map size in cells. getImpostazioni reads it from the INI section "MAPPA ARTICOLI" (25
    ''' columns and 5 rows when a key is empty) and settaImpostazioni writes it back. Both stay 0
    ''' when no config file exists yet.
    ''' </summary>
    Public nColonneMappa As Int16
    Public nRigheMappa As Int16

    ''' <summary>
    ''' Fixed pixel sizes for other code to use; nothing in this module reads them.
    ''' </summary>
    Public Const W_CELLE As Int16 = 40
    Public Const H_CELLE As Int16 = 40
    Public Const WIDTH_HEADER_CALENDAR As Int16 = 100

    ''' <summary>
    ''' Fills slots 1 to 8 of vtColori; slot 0 stays an empty Color because getColoreVettore never
    ''' reads it. Call this before getColoreVettore, or every colour it returns is empty.
    ''' </summary>
    Public Sub caricaVettoreColori()
        vtColori(1) = Color.Red
        vtColori(2) = Color.Orange
        vtColori(3) = Color.Yellow
        vtColori(4) = Color.Lime
        vtColori(5) = Color.Green
        vtColori(6) = Color.Cyan
        vtColori(7) = Color.LightBlue
        vtColori(8) = Color.LightSalmon
    End Sub

    Public colorePasserella As Color = Color.Maroon
    Public coloreBar As Color
    Public coloreCancellaOggetto As Color
    Public coloreSfondo As Color
    Public colSelezionato As Color = Color.LightCoral
    Public colNormale As Color = Color.Cyan
    Public colNormaleCheck As Color = Color.Transparent
    Public colGiornoSelezionato As Color = Color.Red
    Public colGiornoSelezionatoDomenica As Color = Color.Yellow
    Public colRosaFestivo As Color = Color.Pink

    ''' <summary>
    ''' Upper bound of the palette. Because VB array declarations give the last index, vtColori has
    ''' indices 0 to 8, and the counter in getColoreVettore wraps when it reaches this value.
    ''' </summary>
    Private Const nColoriVettore As Integer = 8
    Public vtColori(nColoriVettore) As Color
    Public COLORE_OCCUPATO As Color = Color.LightCoral
    Public COLORE_LIBERO As Color = Color.LightGreen

    ''' <summary>
    ''' Hands out palette colours in rotation. The Static counter keeps its value between calls, so
    ''' consecutive calls walk the palette. Passing partenza = 1 restarts at slot 1. Example: calls
    ''' with 1, 0, 0 give slots 1, 2, 3; the ninth call after a restart wraps to slot 1 and, because
    ''' partenza is ByRef, also sets the caller's variable to 1 so it can tell a cycle has ended.
    ''' </summary>
    Public Function getColoreVettore(ByRef partenza As Int16) As Color
        Static intContatoreVettColori As Int16
        Dim clr As Color
        If partenza = 1 Then
            intContatoreVettColori = 1
        Else
            ' A first call with partenza other than 1 finds the counter at 0 and moves it to slot
            ' 1, so the result is the same as a restart.
            If intContatoreVettColori < nColoriVettore Then
                intContatoreVettColori = intContatoreVettColori + 1
            Else
                intContatoreVettColori = 1
                partenza = 1
            End If
        End If
        clr = vtColori(intContatoreVettColori)
        getColoreVettore = clr
    End Function

    Public bUscitaPermessa As Boolean

    Public Const strAccOccupato As String = " - OCCUPATO"
    Public Const strAccLibero As String = " - LIBERO"
    Public Const CARATTERE_OCCUPATO As String = "PR"

    ''' <summary>
    ''' Maps a map-cell type to its fill colour. The three fixed types use the configured globals.
    ''' NUMERAZIONE takes no action and drops to the final Return. Any other value is treated as an
    ''' article id, and its colore column in the current tab is read. connAperta is not used.
    ''' </summary>
    Public Function getColore(ByRef tipo As tipoAccessori, Optional ByRef connAperta As Object = Nothing) As Color
        Select Case tipo
            Case tipoAccessori.PASSAGGIO
                getColore = colorePasserella
                Exit Function
            Case tipoAccessori.BAR_CASSA
                getColore = coloreBar
                Exit Function
            Case tipoAccessori.VUOTO
                getColore = coloreCancellaOggetto
                Exit Function
            Case tipoAccessori.NUMERAZIONE
                'Chiamata non piu' utilizzata
            Case Else 'RIDOTTO
                Dim ds As New DataSet
                If bNotDatasetEof(ds, "Select colore from tblArticoliPrenotazione where idaccessorio=" & tipo & " and nTab=" & nTabSelezionato, strConn, Nothing) Then
                    ' An empty colore field, like a missing row, falls back to the cancel colour,
                    ' so unpainted articles look like empty cells.
                    If String.IsNullOrEmpty(ds.Tables(0).Rows(0)(0).ToString) Then Return coloreCancellaOggetto
                    ' The column stores an OLE (BGR) integer as text, so FromOle is the matching
                    ' reader, unlike the ARGB values kept in the INI file.
                    Dim clr As Color = ColorTranslator.FromOle(ds.Tables(0).Rows(0).Item(0).ToString)
                    Return clr
                End If
        End Select
        Return coloreCancellaOggetto
    End Function

    ''' <summary>
    ''' Reverse of getColore: the fixed colours give -1, -2 and -3, and any other colour is looked
    ''' up by its OLE value in the current tab. The id string is converted to Int16 on return, and 0
    ''' means no article uses the colour. Select Case compares Color values with =, which checks
    ''' name state as well as ARGB.
    ''' </summary>
    Public Function getTipoDaColore(ByVal colore As Color) As Int16
        Select Case colore
            Case colorePasserella
                Return -1
            Case coloreBar
                Return -2
            Case coloreCancellaOggetto
                Return -3
            Case Else 'RIDOTTO
                Dim ds As New DataSet
                ' ToOle is used because getColore reads the same column with FromOle, so the two
                ' functions round-trip the stored value.
                If bNotDatasetEof(ds, "Select idaccessorio from tblArticoliPrenotazione  where colore='" & ColorTranslator.ToOle(colore) & "' " & " and nTab=" & nTabSelezionato, strConn, Nothing) Then
                    Dim strID As String = ds.Tables(0).Rows(0)(0).ToString()
                    ds.Clear()
                    Return strID
                End If
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Rebuilds both connection strings from objConnessioni.pathDBomnia, then persists the map size
    ''' and the four configurable colours and saves the INI through INI.Salva.
    ''' </summary>
    Public Sub settaImpostazioni()
        Dim path As String = GetPercorsoFile(INI.PercorsoIni, True) & "config.ini"
        ' strConn and objConnessioni.strConnGenerale receive the same text, so later queries
        ' through either one open the same database file.
        strConn = DRIVER_CONN & objConnessioni.pathDBomnia & ";" & "Jet OLEDB:Database Password=<DB_PASSWORD>;"
        objConnessioni.strConnGenerale = DRIVER_CONN & objConnessioni.pathDBomnia & ";" & "Jet OLEDB:Database Password=<DB_PASSWORD>;"

        SalvaImpostazione("MAPPA ARTICOLI", "col", nColonneMappa)
        SalvaImpostazione("MAPPA ARTICOLI", "row", nRigheMappa)
        ' Colours are written as ARGB integers, and getImpostazioni reads them back with
        ' Color.FromArgb. Changing one side without the other would swap red and blue or lose
        ' alpha.
        SalvaImpostazione("COLORI", "pass", colorePasserella.ToArgb)
        SalvaImpostazione("COLORI", "bar", coloreBar.ToArgb)
        SalvaImpostazione("COLORI", "canc", coloreCancellaOggetto.ToArgb)
        SalvaImpostazione("COLORI", "sfondo", coloreSfondo.ToArgb)

        INI.Salva()
    End Sub

    'Recupero parametri da file INI
    Public Sub getImpostazioni()
        Dim str As String
        Dim path As String = GetPercorsoFile(INI.PercorsoIni, True) & "config.ini"
        ' Defaults are assigned before the file is checked, so they stay in force when the file is
        ' missing or a key is empty. They are OLE values, read with FromOle, while saved overrides
        ' are ARGB.
        colorePasserella = ColorTranslator.FromOle(14737632)        ' BGR - Red Green Blue
        coloreBar = ColorTranslator.FromOle(5155057)                ' BGR - Red Green Blue
        coloreCancellaOggetto = ColorTranslator.FromOle(12648447)   ' BGR - Red Green Blue
        coloreSfondo = ColorTranslator.FromOle(16777152)            ' BGR - Red Green Blue

        ' Without a config file the configuration form is shown instead, and the map size keeps
        ' its previous value (0 on a first start).
        If FileExists(path) Then
            str = CaricaImpostazione("MAPPA ARTICOLI", "col")
            ' An empty key gives the default. Any other text is converted implicitly to Int16, so
            ' a non-numeric value throws an InvalidCastException.
            nColonneMappa = IIf(str = "", 25, str)

            str = CaricaImpostazione("MAPPA ARTICOLI", "row")
            nRigheMappa = IIf(str = "", 5, str)

            str = CaricaImpostazione("COLORI", "pass")
            ' The string is converted implicitly to Integer for FromArgb, matching the ToArgb
            ' value written by settaImpostazioni.
            If str <> "" Then colorePasserella = Color.FromArgb(str)   ' BGR - Red Green Blue

            str = CaricaImpostazione("COLORI", "bar")
            If str <> "" Then coloreBar = Color.FromArgb(str)   ' BGR - Red Green Blue

            str = CaricaImpostazione("COLORI", "canc")
            If str <> "" Then coloreCancellaOggetto = Color.FromArgb(str)   ' BGR - Red Green Blue

            str = CaricaImpostazione("COLORI", "sfondo")
            If str <> "" Then coloreSfondo = Color.FromArgb(str)   ' BGR - Red Green Blue
        Else
            frmConfigurazione.visualizza()
        End If
    End Sub

    ''' <summary>
    ''' Keeps dt1 no later than dt2 after one picker changes. x = 0 means dt1 moved, so a dt1 past
    ''' dt2 drags dt2 forward to it. x = 1 means dt2 moved, so a dt2 before dt1 drags dt1 back. Any
    ''' other x does nothing.
    ''' </summary>
    Public Sub controllaDT(ByRef x As Int16, ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)
        Select Case x
            Case 0 'dt1
                If dt1.Value > dt2.Value Then dt2.Value = dt1.Value
            Case 1 'dt2
                If dt2.Value < dt1.Value Then dt1.Value = dt2.Value
        End Select
    End Sub

    ''' <summary>
    ''' obj is late-bound and must expose Checked and BackColor, as a CheckBox or RadioButton does.
    ''' The optional picture box is shown only while obj is checked.
    ''' </summary>
    Public Sub chekka(ByRef obj As Object, Optional ByRef img As PictureBox = Nothing)
        obj.BackColor = IIf(obj.Checked, colSelezionato, colNormaleCheck)
        If Not IsNothing(img) Then img.Visible = obj.Checked
    End Sub

    Public Sub chekkaCmd(ByRef obj As Button)
        ' Toggles the button: if it already has colSelezionato it goes back to the colour
        ' getButtonBackColor gives for its text, otherwise it takes colSelezionato.
        obj.BackColor = IIf(obj.BackColor = colSelezionato, getButtonBackColor(obj.Text), colSelezionato)
    End Sub

    ''' <summary>
    ''' Returns the bNumero flag of one article in the current tab, found by id when id is non-zero,
    ''' otherwise by exact description with quotes doubled. With id 0 and an empty description no
    ''' filter is added, so the first article row of the tab decides. No row gives False.
    ''' </summary>
    Public Function bSelezionePerNumero(ByVal id As Integer, ByVal strdescrizione As String) As Boolean
        Dim ds As New DataSet
        Dim strWhere As String = ""
        If id <> 0 Then
            strWhere = "idaccessorio=" & id & " and "
        Else
            If strdescrizione <> "" Then
                strWhere = "descrizione = '" & Replace(strdescrizione, "'", "''") & "' and "
            End If
        End If
        If bNotDatasetEof(ds, "Select bNumero from tblArticoliPrenotazione where " & strWhere & " nTab=" & nTabSelezionato, strConn, Nothing) Then
            Dim b As Boolean = ds.Tables(0).Rows(0)("bNumero")
            ds.Clear()
            Return b
        End If
        Return False
    End Function

    ''' <summary>
    ''' Checks whether id more units of article tipo fit within its configured quantita over the
    ''' given dates. Articles with bNumero set return True at once. A quantita of 0, or no article
    ''' row, also means no limit. disponibili receives the count of overlapping bookings, not max
    ''' minus that count. Example: max 10, count 8, id 3 gives 8 + 3 = 11 &gt; 10, so False with
    ''' disponibili = 8.
    ''' </summary>
    Public Function isAccessorioDisponibile(ByVal id As Integer, ByVal tipo As Integer, ByVal dataDa As Date, ByVal dataA As Date, ByRef max As Integer, ByRef disponibili As Integer, Optional ByVal idpren As Integer = 0) As Boolean
        Dim strSql As String
        Dim strWhere As String = "WHERE " & strWhereData(dataDa, dataA, "tblPrenotazioni")
        max = 0
        disponibili = 0
        Dim ds As New DataSet

        'Gli articoli numerati sono gestiti per posto
        If bSelezionePerNumero(tipo, "") Then Return True

        ' Counts booking rows that overlap the range, as strWhereData defines overlap, and whose
        ' price-list idarticolo equals exactly "-tipo;". Price-list rows that bundle several
        ' articles do not match this equality.
        strSql = "SELECT count(*) as conteggio, tblListino.idarticolo , tblListino.quantita " _
                & "FROM (tblPrenotazioni " _
                & "INNER JOIN tblPrenotazioniArticoli ON tblPrenotazioni.idpren = tblPrenotazioniArticoli.idpren) " _
                & "INNER JOIN tblListino ON tblListino.idlistino = tblPrenotazioniArticoli.idlistino " _
                & strWhere _
                & " AND tblListino.idarticolo='-" & tipo & ";' " _
                & " AND tblPrenotazioni.nTab=" & nTabSelezionato _
                & " AND tblListino.nTab=" & nTabSelezionato _
                & " GROUP BY tblListino.idarticolo , tblListino.quantita"

        If bNotDatasetEof(ds, "Select quantita from tblArticoliPrenotazione where idaccessorio=" & tipo & " and nTab=" & nTabSelezionato, strConn, Nothing) Then
            max = CInt(ds.Tables(0).Rows(0)(0).ToString())
            ds.Clear()
        End If

        ' max is still 0 here when the article row is missing or its quantita is 0; both cases
        ' return True.
        If max = 0 Then Return True

        If bNotDatasetEof(ds, strSql, strConn, Nothing) Then
            If ds.Tables(0).Rows(0)("conteggio") + id <= max Then
                ds.Clear()
                Return True
            Else
                disponibili = CInt(ds.Tables(0).Rows(0)("conteggio"))
                ds.Clear()
                Return False
            End If
        Else
            ' No overlapping bookings: the request fails only if it alone exceeds max, and then
            ' disponibili is 0.
            If id > max Then
                disponibili = 0
                Return False
            End If
            Return True
        End If
    End Function

    Public bForzaRidisegnoMappaMain As Boolean = True

    ''' <summary>
    ''' Resets a check-like control and hides its indicator image. CheckBox is cleared through
    ''' CheckState; any other control gets Checked assigned CheckState.Unchecked, which converts to
    ''' False.
    ''' </summary>
    Public Sub InizializzaOptChkImg(ByVal obj As Object, ByRef img As PictureBox, ByVal imgSelezione As Image)
        obj.BackColor = colNormaleCheck
        If (TypeOf (obj) Is CheckBox) Then
            obj.CheckState = CheckState.Unchecked
        Else
            obj.Checked = CheckState.Unchecked
        End If
        img.BackgroundImage = imgSelezione
        img.BackgroundImageLayout = ImageLayout.Zoom
        img.Visible = False
    End Sub

    ''' <summary>
    ''' Paints grid rows as selected or plain, leaving column saltaColonna untouched. With
    ''' multiSelezione Nothing, only rigaSelezionata gets colSelezionato and every other row becomes
    ''' white. With any non-Nothing value, only the chosen row toggles and the others keep their
    ''' colour. Example: clicking row 3 twice in multi mode selects it, then clears it.
    ''' </summary>
    Public Sub coloraRigaGriglia(ByRef ms As DataGridView, ByVal rigaSelezionata As Int32, Optional ByVal multiSelezione As Object = Nothing, Optional ByVal saltaColonna As Int32 = -1)
        With ms
            .SuspendLayout()
            For Each row As DataGridViewRow In .Rows
                For i As Int32 = 0 To .ColumnCount - 1
                    If saltaColonna <> i Then
                        If row.Index = rigaSelezionata Then
                            If IsNothing(multiSelezione) Then
                                row.Cells(i).Style.BackColor = colSelezionato
                            Else
                                If row.Cells(i).Style.BackColor = colSelezionato Then
                                    row.Cells(i).Style.BackColor = Color.White
                                Else
                                    row.Cells(i).Style.BackColor = colSelezionato
                                End If
                            End If
                        Else
                            If IsNothing(multiSelezione) Then row.Cells(i).Style.BackColor = Color.White
                        End If
                    End If
                Next
            Next
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Copies the visible part of the grid into a new table tblTmpStampa for printing. Row 0
    ''' supplies the column names and is not copied as data. The grid needs at least one row,
    ''' because row 0 is read before error trapping begins.
    ''' </summary>
    Public Sub creaTabellaTemporaneaPerStampa(ByRef ms As DataGridView)
        Dim rigaIntestazione As String = ""
        Dim str As String
        Dim o As Int16

        With ms
            For o = 0 To .ColumnCount - 1
                If .Columns(o).Visible Then
                    ' A numeric header cell cannot be a usable field name, so it becomes N_ plus
                    ' the column index. Empty or DBNull header cells produce no field at all.
                    If IsNumeric(.Rows(0).Cells(o).Value) Then
                        rigaIntestazione &= "[N_" & o & "] char(200), "
                    Else
                        If Not IsDBNull(.Rows(0).Cells(o).Value) AndAlso Not String.IsNullOrWhiteSpace(.Rows(0).Cells(o).Value) Then
                            rigaIntestazione &= "[" & .Rows(0).Cells(o).Value & "] char(200), "
                        End If
                    End If
                End If
            Next

            ' The count of 2 matches the ", " left after the last field definition.
            rigaIntestazione = getStringaSenzaFinale(rigaIntestazione, 2)
            ' Access field names may not contain a period, so dots are stripped from the whole
            ' field list.
            rigaIntestazione = Replace(rigaIntestazione, ".", "")
            str = "CREATE TABLE tblTmpStampa (" & rigaIntestazione & ")"
            ' From here on every error is ignored: a failed DROP, CREATE or row insert lets the
            ' routine carry on silently.
            On Error Resume Next
            cancellaTabellaTemporaneaPerStampa()
            Err.Clear()
            eseguiQuery(str)
            apriConnessione("tblTmpStampa", False)
            ' Data rows start at index 1 because row 0 was used for the field names. Values go to
            ' field o by grid column index.
            For i As Int16 = 1 To .RowCount - 1
                rs.AddNew()
                For o = 0 To .ColumnCount - 1
                    If .Columns(o).Visible Then
                        rs.Fields(o).Value = .Rows(i).Cells(o).Value
                    End If
                Next
                rs.Update()
            Next
            chiudiConnessione(False)
        End With
    End Sub

    ''' <summary>
    ''' Drops the print table only if it exists. Any exception is swallowed, so callers cannot tell
    ''' whether the drop worked.
    ''' </summary>
    Public Sub cancellaTabellaTemporaneaPerStampa()
        Try
            If EsisteTabellaDB("tblTmpStampa", strConn) Then
                eseguiQuery("DROP TABLE tblTmpStampa")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes the text from getIdClienteDip(1). A number or an empty string is returned as the
    ''' client code (0 for empty). Any other text is a form call that RicavaParametriFrmClienti
    ''' carries out and answers with False, so the result is then 0. The id argument is not read.
    ''' </summary>
    Public Function RicercaCliente(ByRef id As Int32) As Int32
        Dim tmp As String = getIdClienteDip(1)

        If RicavaParametriFrmClienti(tmp) Then
            Return IIf(tmp <> "", tmp, 0)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Parses text shaped like FormName.visualizza followed by arguments, and opens the matching
    ''' form. The text must contain ".visualizza", or the Mid call below gets a negative length and
    ''' throws.
    ''' </summary>
    Public Function RicavaParametriFrmClienti(ByVal tmp As String) As Boolean

        'Verifica se non e' un nuemro..vuol dire che e' stato chiamato da qualche procedura e richiede il  dettaglio solo 1 cliente
        If IsNumeric(tmp) Or tmp = "" Then Return True
        Dim strTemp As String
        ' i ends on the first character after ".visualizza". Example:
        ' "frmMovimentiCliente.visualizza(57)" finds the token at 20, so i is 31 and the remainder
        ' is "(57)".
        Dim i As Int16 = InStr(1, tmp, ".visualizza", vbTextCompare)
        i = i + Len(".visualizza")
        Dim strSchedaCliente As String = Right(tmp, Len(tmp) - i + 1)
        strTemp = Mid(tmp, 1, InStr(1, tmp, ".visualizza", vbTextCompare) - 1)
        Dim strNumero As String = ""
        Dim j As Int16
        Select Case UCase(strTemp)
            Case "FRMMOVIMENTICLIENTE"
                ' Only the digits of the remainder are kept, so "(57)" gives 57.
                For j = 1 To Len(strSchedaCliente)
                    If IsNumeric(Mid(strSchedaCliente, j, 1)) Then
                        strNumero = strNumero & Mid(strSchedaCliente, j, 1)
                    End If
                Next
                getMovimentiCliente(CInt(strNumero), nTabSelezionato)
            Case "FRMPRENOTAZIONE"
                ' For these two forms the number is whatever follows the last comma, so that part
                ' must be numeric on its own.
                strNumero = Right(strSchedaCliente, Len(strSchedaCliente) - InStrRev(strSchedaCliente, ","))
                frmPrenotazione.visualizza("", CInt(strNumero), False)
            Case "FRMSCHEDACLIENTE"
                strNumero = Right(strSchedaCliente, Len(strSchedaCliente) - InStrRev(strSchedaCliente, ","))
                frmSchedaCliente.visualizza(strNumero)
        End Select
        ' False is returned after any dispatch, including an unknown form name, which does
        ' nothing.
        Return False
    End Function

    ''' <summary>
    ''' Tab selected in the session. Nearly every query here filters on nTab with it, so it must be
    ''' set before any of them run.
    ''' </summary>
    Public nTabSelezionato As Int16
    Public strTabSelezionato As String
    ''' <summary>
    ''' Column indexes of the seat-selection grid filled by AggiungiAGrigliaSelezione, which writes
    ''' columns 0 to 6 directly and uses these constants for the rest.
    ''' </summary>
    Public Const nColPosto As Int16 = 7
    Public Const nColOccupanti As Int16 = 8
    Public Const nColReferente As Int16 = 9
    Public Const nColBase As Int16 = 10

    Public stringaApplicazioniInstallate As String
    Public intestazioneStampe As datiAzienda

    Public Const GRID_ROW_HEIGHT As Int16 = 40
    Public Const GRID_FONT_SIZE As Int16 = 10
    Public Const GRID_FONT_STYLE As FontStyle = FontStyle.Bold

    Public Const COUNT_AZZERAMENTO_INGRESSI As Integer = 9
    Public Const COUNT_TIPO_PERIODO_PRENOTAZIONE As Integer = 6

    Public pathCompleto As String

    Public Const CARATTERISTICA_NON_PREVISTA As String = "Caratteristica non prevista dalla licenza in uso"

    ''' <summary>
    ''' Replaces the totals row for one booking and ntipo in the current tab: any existing row is
    ''' deleted first, so repeated calls leave a single row. tot is stored after FormattaInEuro
    ''' formats it.
    ''' </summary>
    Public Sub AggiungiATotali(ByRef idpren As Int32, ByRef tot As String, ByRef ntipo As Int16, ByRef idcliente As Int32, ByRef strTipo As String)
        eseguiQuery("DELETE FROM tblTotali" & " WHERE idpren=" & idpren & " and ntipo=" & ntipo & " and nTab=" & nTabSelezionato)
        apriConnessione("Select * from tblTotali", False)
        rs.AddNew()
        rs.Fields!idpren.Value = idpren
        rs.Fields!totale.Value = FormattaInEuro(tot)
        rs.Fields!ntipo.Value = ntipo
        rs.Fields!cod_cli.Value = idcliente
        rs.Fields!strTipo.Value = strTipo
        rs.Fields!nTab.Value = nTabSelezionato
        rs.Update()
        chiudiConnessione(False)
    End Sub

    ''' <summary>
    ''' Returns the description of the first active season whose period number nIndex contains the
    ''' date (today when strData is empty). The 'stagionale' row is excluded. nIndex is appended to
    ''' the column names, so 1 and 2 select dal1/al1 or dal2/al2. No match gives "".
    ''' </summary>
    Public Function getStagioneCorrente(ByVal nIndex As Integer, Optional ByVal strData As String = "") As String
        Dim strDataDa As String
        If strData = "" Then
            strDataDa = getFormatoData(Now, True)
        Else
            strDataDa = getFormatoData(strData, True)
        End If
        Dim str As String = "SELECT * FROM tblStagioni " _
                    & " WHERE ConvertiDataOra(dal" & nIndex & ") <= #" & strDataDa & "#" _
                    & " AND ConvertiDataOra(al" & nIndex & ") >= #" & strDataDa & "#" _
                    & " AND attiva" & nIndex & " = true " _
                    & " AND nTab=" & nTabSelezionato & " AND descrizione<>'stagionale'"
        Dim ds As New DataSet
        If bNotDatasetEof(ds, str, strConn, Nothing) Then
            strDataDa = ds.Tables(0).Rows(0).Item("descrizione").ToString()
            ds.Clear()
            Return strDataDa
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Both labels show today's date as text.
    ''' </summary>
    Public Sub setDataOggi(ByVal txt1 As Label, ByVal txt2 As Label)
        txt1.Text = Today
        txt2.Text = Today
    End Sub

    Public Sub setDataOggi(ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker)
        dt1.Value = CDate(Today)
        dt2.Value = CDate(Today)
    End Sub

    ''' <summary>
    ''' Fills both pickers with a season's range, by default the 'stagionale' row. nIndex 0 picks
    ''' the first active period, then the second, then the whole year. With bIniziaOggi the start is
    ''' now. On any error it starts over once with the defaults.
    ''' </summary>
    Public Sub setDataStagionale(ByRef dt1 As DateTimePicker, ByRef dt2 As DateTimePicker, Optional ByVal bIniziaOggi As Boolean = False, Optional ByVal strStagione As String = "", Optional ByVal nIndex As Int32 = 0)
        Dim dtMin As Date
        Dim dtMax As Date

        On Error GoTo fine
        If strStagione = "" Then strStagione = "stagionale"

        Dim ds As New DataSet
        ' Dates are stored as day/month text and assigned to Date by implicit conversion, so the
        ' current year is filled in and setDateAnniDifferenti then adjusts it.
        If bNotDatasetEof(ds, "Select * from tblStagioni where descrizione='" & Replace(strStagione, "'", "''") & "' and nTab=" & nTabSelezionato, strConn, Nothing) Then
            With ds.Tables(0).Rows(0)
                If nIndex = 0 Then
                    If .Item("attiva1") Then
                        If Not bIniziaOggi Then dtMin = .Item("dal1").ToString()
                        dtMax = .Item("al1").ToString()
                    Else
                        If .Item("attiva2") Then
                            If Not bIniziaOggi Then dtMin = .Item("dal2").ToString()
                            dtMax = .Item("al2").ToString()
                        Else
                            'Nè la prima nè la seconda stagione è attiva
                            If Not bIniziaOggi Then dtMin = FormatDateTime(ConvertiDataOra("01/01"), DateFormat.GeneralDate)
                            dtMax = FormatDateTime(ConvertiDataOra("31/12"), DateFormat.GeneralDate)
                        End If
                    End If
                Else
                    If Not bIniziaOggi Then dtMin = .Item("dal" & nIndex).ToString()
                    dtMax = .Item("al" & nIndex).ToString()
                End If
                ' With bIniziaOggi the period start is ignored and replaced by the current date
                ' and time.
                If bIniziaOggi Then dtMin = Now
            End With
            ds.Clear()
        End If

        ' If no season row matched, dtMin and dtMax are still Date's default value, which the
        ' pickers reject, so control jumps to fine.
        setDateAnniDifferenti(dtMin, dtMax)

        dt1.Value = dtMin
        dt2.Value = dtMax
        Return
fine:
        ' Only a non-default call retries, with the defaults, so a failing default lookup cannot
        ' recurse. If the retry fails too, the pickers keep their old values.
        If strStagione <> "stagionale" Or nIndex <> 0 Or bIniziaOggi Then setDataStagionale(dt1, dt2, False, "", 0)
    End Sub

    ''' <summary>
    ''' Same lookup as the picker overload, but the result goes into Date variables with the time
    ''' removed through a short-date round trip. With no matching row both dates come back as Date's
    ''' default value without an error.
    ''' </summary>
    Public Sub setDataStagionale(ByRef dt1 As Date, ByRef dt2 As Date, Optional ByVal bIniziaOggi As Boolean = False, Optional ByVal strStagione As String = "", Optional ByVal nIndex As Int32 = 0)
        Dim dtMin As Date
        Dim dtMax As Date

        On Error GoTo fine
        If strStagione = "" Then strStagione = "stagionale"

        Dim ds As New DataSet
        If bNotDatasetEof(ds, "Select * from tblStagioni where descrizione='" & Replace(strStagione, "'", "''") & "' and nTab=" & nTabSelezionato, strConn, Nothing) Then
            With ds.Tables(0).Rows(0)
                If nIndex = 0 Then
                    If .Item("attiva1") Then
                        If Not bIniziaOggi Then dtMin = .Item("dal1").ToString()
                        dtMax = .Item("al1").ToString()
                    Else
                        If .Item("attiva2") Then
                            If Not bIniziaOggi Then dtMin = .Item("dal2").ToString()
                            dtMax = .Item("al2").ToString()
                        Else
                            If Not bIniziaOggi Then dtMin = FormatDateTime(ConvertiDataOra("01/01"), DateFormat.GeneralDate)
                            dtMax = FormatDateTime(ConvertiDataOra("31/12"), DateFormat.GeneralDate)
                        End If
                    End If
                Else
                    If Not bIniziaOggi Then dtMin = .Item("dal" & nIndex).ToString()
                    dtMax = .Item("al" & nIndex).ToString()
                End If
                If bIniziaOggi Then dtMin = Now
            End With
            ds.Clear()
        End If

        setDateAnniDifferenti(dtMin, dtMax)

        dt1 = CDate(dtMin.ToShortDateString())
        dt2 = CDate(dtMax.ToShortDateString())
        chiudiConnessione(False)
        Return
fine:
        ' Here the handler retries with the defaults whatever the arguments were.
        setDataStagionale(dt1, dt2, False, "", 0)
    End Sub

    ''' <summary>
    ''' Counts how many days of the data1 to data2 booking fall in each of the first three
    ''' tblStagioni rows, ordered by idstagione, adding both periods of each row. nBassa, nMedia and
    ''' nAlta receive slots 1, 2 and 3, and nTot is late-bound and needs a text member, such as a
    ''' TextBox. Slot 0 of aNumPeriodi is never used.
    ''' </summary>
    Public Sub calcolaPeriodoPrenotazione(ByVal data1 As Date, ByVal data2 As Date, ByRef nBassa As Int32, ByRef nMedia As Int32, ByRef nAlta As Int32, ByRef nTot As Object)
        Dim nNumPeriodo1 As Int16
        Dim nNumPeriodo2 As Int16
        Dim nNumTot As Int16 = 0
        Dim j As Int16

        Dim aNumPeriodi(3) As Int16
        Dim bTrovatoLimite As Boolean = False

        Dim ds As New DataSet
        If bNotDatasetEof(ds, "Select * from tblStagioni where nTab=" & nTabSelezionato & " order by idstagione", strConn, Nothing) Then
            Dim i As Int32 = 0
            For j = 1 To 3
                ' nNumTot, the running total, is passed to contaGiorni, and its bTrovatoLimite
                ' output ends the loop early. Slots not reached stay 0. Without an early exit the
                ' table needs three rows, or Rows(i) goes out of range.
                nNumPeriodo1 = contaGiorni(ds.Tables(0).Rows(i).Item("dal1").ToString(), ds.Tables(0).Rows(i).Item("al1").ToString(), data1, data2, nNumTot, bTrovatoLimite)
                nNumTot = nNumTot + nNumPeriodo1
                aNumPeriodi(j) = nNumPeriodo1
                If bTrovatoLimite Then Exit For

                nNumPeriodo2 = contaGiorni(ds.Tables(0).Rows(i).Item("dal2").ToString(), ds.Tables(0).Rows(i).Item("al2").ToString(), data1, data2, nNumTot, bTrovatoLimite)
                nNumTot = nNumTot + nNumPeriodo2
                ' The slot is overwritten with both periods together, so a season's slot holds
                ' period 1 plus period 2.
                aNumPeriodi(j) = nNumPeriodo1 + nNumPeriodo2

                If bTrovatoLimite Then Exit For
                'Vado al periodo successivo. N.B: i parte da 0 mentre j parte da 1
                i = i + 1
            Next

            nBassa = aNumPeriodi(1)
            nMedia = aNumPeriodi(2)
            nAlta = aNumPeriodi(3)
            nTot.text = nNumTot
            ds.Clear()
        End If
    End Sub

    'Calcolo i giorni delle prenotazioni in quel periodo

    Public Sub calcolaPeriodoPrenotazione(ByVal data1 As Date, ByVal data2 As Date, ByRef nBassa As Int32, ByRef nMedia As Int32, ByRef nAlta As Int32, ByRef nTot As Object, ByVal idpren As Int32)
        Dim nNumTot As Int16 = 0
        Dim j As Int16

        Dim aNumPeriodi(3) As Int16
        If Not IsNothing(cn) Then
            If cn.State = 0 Then
                apriConn()
            End If
        End If
        If bRsEOF("Select * from tblStagioni where nTab=" & nTabSelezionato & " order by idstagione", True) = False Then

            Dim rsCustodia As New ADODB.Recordset
            Dim strSql As String = ""
            Dim strQuery As String = ""
            Dim bDal1Nullo As Boolean = False
            Dim bDal2Nullo As Boolean = False

            For j = 1 To 3
                strSql = "SELECT count(*) FROM tblPrenotazioniDate WHERE idpren=" & idpren
                bDal1Nullo = False
                bDal2Nullo = False
                strQuery = ""
                ' A period takes part only if it is active and has both bounds; otherwise it is
                ' left out of the date condition.
                If Not rs2.Fields("attiva1").Value Or Nullo(rs2.Fields("dal1")) = "" Or Nullo(rs2.Fields("al1")) = "" Then
                    bDal1Nullo = True
                Else
                    ' Day/month text is joined with the year and formatted for a Jet date literal,
                    ' so each period is checked with BETWEEN on the stored date.
                    strQuery = "(data BETWEEN #" & getFormatoData(rs2.Fields("dal1").Value & "/" & data1.Year, True) & "#  AND #" & getFormatoData(rs2.Fields("al1").Value & "/" & data2.Year, True) & "#) "
                End If
                If Not rs2.Fields("attiva2").Value Or Nullo(rs2.Fields("dal2")) = "" Or Nullo(rs2.Fields("al2")) = "" Then
                    bDal2Nullo = True
                Else
                    If bDal1Nullo = False Then strQuery &= " OR "
                    strQuery &= " (data BETWEEN #" & getFormatoData(rs2.Fields("dal2").Value & "/" & data1.Year, True) & "#  AND #" & getFormatoData(rs2.Fields("al2").Value & "/" & data2.Year, True) & "#) "
                End If

                ' With neither period usable the slot is 0 and no query runs.
                If bDal1Nullo And bDal2Nullo Then
                    aNumPeriodi(j) = 0
                Else
                    If Not String.IsNullOrEmpty(strQuery) Then strQuery = " AND (" & strQuery & ")"
                    strSql &= strQuery
                    rsCustodia.Open(strSql, cn, 2, 1)
                    If Not rsCustodia.EOF Then
                        If IsNumeric(rsCustodia.Fields(0).Value) Then
                            ' A zero count leaves the slot at its initial 0 and adds nothing to
                            ' the total.
                            If CInt(rsCustodia.Fields(0).Value) > 0 Then
                                aNumPeriodi(j) = CShort(rsCustodia.Fields(0).Value)
                                nNumTot += rsCustodia.Fields(0).Value
                            End If
                        End If
                    Else
                        aNumPeriodi(j) = 0
                    End If
                    rsCustodia.Close()
                End If
                rs2.MoveNext()

            Next
            nBassa = aNumPeriodi(1)
            nMedia = aNumPeriodi(2)
            nAlta = aNumPeriodi(3)
            nTot.text = nNumTot

            rs2.CancelUpdate()
        End If
        chiudiConnessione(True)
    End Sub

    ''' <summary>
    ''' Counts the dates in arr that fall in each of the first three season rows; a date inside both
    ''' periods of a row is counted twice. Passing Nothing falls back to the first overload with the
    ''' data1 to data2 range. Every element must be a Date, or the For Each cast throws.
    ''' </summary>
    Public Sub calcolaPeriodoPrenotazione(ByVal data1 As Date, ByVal data2 As Date, ByRef nBassa As Int32, ByRef nMedia As Int32, ByRef nAlta As Int32, ByRef nTot As Object, ByRef arr As Collections.ArrayList)
        Dim nNumTot As Int16
        Dim j As Int16
        Dim aNumPeriodi(3) As Int16

        'i giorni senza vincoli di date sono inclusi per default
        If arr Is Nothing Then
            calcolaPeriodoPrenotazione(data1, data2, nBassa, nMedia, nAlta, nTot)
            Exit Sub
        End If

        nNumTot = 0

        If Not IsNothing(cn) Then
            If cn.State = 0 Then
                apriConn()
            End If
        End If

        If bRsEOF("Select * from tblStagioni where nTab=" & nTabSelezionato & " order by idstagione", True) = False Then
            Dim d1 As Date
            Dim d2 As Date

            ' Sorts the caller's list in place; the counts below do not depend on its order.
            arr.Sort()

            For j = 1 To 3
                If Not rs2.Fields("attiva1").Value Or Nullo(rs2.Fields("dal1")) = "" Or Nullo(rs2.Fields("al1")) = "" Then
                Else
                    ' Period bounds take the year of data1 for the start and of data2 for the end,
                    ' as in the overload that takes idpren.
                    d1 = getFormatoData(rs2.Fields("dal1").Value & "/" & data1.Year, Nothing)
                    d2 = getFormatoData(rs2.Fields("al1").Value & "/" & data2.Year, Nothing)

                    For Each element As Date In arr
                        If element >= d1 And element <= d2 Then
                            aNumPeriodi(j) += 1
                        End If
                    Next
                End If
                If Not rs2.Fields("attiva2").Value Or Nullo(rs2.Fields("dal2")) = "" Or Nullo(rs2.Fields("al2")) = "" Then
                Else
                    d1 = getFormatoData(rs2.Fields("dal2").Value & "/" & data1.Year, Nothing)
                    d2 = getFormatoData(rs2.Fields("al2").Value & "/" & data2.Year, Nothing)

                    For Each element As Date In arr
                        If element >= d1 And element <= d2 Then
                            aNumPeriodi(j) += 1
                        End If
                    Next
                End If
                ' The total is the sum of the three slots, so a double-counted date is counted
                ' twice here too.
                nNumTot += aNumPeriodi(j)
                rs2.MoveNext()
            Next

            nBassa = aNumPeriodi(1)
            nMedia = aNumPeriodi(2)
            nAlta = aNumPeriodi(3)
            nTot.text = nNumTot

            rs2.CancelUpdate()
        End If
        chiudiConnessione(True)
    End Sub

    ''' <summary>
    ''' Without a field name, asks getCampoDaRs for "nome,cognome" with True as the fourth argument.
    ''' With one, that single field is read instead.
    ''' </summary>
    Public Function getNominativoCliente(ByVal cod As Int32, Optional ByVal soloCampoSpecifico As Object = Nothing) As String
        If IsNothing(soloCampoSpecifico) Then
            Return getCampoDaRs("tblClienti", "cod_cli=" & cod, "nome,cognome", True, Nothing)
        Else
            Return getCampoDaRs("tblClienti", "cod_cli=" & cod, CStr(soloCampoSpecifico), Nothing, Nothing)
        End If

    End Function


#Region " SCEGLI ARTICOLI E CATEGORIE - INIZIO "

    ''' <summary>
    ''' Query for the distinct active articles of the current tab, ordered by description.
    ''' strCampiOpzionali follows idaccessorio directly and must start with a comma. strWhere is
    ''' appended as it is and must start with " and ".
    ''' </summary>
    Public Function getQueryArticoli(Optional ByVal bSoloNumerati As Boolean = False, Optional ByVal strWhere As String = "", Optional ByVal strCampiOpzionali As String = "") As String
        Dim query As String = "Select distinct descrizione,idaccessorio " & strCampiOpzionali & " from queryArticoliCategorie " _
                         & " where nTab=" & nTabSelezionato

        query = query & " and bDisattivato=0 "
        If bSoloNumerati = True Then query = query & " and bNumero=true"

        If strWhere <> "" Then
            query = query & strWhere
        End If
        query = query & " order by descrizione"

        Return query

    End Function

    ''' <summary>
    ''' Like getQueryArticoli, but over the price-list view with both nTab columns filtered.
    ''' strTblOrder is prefixed to "descrizione", so it must be empty or end with a dot, as in
    ''' "tblListino.".
    ''' </summary>
    Public Function getQueryArticoliListino(Optional ByVal bSoloNumerati As Boolean = False, Optional ByVal strWhere As String = "", Optional ByVal strTblOrder As String = "", Optional ByVal strCampi As String = "") As String
        Dim query As String = "Select " & IIf(strCampi <> "", strCampi, "*") & " from queryListinoArticoliCategorie " _
                         & " where tblListino.nTab=" & nTabSelezionato & " and queryArticoliCategorie.nTab=" & nTabSelezionato

        query = query & " and bDisattivato=0 "
        If bSoloNumerati = True Then query = query & " and bNumero=true"

        If strWhere <> "" Then
            query = query & strWhere
        End If
        query = query & " order by " & strTblOrder & "descrizione"

        Return query

    End Function

#End Region

    ''' <summary>
    ''' Puts the period, and optionally the hours, on the main map form and refreshes it. alle is
    ''' applied only when dalle is given.
    ''' </summary>
    Public Sub CaricaMappaMain(ByRef dataDa As Date, ByRef dataA As Date, Optional ByRef dalle As Object = Nothing, Optional ByRef alle As Object = Nothing)
        Dim f As frmMappaMain = frmMappaMain
        With f
            .dtPeriodo_0.Text = dataDa
            .dtPeriodo_1.Text = dataA
            If Not IsNothing(dalle) Then
                .lblDalle.Text = dalle
                .lblAlle.Text = alle
            End If
            .aggiornaSituazione(False)
        End With

    End Sub

    Public Function getQueryCategorie() As String
        Return "Select descrizione,id from tblCategorieArticoli where nTab=" & nTabSelezionato & " order by descrizione"
    End Function


    ''' <summary>
    ''' The grid is drawn before it is loaded, so the data goes into the layout just created.
    ''' </summary>
    Public Sub DisegnaECaricaGrigliaSelezionePosti(ByRef grid As DataGridView, ByRef id As Int32, Optional ByVal altezzaRighe As Int16 = 0)
        DisegnaGrigliaSelezionePosti(grid, altezzaRighe)
        CaricaGrigliaSelezionePosti(grid, id)
    End Sub

    ''' <summary>
    ''' Adds one price-list entry to the seat-selection grid, one row per unit for each article of
    ''' the entry, or only for idarticolo when it is given. Columns 0 to 6 hold idlistino, the "n x
    ''' description" label, the article description, the hours, the sector and the article id; the
    ''' row Tag holds bOmaggio. The grid always ends with an empty row, which the next article or
    ''' the next call fills first.
    ''' </summary>
    Public Sub AggiungiAGrigliaSelezione(ByVal nQuant As Int16, ByVal strdescr As String, ByVal idlistino As String, ByVal dalle As String, ByVal alle As String, ByVal settore As String, ByRef grid As DataGridView, ByVal idpren As Int32, Optional ByVal nArticolo As String = "", Optional ByVal idarticolo As String = "", Optional ByVal bOmaggio As Boolean = False, Optional ByVal descrArticolo As String = "")
        Dim aVettoreSel() As String = Nothing
        Dim aVettoreQuant() As String = Nothing
        Dim aOccupanti() As String = Nothing
        Dim i As Int16
        Dim RowIndex As Int16
        Dim nQuantTemp As Int16 = nQuant
        Dim strQuantita As String = ""
        Dim strVettoreID As String = ""
        Dim bOccupato As Boolean = False
        Dim strSql As String = ""
        With grid
            .SuspendLayout()
            If getQuantitaDaListino(idlistino, strQuantita, strVettoreID) Then
                ' Removing "-" and splitting on ";" turns "-4;-7;" into 4, 7 and a trailing empty
                ' string, which ends the loop below.
                aVettoreSel = Split(strVettoreID.Replace("-", ""), ";")
                aVettoreQuant = Split(strQuantita.Replace("-", ""), ";")
            Else
                MessageBox.Show("Articolo '" & strdescr & "' non è presente nel listino o è stato cancellato!" & vbNewLine & _
                                "Impossibile aggiungerlo per le selezioni.", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            For i = 0 To UBound(aVettoreSel)
                If aVettoreSel(i) = "" Then
                    Exit For
                Else
                    If idarticolo = "" Or idarticolo = aVettoreSel(i) Then
                        ' bOccupato holds the bNumero flag of the article. Only such articles get
                        ' a nColPosto value: 0 with COLORE_OCCUPATO until a stored one is loaded.
                        bOccupato = bSelezionePerNumero(aVettoreSel(i), "")

                        nQuant = nQuantTemp
                        ' An empty grid gets its first row here. Afterwards the trailing blank row
                        ' left by the previous article is reused.
                        If .RowCount = 0 Then .RowCount += 1
                        RowIndex = .RowCount - 1
                        If descrArticolo = "" Then
                            .Item(2, RowIndex).Value = getCampoDaRs("tblArticoliPrenotazione", "idaccessorio=" & aVettoreSel(i) & " and nTab=" & nTabSelezionato, "descrizione", Nothing, Nothing)
                        Else
                            .Item(2, RowIndex).Value = descrArticolo
                        End If
                        .Rows(RowIndex).Tag = bOmaggio
                        .Item(0, RowIndex).Value = idlistino
                        .Item(1, RowIndex).Value = nQuantTemp & "x " & strdescr
                        .Item(3, RowIndex).Value = dalle
                        .Item(4, RowIndex).Value = alle
                        .Item(5, RowIndex).Value = settore
                        .Item(6, RowIndex).Value = aVettoreSel(i)
                        If bOccupato Then .Item(nColPosto, RowIndex).Value = 0
                        If bOccupato Then .Item(nColPosto, RowIndex).Style.BackColor = COLORE_OCCUPATO
                        nQuant -= 1

                        'Per prenotazioni già effettuate
                        If idpren <> 0 Then
                            strSql = "SELECT tblPrenotazioniPosti.posto, tblPrenotazioniPosti.idoccupanti, tblPrenotazioniPosti.idreferente " _
                                    & "FROM tblPrenotazioniPosti " _
                                      & "INNER JOIN tblPrenotazioniArticoli " _
                                        & "ON tblPrenotazioniPosti.idpren = tblPrenotazioniArticoli.idpren " _
                                    & "WHERE tblPrenotazioniPosti.idarticolo=" & aVettoreSel(i) _
                                    & " AND tblPrenotazioniPosti.idpren = " & idpren _
                                    & " AND tblPrenotazioniPosti.idlistino = " & idlistino _
                                    & " AND tblPrenotazioniArticoli.idlistino = " & idlistino _
                                    & " AND tblPrenotazioniPosti.bOmaggio=" & bOmaggio
                            If Not bRsEOF(strSql, True) Then
                                Dim idRif As Int32 = RowIndex

                                Dim aOCCUPANTI2() As String
                                Do While rs2.EOF = False
                                    If bOccupato Then
                                        .Item(nColPosto, RowIndex).Value = rs2.Fields("posto").Value
                                        singolaRiga.posto = CInt(rs2.Fields("posto").Value)
                                        .Item(nColPosto, RowIndex).Style.BackColor = COLORE_LIBERO
                                    End If
                                    ' The raw id lists stay in the cell Tags and are turned into
                                    ' names only after the loop, once chiudiConnessione has run.
                                    .Item(nColOccupanti, RowIndex).Tag = Nullo(rs2.Fields("idoccupanti"))
                                    If Not IsDBNull(rs2.Fields("idoccupanti").Value) Then
                                        aOCCUPANTI2 = rs2.Fields("idoccupanti").Value.ToString.Split(CChar(";"))
                                        For Each soggetto As String In aOCCUPANTI2
                                            If IsNumeric(soggetto) Then
                                                ' Ids are stored as absolute values, and an id
                                                ' already in singolaRiga.idOccupanti is not added
                                                ' twice.
                                                Dim intEntry As UInt32 = Math.Abs(CInt(soggetto))
                                                If Not singolaRiga.idOccupanti.Contains(intEntry) Then singolaRiga.idOccupanti.Add(intEntry)
                                            End If
                                        Next
                                    End If
                                    .Item(nColReferente, RowIndex).Tag = Nullo(rs2.Fields("idreferente"))

                                    rs2.MoveNext()
                                    ' Loading stops once every unit has a row. Another row is
                                    ' copied only while records remain, and
                                    ' CopiaRigaPrecedenteSelezionePosti moves RowIndex to the
                                    ' copy.
                                    If nQuant = 0 Then
                                        Exit Do
                                    Else
                                        If Not rs2.EOF Then
                                            CopiaRigaPrecedenteSelezionePosti(grid, RowIndex)
                                            nQuant -= 1
                                        End If
                                    End If
                                Loop
                                chiudiConnessione(True)
                                ' Every row added for this article, from idRif on, gets its Tags
                                ' resolved into names joined by ", "; the count of 2 drops the
                                ' trailing separator.
                                For k As Int16 = idRif To .RowCount - 1
                                    If .Item(nColOccupanti, k).Tag IsNot Nothing Then
                                        aOccupanti = Split(.Item(nColOccupanti, k).Tag.ToString().Replace("-", ""), ";")
                                        For p As Int16 = 0 To UBound(aOccupanti)
                                            If aOccupanti(p) <> "" Then
                                                .Item(nColOccupanti, k).Value &= Trim(getNominativoCliente(aOccupanti(p))) & ", "
                                            End If
                                        Next
                                        If .Item(nColOccupanti, k).Value <> "" Then .Item(nColOccupanti, k).Value = getStringaSenzaFinale(CStr(.Item(nColOccupanti, k).Value), 2)
                                    End If
                                    If .Item(nColReferente, k).Tag IsNot Nothing Then
                                        aOccupanti = Split(.Item(nColReferente, k).Tag.ToString().Replace("-", ""), ";")
                                        For p As Int16 = 0 To UBound(aOccupanti)
                                            If aOccupanti(p) <> "" Then
                                                .Item(nColReferente, k).Value &= Trim(getNominativoCliente(aOccupanti(p))) & ", "
                                            End If
                                        Next
                                        If .Item(nColReferente, k).Value <> "" Then .Item(nColReferente, k).Value = getStringaSenzaFinale(CStr(.Item(nColReferente, k).Value), 2)
                                    End If
                                Next
                            End If
                        End If
                        ' Units without a stored record get plain copies, and bNumero articles
                        ' again show 0 with COLORE_OCCUPATO.
                        If nQuant > 0 Then
                            Do While nQuant > 0
                                CopiaRigaPrecedenteSelezionePosti(grid, RowIndex)
                                If bOccupato Then
                                    .Item(nColPosto, RowIndex).Value = 0
                                    .Item(nColPosto, RowIndex).Style.BackColor = COLORE_OCCUPATO
                                End If
                                nQuant -= 1
                            Loop
                        End If
                        ' Leaves the empty trailing row that the next article writes into.
                        .RowCount += 1
                    End If
                End If
            Next i
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Appends a row and copies every column except nColPosto and nColOccupanti, and the row Tag,
    ''' from the row above. ultimaRiga is ByRef, so the caller's index moves to the new row. Cell
    ''' Tags are not copied.
    ''' </summary>
    Public Sub CopiaRigaPrecedenteSelezionePosti(ByRef grid As DataGridView, ByRef ultimaRiga As Int32)
        With grid
            .RowCount += 1
            ultimaRiga = .RowCount - 1
            For i As Int16 = 0 To .ColumnCount - 1
                If i <> nColPosto AndAlso i <> nColOccupanti Then
                    .Item(i, ultimaRiga).Value = .Item(i, ultimaRiga - 1).Value
                End If
            Next i
            .Rows(ultimaRiga).Tag = .Rows(ultimaRiga - 1).Tag
        End With
    End Sub

    Public Sub TogliDaGrigliaSelezione(ByRef idlistino As String, ByRef grid As DataGridView)
        With grid
            If .RowCount = 0 Then Exit Sub
            .SuspendLayout()
            ' Rows are removed from the last index down, so a removal never shifts a row that is
            ' still to be checked.
            For i As Int16 = .RowCount - 1 To 0 Step -1
                If .Item(0, i).Value = idlistino Then .Rows.RemoveAt(i)
            Next i
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' With no idpren, opens a new booking for idcliente and presets its dates. A period of one day
    ''' selects GIORNALIERO, any other ALTRO_PERIODO. With an idpren, opens that booking unchanged.
    ''' bCaricamento is raised while the fields are set and lowered afterwards.
    ''' </summary>
    Public Sub PrenotaInPeriodoSel(ByRef dataDa As Date, ByRef dataA As Date, ByRef idArt As String, Optional ByRef idpren As Object = Nothing, Optional ByVal idcliente As Object = Nothing)
        Dim f As frmPrenotazione = frmPrenotazione
        If IsNothing(idpren) Then
            f.visualizza("", idcliente, False)
            f.bCaricamento = True

            f.dtPren_0.Text = dataDa
            f.dtPren_1.Text = dataA
            If dataDa = dataA Then
                f.cmbPeriodo.SelectedIndex = periodoPrenotazione.GIORNALIERO
            Else
                f.cmbPeriodo.SelectedIndex = periodoPrenotazione.ALTRO_PERIODO
            End If

            f.bCaricamento = False
        Else
            f.visualizza(idpren, Nothing, False)
        End If
        f.BringToFront()
    End Sub

    'Da visualizzato (campo name dei fpAccessori) restituisce il codice dell'accessorio scelto dalla combo o inserito a manina
    Public Function getCodAccessorioFromVisualizzato(ByRef visual As String, Optional ByRef idpren As Object = Nothing, Optional ByRef idacc As Object = Nothing) As Object
        ' Finds cod_accessorio by the text shown for it in the current tab, narrowed by tipo when
        ' idacc is given. idpren is not read.
        Dim strQuery As String = "visualizzato='" & Replace(visual, "'", "''") & "' and nTab = " & nTabSelezionato
        If Not IsNothing(idacc) Then strQuery &= " and tipo=" & idacc
        Return getCampoDaRs("tblSituazioneAccessori", strQuery, "cod_accessorio", Nothing, Nothing)
    End Function

    'Dato cod_accessorio restituisce quello che è scritto nella combo
    Public Function getVisualizzatoFromCodAccessorio(ByVal cod_acc As String, Optional ByVal idpren As String = "", Optional idacc As String = "") As String
        Dim strQuery As String = "cod_accessorio=" & cod_acc & " and nTab = " & nTabSelezionato
        If Not String.IsNullOrEmpty(idpren) Then strQuery &= " and idpren=" & idpren
        If Not String.IsNullOrEmpty(idacc) Then strQuery &= " and tipo=" & idacc
        Return getCampoDaRs("tblSituazioneAccessori", strQuery, "visualizzato", Nothing, Nothing)
    End Function

    Public Function getQueryListini() As String
        Return "Select * from tblListaListini where nTab=" & nTabSelezionato & " order by descrizione"
    End Function

    ''' <summary>
    ''' Deletes a booking and its dependent rows. The nTab filter applies only to tblPrenotazioni
    ''' and tblTotali, only tblTotali rows with ntipo 10 are removed, and daily entries only when
    ''' their tipopren is PRENOTAZIONE. Article rows go only with bTutto; EliminaArticoliRiferimenti
    ''' passes False and deletes them itself per price-list entry.
    ''' </summary>
    Public Sub eliminaPrenotazioni(ByVal id As String, ByVal bTutto As Boolean)
        Dim strWHERE As String = " WHERE idpren=" & id

        eseguiQuery("DELETE FROM tblPrenotazioni " & strWHERE & " and nTab=" & nTabSelezionato)

        eseguiQuery("DELETE FROM tblPrenotazioniPosti " & strWHERE)
        eseguiQuery("DELETE FROM tblTotali " & strWHERE & " and ntipo=10 and nTab=" & nTabSelezionato)
        eseguiQuery("DELETE FROM tblSconti " & strWHERE)
        eseguiQuery("DELETE FROM tblIngressiGiornalieri WHERE idpren=" & id & " and tipopren=" & tipoMovimenti.PRENOTAZIONE)
        If bTutto Then
            eseguiQuery("DELETE FROM tblPrenotazioniArticoli " & strWHERE)
        End If
    End Sub

    ''' <summary>
    ''' Zooms the map grid in steps of 20, using column 0's width as the current size and keeping it
    ''' between 20 and 100; every row and column gets the same value, so cells stay square. Example:
    ''' a width of 90 plus 20 is 110, capped to 100.
    ''' </summary>
    Public Sub RidimensionaPictureMappa(ByRef bZoom As Boolean, ByVal grid As DataGridView)
        Dim nWidth As Int16

        With grid
            .SuspendLayout()
            nWidth = .Columns(0).Width
            If bZoom Then
                nWidth += 20
                If nWidth > 100 Then nWidth = 100
            Else
                nWidth -= 20
                If nWidth < 20 Then nWidth = 20
            End If
            Dim r As Int16
            For r = 0 To .RowCount - 1
                .Rows(r).Height = nWidth
            Next
            For r = 0 To .ColumnCount - 1
                .Columns(r).Width = nWidth
            Next
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' The INI path is fixed under the user's roaming application-data folder before the saved
    ''' settings are loaded.
    ''' </summary>
    Public Sub SettaPathIniCalrara()
        SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Calrara\", "config.ini")
        CaricaImpostazioniSalvate()
    End Sub

    ''' <summary>
    ''' Fields are cleared first, so an unknown id leaves them blank with the placeholder image. The
    ''' document shown is ndoc, then codfis, then piva.
    ''' </summary>
    Public Sub caricaDatiCliente(ByRef id As Long, ByRef cod As TextBox, ByRef nome As TextBox, ByRef doc As TextBox, ByRef foto As PictureBox, ByVal no_img As Image)
        cod.Text = ""
        nome.Text = ""
        doc.Text = ""
        foto.BackgroundImage = no_img
        ' The fields are read from rs2 after bRsEOF returns False, and the connection is closed
        ' only in that case.
        If Not bRsEOF("Select * from tblClienti where cod_cli = " & id, True) Then
            cod.Text = rs2.Fields("cod_cli").Value
            nome.Text = Nullo(rs2.Fields("nome")) & Space(1) & Nullo(rs2.Fields("cognome"))
            If Nullo(rs2.Fields("ndoc")) <> "" Then
                doc.Text = rs2.Fields("ndoc").Value
            Else
                If Nullo(rs2.Fields("codfis")) <> "" Then
                    doc.Text = rs2.Fields("codfis").Value
                Else
                    doc.Text = Nullo(rs2.Fields("piva"))
                End If
            End If
            If FileExists(objConnessioni.pathFotoClienti & Nullo(rs2.Fields("foto"))) Then
                ' The image is copied into a new Bitmap and the one read from disk is disposed, so
                ' the photo file is not left locked by GDI+.
                Using imgFile As Image = Image.FromFile(objConnessioni.pathFotoClienti & rs2.Fields("foto").Value)
                    foto.BackgroundImage = New Bitmap(imgFile)
                End Using
            End If
            chiudiConnessione(True)
        End If

    End Sub

    ''' <summary>
    ''' Same filling order as the TextBox overload (ndoc, then codfis, then piva), but through a
    ''' DataSet, with the name shown in a Label.
    ''' </summary>
    Public Sub caricaDatiCliente(ByRef id As Long, ByRef cod As TextBox, ByRef nome As Label, ByRef doc As TextBox, ByRef foto As PictureBox, ByVal no_img As Image)
        cod.Text = ""
        nome.Text = ""
        doc.Text = ""
        foto.BackgroundImage = no_img
        Dim ds As New DataSet
        If bNotDatasetEof(ds, "Select * from tblClienti where cod_cli = " & id, strConn, Nothing) Then
            With ds.Tables(0).Rows(0)
                cod.Text = .Item("cod_cli").ToString()
                nome.Text = .Item("nome").ToString() & Space(1) & .Item("cognome").ToString()
                If .Item("ndoc").ToString <> "" Then
                    doc.Text = .Item("ndoc").ToString
                Else
                    If .Item("codfis").ToString <> "" Then
                        doc.Text = .Item("codfis").ToString
                    Else
                        doc.Text = .Item("piva").ToString
                    End If
                End If
                If FileExists(objConnessioni.pathFotoClienti & .Item("foto").ToString) Then
                    Using imgFile As Image = Image.FromFile(objConnessioni.pathFotoClienti & .Item("foto").ToString)
                        foto.BackgroundImage = New Bitmap(imgFile)
                    End Using
                End If
            End With
            ds.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Copies the file into pathDest and returns its bare name. A pathDest ending in a backslash is
    ''' a folder, otherwise it is the full target path. An existing target is left as it is. A path
    ''' without any slash or backslash is taken as already in place, and nothing is copied.
    ''' </summary>
    Public Function CopiaFileInPathCalrara(ByVal pathFile As String, ByVal pathDest As String) As String
        Dim strFile As String = FileIO.FileSystem.GetFileInfo(pathFile).Name

        'CASO IN CUI L'UTENTE SCELGA UN IDTEMPLATE DA UNA DIRECTORY DIVERSA DA QUELLA DI CALRARA , 
        'IL FILE VIENE COPIATO SOVRASCRIVENDO IN AUTOMATICO
        pathFile = pathFile.Replace("//", "\")
        pathFile = pathFile.Replace("/", "\")
        If pathFile.Contains("\") Then

            If pathDest.EndsWith("\") Then
                If Not FileExists(pathDest & strFile) Then FileCopy(pathFile, pathDest & strFile)
            Else
                If Not FileExists(pathDest) Then FileCopy(pathFile, pathDest)
            End If
        End If

        Return strFile
    End Function

#Region " INGRESSI - INIZIO "

    ''' <summary>
    ''' Closes an entry: stores the exit time, marks it terminata and computes minuti_in as the
    ''' seconds since oraIn divided by 60. Then every daily entry of the client still marked as
    ''' entered and not exited is flagged as exited, with no tab or date filter.
    ''' </summary>
    Public Sub salvaUscita(ByVal id As String, ByVal ora As String, ByVal cod_cliente As String, ByVal data As String)
        Dim oraOUT As String = ConvertiDataOra(ora).ToLongTimeString
        eseguiQuery("UPDATE tblIngressi SET " _
                & " oraOut='" & oraOUT & "', " _
                & " terminata=true, " _
                & " minuti_in=datediff('s',oraIn,#" & oraOUT & "#)/60 " _
                & " WHERE idingresso=" & id & " and nTab=" & nTabSelezionato)
        eseguiQuery("UPDATE tblIngressiGiornalieri SET " _
                & " bUscito=true " _
                & " WHERE cod_cliente=" & cod_cliente _
                & " AND bEntrato=true " _
                & " AND bUscito=false")

    End Sub

#End Region

    ''' <summary>
    ''' Turns a column name into a display label; unknown names come back upper-cased.
    ''' getStrCampoDaUtente is the reverse.
    ''' </summary>
    Public Function getStrUtenteDaCampo(ByVal strCampo As String) As String
        Select Case UCase(strCampo)
            Case "COD_CLI" : Return "CODICE CLIENTE"
            Case "DATAISCRIZIONE" : Return "DATA ISCRIZIONE"
            Case "DATAASSUNZIONE" : Return "DATA ASSUNZIONE"
            Case "CITTA" : Return "CITTA'"
            Case "EMAIL" : Return "E-MAIL"
            Case "CODFIS" : Return "CODICE FISCALE"
            Case "PIVA" : Return "PARTITA IVA"
            Case "NDOC" : Return "N° DOCUMENTO"
            Case "NTESSERA" : Return "N° TESSERA"
            Case "DATA_CERT" : Return "DATA CERTIFICATO"
            Case "DATA_PRESENTAZIONE" : Return "DATA PRESENTAZIONE CERTIFICATO"
            Case "ORA_PRESENTAZIONE" : Return "ORA PRESENTAZIONE CERTIFICATO"
            Case "IDTEMPLATE" : Return "CODICE IMPRONTA"
        End Select
        Return UCase(strCampo)
    End Function

    ''' <summary>
    ''' Turns a display label back into a column name. Both "codice cliente" and "codice dipendente"
    ''' map to COD_CLI. Unknown labels come back upper-cased. Example: "CITTA" gives "CITTA'", which
    ''' lower-cases to "citta'" and maps back to "citta".
    ''' </summary>
    Public Function getStrCampoDaUtente(ByVal strUtente As String) As String
        Select Case LCase(strUtente)
            Case "codice cliente", "codice dipendente" : Return "COD_CLI"
            Case "data iscrizione" : Return "dataiscrizione"
            Case "data assunzione" : Return "dataassunzione"
            Case "citta'", "città" : Return "citta"
            Case "e-mail" : Return "email"
            Case "codice fiscale" : Return "codfis"
            Case "partita iva" : Return "piva"
            Case "n° documento" : Return "ndoc"
            Case "n° tessera" : Return "ntessera"
            Case "data certificato" : Return "data_cert"
            Case "data presentazione certificato" : Return "data_presentazione"
            Case "ora presentazione certificato" : Return "ora_presentazione"
            Case "codice impronta" : Return "idtemplate"
        End Select
        Return UCase(strUtente)
    End Function

    ''' <summary>
    ''' Fills both ByRef strings from the price-list row. With no row it returns False and leaves
    ''' them unchanged.
    ''' </summary>
    Public Function getQuantitaDaListino(ByVal idlistino As String, ByRef strQuantita As String, ByRef strArticoli As String) As Boolean
        Dim strQuery As String = "SELECT idarticolo,quantita FROM tblListino WHERE idlistino=" & idlistino
        Dim ds As New DataSet
        If bNotDatasetEof(ds, strQuery, strConn, Nothing) Then
            strQuantita = ds.Tables(0).Rows(0)("quantita").ToString()
            strArticoli = ds.Tables(0).Rows(0)("idarticolo").ToString()
            ds.Clear()
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub SettaStatoPrenotazione(ByVal id As String, ByVal bPrenotazione As Boolean)
        ' The Boolean becomes "True" or "False" in the SQL text, which Jet reads as a boolean
        ' literal.
        Dim strQuery As String = "UPDATE tblPrenotazioni SET bConfermata=" & bPrenotazione & " WHERE idpren=" & id
        eseguiQuery(strQuery)
    End Sub

    ''' <summary>
    ''' Each strWhere helper returns a bare condition, or "" for no filter.
    ''' getStrWhereFiltriPrenotazione adds the WHERE and AND keywords.
    ''' </summary>
    Public Function strWhereTipoPrenotazione(ByVal tipo As tipoPrenotazione, ByVal tbl As String) As String
        Select Case tipo
            Case tipoPrenotazione.TUTTE : Return ""
            Case tipoPrenotazione.OFFERTA : Return tbl & ".bconfermata=false"
            Case tipoPrenotazione.PRENOTAZIONE : Return tbl & ".bconfermata=true"
        End Select
        Return ""
    End Function

    Public Function strWhereCliente(ByVal codCliente As Long, ByVal tbl As String) As String
        If codCliente <> 0 Then
            Return tbl & ".cod_cli=" & codCliente
        End If
        Return ""
    End Function

    ''' <summary>
    ''' 0 means no filter, 1 open bookings (terminata false) and 2 closed ones; other codes also
    ''' give no filter.
    ''' </summary>
    Public Function strWhereMovimento(ByVal nMov As Int16, ByVal tbl As String) As String
        Select Case nMov
            Case 0 : Return ""
            Case 1 : Return tbl & ".terminata=false"
            Case 2 : Return tbl & ".terminata=true"
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' 1 selects saldato bookings, 2 the others, 0 and other codes no filter.
    ''' </summary>
    Public Function strWherePagamento(ByVal nPagam As Int16, ByVal tbl As String) As String
        Select Case nPagam
            Case 0 : Return ""
            Case 1 : Return tbl & ".saldato=true"
            Case 2 : Return tbl & ".saldato=false"
        End Select
        Return ""

    End Function
    ''' <summary>
    ''' Codes 1 to 3 select the giornaliero, periodo or stagionale flag; 0 and other codes add no
    ''' filter.
    ''' </summary>
    Public Function strWhereTempo(ByVal nTempo As Int16, ByVal tbl As String) As String

        Select Case nTempo
            Case 0 : Return ""
            Case 1 : Return tbl & ".giornaliero=true"
            Case 2 : Return tbl & ".periodo=true"
            Case 3 : Return tbl & ".stagionale=true"
        End Select
        Return ""

    End Function

    ''' <summary>
    ''' Overlap test between a booking (dal, al) and the range: it starts inside, ends inside, or
    ''' covers the whole range. A booking entirely before or after the range fails all three. tbl is
    ''' not used; the columns are unqualified.
    ''' </summary>
    Public Function strWhereData(ByVal dataDa As Date, ByVal dataA As Date, ByVal tbl As String) As String
        Dim strdataDa As String = getFormatoData(dataDa, True)
        Dim strdataA As String = getFormatoData(dataA, True)

        Return "(dal BETWEEN #" & strdataDa & "# AND #" & strdataA & "#" _
                & " or al BETWEEN #" & strdataDa & "# AND #" & strdataA & "#" _
                & " or dal <= #" & strdataDa & "# AND al >= #" & strdataA & "#)"

    End Function

    ''' <summary>
    ''' After confirmation, removes an article and everything that refers to it, dependents before
    ''' parents: map cells, bookings on its price-list entries, those entries' booked articles, the
    ''' entries themselves, then the article. Returns False if the user declines.
    ''' </summary>
    Public Function EliminaArticoliRiferimenti(ByVal id As String) As Boolean
        Dim str As String = "Attenzione! Se l'articolo è stato utilizzato per effettuare qualche " & LCase(getStringaOperazione(Operazione.ORDINE, True)) & " o come voce di listino," & vbNewLine & _
                            "eliminando l'articolo verranno eliminati tutti i riferimenti e le voci di listino relative." & vbNewLine & _
                            "Confermare l'eliminazione?"
        If MessageBox.Show(str, "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            VisualizzaFormAttesa(tipoAttesa.Altro, "Eliminazione riferimenti in corso...")
            ' Map cells of the article are reset to type -3, the value getTipoDaColore gives for
            ' the cancel colour, and lose their text.
            eseguiQuery("UPDATE tblSituazioneAccessori SET tipo=-3,visualizzato='' where tipo=" & id & " and nTab=" & nTabSelezionato)
            Dim ds1 As New DataSet
            ' Price-list rows are matched by the delimited token "-id;", so id 1 does not match an
            ' entry listing "-11;".
            If bNotDatasetEof(ds1, "Select idlistino from tblListino where instr(1,idarticolo,'-" & id & ";',1)<>0 and nTab=" & nTabSelezionato, strConn, Nothing) Then
                For Each r1 As DataRow In ds1.Tables(0).Rows
                    Dim ds2 As New DataSet
                    If bNotDatasetEof(ds2, "SELECT idpren FROM tblPrenotazioniArticoli where idlistino=" & r1(0).ToString() & " order by idpren", strConn, Nothing) Then
                        For Each r2 As DataRow In ds2.Tables(0).Rows
                            eliminaPrenotazioni(r2(0).ToString(), False)
                        Next
                        ds2.Clear()
                        eseguiQuery("DELETE FROM tblPrenotazioniArticoli where idlistino=" & r1(0).ToString())
                    End If
                Next
                ds1.Clear()
            End If
            eseguiQuery("Delete from tblListino where instr(1,idarticolo,'-" & id & ";',1)<>0 and nTab=" & nTabSelezionato)

            VisualizzaFormAttesa(tipoAttesa.Altro, "Eliminazione articolo in corso...")
            eseguiQuery("Delete from tblArticoliPrenotazione where idaccessorio=" & id & " and nTab=" & nTabSelezionato)
            ChiudiFormAttesa()

            MessageBox.Show("Eliminazione articolo e relativi riferimenti completata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        End If
        MessageBox.Show("Operazione annullata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    ''' <summary>
    ''' Deletes a booking with all its rows (bTutto True) and frees the accessories linked to it by
    ''' setting their idpren to 0. An empty id only warns the user.
    ''' </summary>
    Public Function EliminaPrenotazioniRiferimenti(ByVal id As String) As Boolean
        If id = "" Then
            MessageBox.Show("Selezionare " & LCase(getStringaOperazione(Operazione.ORDINE, True)) & " da eliminare", "NESSUNA SELEZIONE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If MessageBox.Show("Eliminare tutti i riferimenti?", "ATTENZIONE!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            VisualizzaFormAttesa(tipoAttesa.Altro, "Eliminazione in corso...")
            Dim strID As String = id
            eliminaPrenotazioni(strID, True)
            eseguiQuery("UPDATE tblSituazioneAccessori SET idpren=0 where idpren=" & strID & " and nTab=" & nTabSelezionato)
            ChiudiFormAttesa()
            MessageBox.Show("Eliminazione eseguita!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Values passed to getStringaOperazione to pick a label.
    ''' </summary>
    Public Enum Operazione As Integer
        ORDINE = 1
        NOLEGGIO = 2
        INGRESSO = 3
        ORDINE_OFFERTA = 4
        ORDINE_PRENOTAZIONE = 5
        ORDINE_IMMEDIATO = 6
    End Enum

    ''' <summary>
    ''' Builds the label from a stem plus a singular or plural ending. Example: ORDINE_IMMEDIATO
    ''' with bSingolare False gives "Ordini immediati". Other values give "".
    ''' </summary>
    Public Function getStringaOperazione(ByVal tipo As Operazione, ByVal bSingolare As Boolean) As String
        Select Case tipo
            Case Operazione.ORDINE : Return "Ordin" & IIf(bSingolare, "e", "i")
            Case Operazione.ORDINE_IMMEDIATO : Return "Ordin" & IIf(bSingolare, "e", "i") & " immediat" & IIf(bSingolare, "o", "i")
            Case Operazione.ORDINE_OFFERTA : Return "Offert" & IIf(bSingolare, "a", "e")
            Case Operazione.ORDINE_PRENOTAZIONE : Return "Prenotazion" & IIf(bSingolare, "e", "i")
            Case Operazione.NOLEGGIO : Return "Nolegg" & IIf(bSingolare, "io", "i")
            Case Operazione.INGRESSO : Return "Ingress" & IIf(bSingolare, "o", "i")
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Turns a "-3;-8;" id list into the article descriptions joined by " + ". Ids with no article
    ''' in the current tab are skipped, and 3 is the length of the trailing " + ".
    ''' </summary>
    Public Function getStringaPacchettoArticoli(ByVal strID As String) As String
        strID = Replace(strID, "-", "")
        Dim aID() As String = Split(strID, ";")
        Dim strQuery As String = "SELECT * FROM tblArticoliPrenotazione WHERE idaccessorio="
        Dim strPacchetto As String = ""

        For i As Int16 = 0 To UBound(aID)
            If aID(i) <> "" Then
                Dim ds As New DataSet
                If bNotDatasetEof(ds, strQuery & aID(i) & " and nTab=" & nTabSelezionato, strConn, Nothing) Then
                    strPacchetto &= ds.Tables(0).Rows(0)("descrizione").ToString & " + "
                    ds.Clear()
                End If
            End If
        Next
        strPacchetto = getStringaSenzaFinale(strPacchetto, 3)
        Return strPacchetto
    End Function

    ''' <summary>
    ''' Builds the price-list query for one list (idlistinoattivo), optionally narrowed to rows
    ''' containing the "-idarticolo;" token. strFiltri is appended as it is and must start with "
    ''' AND ". The column order matters: getPrezzoArticolo reads giorno at index 4.
    ''' </summary>
    Public Function getQueryListinoArticolo(ByVal idarticolo As String, ByVal idlistinoattivo As String, Optional ByVal dataDa As Date = Nothing, Optional ByVal dataA As Date = Nothing, Optional ByVal strFiltri As String = "") As String
        Dim query As String = "SELECT DISTINCT tblListino.descrizione as articoli, tblListino.ore, " _
            & "format(tblFasceOrarie.dalle,'hh:mm') & ' - ' & format(tblFasceOrarie.alle,'hh:mm') as Fascia, " _
            & "tblFormule.descrizione, tblListino.giorno, tblListino.idsettore, " _
            & "tblListino.prezzo1, tblListino.prezzo2, tblListino.prezzo3, tblListino.idlistino, " _
            & "tblListino.bprezzofisso " _
            & " FROM tblListaListini " _
            & "INNER JOIN (tblFormule RIGHT JOIN (tblFasceOrarie RIGHT JOIN tblListino ON tblFasceOrarie.id = tblListino.idfascia) ON tblFormule.id = tblListino.idformula) " _
            & "ON tblListaListini.id = tblListino.idrif " _
            & " WHERE tblListino.nTab=" & nTabSelezionato & " "
        Dim strGiorno As String = ""
        If IsDate(dataDa) AndAlso IsDate(dataA) Then
            ' One day: only rows without a formula that apply every day (giorno 0) or to that
            ' weekday, counted from Monday as 1.
            If dataDa = dataA Then
                strGiorno = " AND bformula=false AND (" & "giorno=0 or giorno=" & Weekday(dataDa, FirstDayOfWeek.Monday) & ") "
            Else
                Dim strWhereFormule As String = " AND "
                ' Days are counted inclusively, so two consecutive dates give 2.
                Dim nGiorni As Int16 = DateDiff(DateInterval.Day, dataDa, dataA) + 1
                strGiorno = strWhereFormule & getStrWhereGiorno(dataDa, nGiorni)
            End If
        End If


        query = query & strGiorno & IIf(idarticolo = "", "", " AND instr(1,tblListino.idarticolo,'-" & idarticolo & ";')<>0 ") & strFiltri & " AND idrif=" & idlistinoattivo & " ORDER BY tblListino.descrizione"

        Return query
    End Function

    ''' <summary>
    ''' Prices one row from getQueryListinoArticolo, given the day counts of the three season slots.
    ''' With bprezzofisso each slot's price counts once if that slot has any day. Otherwise each
    ''' slot's price is multiplied by its day count. Example: counts 2, 0, 1 and prices 10, 15, 20
    ''' give 30 fixed, or 2×10 + 1×20 = 40 otherwise.
    ''' </summary>
    Public Function getPrezzoArticolo(ByVal dataDa As Date, ByVal nBassa As Int16, ByVal nMedia As Int16, ByVal nAlta As Int16, ByVal r As DataRow) As String
        Dim prezzoArt As String
        Dim strFormule As String = ""

        If Not String.IsNullOrEmpty(r("descrizione").ToString) Then 'Formule
            Dim str As String = "Select id,lun,mar,mer,gio,ven,sab,dom from tblFormule where descrizione='" & Replace(r("descrizione").ToString, "'", "''") & "'"
            Dim ds As New DataSet
            If bNotDatasetEof(ds, str, strConn, Nothing) Then
                For i As Int16 = 1 To 7
                    ' Columns 1 to 7 are the day flags lun to dom, so each set flag adds its
                    ' column name to strFormule.
                    If ds.Tables(0).Rows(0)(i) = True Then
                        strFormule &= ds.Tables(0).Columns(i).ColumnName & ","
                    End If
                Next
            End If
        Else ' single
            If r("giorno").ToString <> "0" Then
                ' r(4) is the giorno column of getQueryListinoArticolo's select list.
                strFormule = WeekdayName(CInt(r(4).ToString), True, FirstDayOfWeek.Monday) & ","
            End If
        End If
        If CBool(r("bprezzofisso")) Then    'prezzo fisso
            prezzoArt = CStr(IIf((nBassa > 0), CDbl(r("prezzo1").ToString), 0) _
                   + IIf((nMedia > 0), CDbl(r("prezzo2").ToString), 0) _
                   + IIf((nAlta > 0), CDbl(r("prezzo3").ToString), 0))
        Else
            If strFormule <> "" Then
                strFormule = getStringaSenzaFinale(strFormule, 1)
                prezzoArt = CStr(nBassa * CDbl(r("prezzo1").ToString()) + nMedia * CDbl(r("prezzo2").ToString()) + nAlta * CDbl(r("prezzo3").ToString()))
            Else
                prezzoArt = CStr(IIf((nBassa > 0), nBassa * CDbl(r("prezzo1").ToString()), 0) + IIf((nMedia > 0), nMedia * CDbl(r("prezzo2").ToString()), 0) + IIf((nAlta > 0), nAlta * CDbl(r("prezzo3").ToString()), 0))
            End If
        End If
        Return prezzoArt
    End Function


    ''' <summary>
    ''' Builds the condition for a multi-day range, for at most 7 days from inizio, since a week
    ''' covers every weekday. Each day adds its Monday-based weekday number to the giorno test, and
    ''' its abbreviation to a test on tblFormule's day flags. Example: three days from a Friday give
    ''' giorno 5, 6 and 7.
    ''' </summary>
    Private Function getStrWhereGiorno(ByRef inizio As String, ByRef nGiorni As Int16) As String

        Dim strGiorno As String = "(giorno=0 "
        Dim strdataUgualeInizio As String = getFormatoData(inizio, Nothing)
        Dim strFormule As String = "(idformula=0 "
        Dim strFormule2 As String = ""

        For i As Int16 = 1 To IIf(nGiorni > 7, 7, nGiorni)
            strGiorno = strGiorno & " or giorno=" & Weekday(ConvertiDataOra(strdataUgualeInizio), FirstDayOfWeek.Monday)
            ' The abbreviations from WeekdayName follow the current culture and must equal
            ' tblFormule's column names for this query to work.
            strFormule2 = strFormule2 & WeekdayName(Weekday(ConvertiDataOra(strdataUgualeInizio), FirstDayOfWeek.Monday), True, FirstDayOfWeek.Monday) & "=true or "
            strdataUgualeInizio = DateAdd(DateInterval.Day, 1, ConvertiDataOra(strdataUgualeInizio))
        Next

        ' 4 is the length of the trailing " or ".
        strFormule2 = getStringaSenzaFinale(strFormule2, 4)
        Dim cmdSql As String = "Select id from tblFormule where " & strFormule2
        Dim ds As New DataSet
        If bNotDatasetEof(ds, cmdSql, strConn, Nothing) Then

            For Each r As DataRow In ds.Tables(0).Rows
                strFormule &= " or idformula=" & r(0).ToString
            Next
            ds.Clear()
        End If

        strGiorno &= ")"
        strFormule &= ")"

        ' The result is "(giorno=0 or giorno=…) And (idformula=0 or idformula=…)", so rows with no
        ' day limit and no formula always pass.
        Return strGiorno & " And " & strFormule
    End Function

    ''' <summary>
    ''' Opens the bundle popup beside column nColonna of the grid. X is the grid's screen position
    ''' plus the widths of columns 0 to nColonna. Y is the mouse position, moved up by the popup's
    ''' height when the popup would pass the bottom of the primary screen's working area.
    ''' </summary>
    Public Sub visualizzaPacchetto(ByVal Frm As System.Windows.Forms.Form, ByVal ms As DataGridView, ByVal idlistino As String, ByVal idref As String, ByVal nColonna As Int16)
        Dim nWidth As Int32 = 0
        Dim i As Int32
        With ms
            For i = 0 To nColonna
                nWidth += .Columns(i).Width
            Next
            frmPacchetto.visualizza(idlistino, idref)
            Dim Left As Integer = 0, Top As Integer = 0
            getPosizioneAssolutaOggetto(Frm, ms, Left, Top)
            Left = Frm.PointToScreen(New System.Drawing.Point(Left, Top)).X
            If Windows.Forms.Control.MousePosition.Y + frmPacchetto.Height > Screen.PrimaryScreen.WorkingArea.Height Then
                Top = Windows.Forms.Control.MousePosition.Y - frmPacchetto.Height
            Else
                Top = Windows.Forms.Control.MousePosition.Y
            End If

            frmPacchetto.Location = New System.Drawing.Point(Left + nWidth, Top)
            frmPacchetto.BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Recursive. l and t receive the control's offset within Frm, found by adding each Location up
    ''' the parent chain. Ctrl must lie inside Frm, or the walk reaches a Nothing parent and throws.
    ''' </summary>
    Public Sub getPosizioneAssolutaOggetto(ByVal Frm As System.Windows.Forms.Form, ByVal Ctrl As Windows.Forms.Control, ByRef l As Int32, ByRef t As Int32)
        'Return coordinate assolute dell'oggetto specificato (Ctrl) rispetto al Form (Frm)
        'Continua a partire e sommare le varie coordinate all'indietro attraverso i parent dell'oggetto (Ctrl) fino ad arrivare al form dato

        If Ctrl.Parent Is Frm Then
            l = Ctrl.Location.X
            t = Ctrl.Location.Y
        Else
            getPosizioneAssolutaOggetto(Frm, Ctrl.Parent, l, t)
            l += Ctrl.Location.X
            t += Ctrl.Location.Y
        End If
    End Sub

    Public Function getPosizioneCentraleOggetto(ByVal contenitore As Control, ByVal oggetto As Control) As Point
        Dim pTemp As New Point
        ' The / operator gives a Double that is rounded on assignment. Example: a container of 100
        ' and an object of 31 give 34.5, which becomes 34 under banker's rounding.
        pTemp.X = contenitore.Width / 2 - oggetto.Width / 2
        pTemp.Y = contenitore.Height / 2 - oggetto.Height / 2
        Return pTemp
    End Function

    ''' <summary>
    ''' Toggles the highlight of the current cell. The incoming bSelezionata is overwritten: a cell
    ''' with no font, or one as large as the grid font, is highlighted at 2 points larger, otherwise
    ''' it is restored. Example with a 10-point grid: the first call sets 12 points and returns
    ''' True, the second restores 10 points and returns False.
    ''' </summary>
    Public Function evidenziaCellaSelezionata(ByRef grid As DataGridView, ByVal bSelezionata As Boolean) As Boolean
        'Evidenzia la Cella Selezionata della DataGridView
        With grid
            If Not .CurrentCell.Style.Font Is Nothing Then
                bSelezionata = .CurrentCell.Style.Font.Size.Equals(.Font.Size)
            Else
                bSelezionata = True
            End If
            If bSelezionata Then
                .CurrentCell.Style.Font = New Font(.Font.FontFamily.Name, .Font.Size + 2, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Point)
                .CurrentCell.Style.ForeColor = Color.Red
                .CurrentCell.Style.BackColor = Color.Yellow
            Else
                .CurrentCell.Style.Font = New Font(.Font.FontFamily.Name, .Font.Size, FontStyle.Bold, GraphicsUnit.Point)
                .CurrentCell.Style.ForeColor = grid.ForeColor
                .CurrentCell.Style.BackColor = grid.BackgroundColor
            End If
            Return bSelezionata
        End With
    End Function

    ''' <summary>
    ''' Same toggle as the overload above, for the cell at nRow and nCol instead of the current
    ''' cell.
    ''' </summary>
    Public Function evidenziaCellaSelezionata(ByRef grid As DataGridView, ByVal bSelezionata As Boolean, nRow As Int32, nCol As Int32) As Boolean
        'Evidenzia la Cella Selezionata della DataGridView
        With grid(nCol, nRow)
            If Not .Style.Font Is Nothing Then
                bSelezionata = .Style.Font.Size.Equals(.DataGridView.Font.Size)
            Else
                bSelezionata = True
            End If
            If bSelezionata Then
                .Style.Font = New Font(.DataGridView.Font.FontFamily.Name, .DataGridView.Font.Size + 2, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Point)
                .Style.ForeColor = Color.Red
                .Style.BackColor = Color.Yellow
            Else
                .Style.Font = New Font(.DataGridView.Font.FontFamily.Name, .DataGridView.Font.Size, FontStyle.Bold, GraphicsUnit.Point)
                .Style.ForeColor = .DataGridView.ForeColor
                .Style.BackColor = .DataGridView.BackgroundColor
            End If
            Return bSelezionata
        End With
    End Function

    Public Sub VisualizzaFormAttesa(ByVal tipo As tipoAttesa, Optional ByVal strMessPersonale As String = "")
        frmAttesa.visualizza(tipo, strMessPersonale)
    End Sub

    Public Sub ChiudiFormAttesa()
        frmAttesa.chiudi()
    End Sub

    ''' <summary>
    ''' Forward shows the article grid, only when the category grid is visible, and always enables
    ''' the back button. Backward, only while articles are visible, shows categories again and
    ''' disables and clears the button.
    ''' </summary>
    Public Sub scambiaLabelSelezioneCategorieArticoli(ByVal bAvanti As Boolean, ByRef gridCat As DataGridView, ByRef gridArt As DataGridView, ByRef btnBack As Button)
        If bAvanti Then
            If gridCat.Visible Then
                CambiaStatoVisibilitaGriglieCategorieArticoli(gridCat, gridArt, False, True)
                btnBack.Text = "Scegli un'altra categoria"
                gridArt.BringToFront()
            End If
            btnBack.Enabled = True
        Else

            If gridArt.Visible Then
                CambiaStatoVisibilitaGriglieCategorieArticoli(gridCat, gridArt, True, False)
                btnBack.Enabled = False
                btnBack.Text = ""
                gridCat.BringToFront()
            End If
        End If

    End Sub
    Public Sub CambiaStatoVisibilitaGriglieCategorieArticoli(ByRef gridCat As DataGridView, ByRef gridArt As DataGridView, ByVal cat As Boolean, ByVal art As Boolean)
        gridCat.Visible = cat
        gridArt.Visible = art
    End Sub


    ''' <summary>
    ''' Each call adds one more handler, so calling it twice on the same grid clears the selection
    ''' twice per change.
    ''' </summary>
    Public Sub DisabilitaSelezioneDataGridView(ByRef grid As DataGridView)
        'Disabilitazione selezione riga DataGridView - INIZIO
        AddHandler grid.SelectionChanged, AddressOf DisabilitaSelezioneDataGridViewCode
        'Disabilitazione selezione riga DataGridView - FINE
    End Sub

    Public Sub DisabilitaSelezioneDataGridViewCode(sender As Object, e As EventArgs)
        'Disabilitazione selezione riga DataGridView - INIZIO
        sender.ClearSelection()
        'Disabilitazione selezione riga DataGridView - FINE
    End Sub

    ''' <summary>
    ''' Returns "P" or "B" for the fixed types and "" for VUOTO. For an article, the first letter of
    ''' its stored description is returned, but a non-empty descrizione argument is returned whole.
    ''' No matching row gives "".
    ''' </summary>
    Public Function getLetteraInizialeArticolo(ByVal tipo As tipoAccessori, Optional ByVal descrizione As String = "") As String
        Select Case tipo
            Case tipoAccessori.PASSAGGIO
                Return "P"
            Case tipoAccessori.BAR_CASSA
                Return "B"
            Case tipoAccessori.VUOTO
                Return ""
            Case Else
                If String.IsNullOrEmpty(descrizione) Then
                    If Not bRsEOF("Select descrizione from tblArticoliPrenotazione where idaccessorio=" & tipo & " and nTab=" & nTabSelezionato, True) Then
                        Dim strL As String = Mid(rs2.Fields(0).Value, 1, 1)
                        chiudiConnessione(True)
                        Return strL
                    End If
                Else
                    Return descrizione
                End If
        End Select
        Return ""
    End Function

    Public Function getTipoIngresso(ByVal stato As tipoIngresso) As String
        Select Case stato
            Case tipoIngresso.CASSA : Return "Cassa"
            Case tipoIngresso.IMPRONTA : Return "Impronta"
            Case tipoIngresso.TESSERA : Return "Tessera"
        End Select
        Return String.Empty
    End Function

    Public Sub apriMovimentiCliente(ByVal id As Int32)
        getMovimentiCliente(id, nTabSelezionato)
    End Sub

    ''' <summary>
    ''' Copies the filter inputs into obj. An empty client or "0" becomes 0, which strWhereCliente
    ''' treats as no filter. Both dates lose their time through a short-date round trip.
    ''' </summary>
    Public Sub ControllaFiltriPrenotazione(ByRef obj As FiltriPrenotazione, ByVal idcliente As String, ByVal da As Date, ByVal a As Date, ByVal articolo As String, ByVal bOmaggio As Boolean, ByVal statoPren As Int16, ByVal tipoPagam As Int16, ByVal tempo As Int16, ByVal tipoPren As Int16)
        obj.codCliente = 0
        If idcliente <> "" And idcliente <> "0" Then obj.codCliente = CInt(idcliente)
        obj.dataDa = CDate(da.ToShortDateString)
        obj.dataA = CDate(a.ToShortDateString)
        obj.strArticolo = ""
        If articolo <> "" Then obj.strArticolo = articolo
        obj.bOmaggio = bOmaggio
        obj.nMov = statoPren
        obj.nPagam = tipoPagam
        obj.nTempo = tempo
        obj.nTipoPren = tipoPren
    End Sub

    ''' <summary>
    ''' Joins the non-empty helper conditions, the first with WHERE and the rest with AND.
    ''' strWhereData never returns "", so the result always has a WHERE, and the " AND " clauses
    ''' added here and in getQueryPrenotazioniFiltrata always follow one.
    ''' </summary>
    Public Function getStrWhereFiltriPrenotazione(ByVal obj As FiltriPrenotazione) As String
        Dim strWhere As String = ""
        Dim bWhere As Boolean = False
        Dim strWhereArticolo As String = ""
        Dim strTemp As String = ""
        'per ogni struttura bisogna valutare se inserirla nel where e nel caso, mettere l'and o meno
        strTemp = strWhereMovimento(obj.nMov, "tblPrenotazioni")
        If strTemp <> "" Then
            strWhere &= "WHERE " & strTemp
            bWhere = True
        End If

        strTemp = strWherePagamento(obj.nPagam, "tblPrenotazioni")
        If strTemp <> "" Then
            If bWhere Then
                strTemp = " AND " & strTemp
            Else
                strTemp = " WHERE " & strTemp
                bWhere = True
            End If
            strWhere &= strTemp
        End If

        strTemp = strWhereCliente(obj.codCliente, "tblPrenotazioni")
        If strTemp <> "" Then
            If bWhere Then
                strTemp = " AND " & strTemp
            Else
                strTemp = " WHERE " & strTemp
                bWhere = True
            End If
            strWhere &= strTemp
        End If

        strTemp = strWhereTempo(obj.nTempo, "tblPrenotazioni")
        If strTemp <> "" Then
            If bWhere Then
                strTemp = " AND " & strTemp
            Else
                strTemp = " WHERE " & strTemp
                bWhere = True
            End If
            strWhere &= strTemp
        End If
        strTemp = strWhereData(obj.dataDa, obj.dataA, "tblPrenotazioni")
        If strTemp <> "" Then
            If bWhere Then
                strTemp = " AND " & strTemp
            Else
                strTemp = " WHERE " & strTemp
                bWhere = True
            End If
            strWhere &= strTemp
        End If

        strTemp = strWhereTipoPrenotazione(obj.nTipoPren, "tblPrenotazioni")
        If strTemp <> "" Then
            If bWhere Then
                strTemp = " AND " & strTemp
            Else
                strTemp = " WHERE " & strTemp
                bWhere = True
            End If
            strWhere &= strTemp
        End If

        ' Keeps only bookings that have an article whose description contains the text, or priced
        ' 0 for bOmaggio, or both when both are set.
        If obj.strArticolo <> "" Or obj.bOmaggio Then
            strWhere &= " AND queryPrenotazioniSconti.tblPrenotazioni.idpren IN (SELECT idpren FROM tblPrenotazioniArticoli WHERE "
            If obj.strArticolo <> "" Then
                strWhereArticolo = " InStr(1,tblPrenotazioniArticoli.descrizione,'" & Replace(obj.strArticolo, "'", "''") & "')<>0"
            End If
            If obj.bOmaggio Then
                If strWhereArticolo <> "" Then strWhereArticolo &= " AND "
                strWhereArticolo &= " prezzo=0"
            End If
            strWhere &= strWhereArticolo & ")"
        End If

        Return strWhere
    End Function

    ''' <summary>
    ''' Builds the filtered booking list, adding the client name through the inner join when
    ''' bNomeCliente is set. DISTINCT folds the repeated rows the LEFT JOIN to tblAcconti makes for
    ''' a booking with several payments.
    ''' </summary>
    Public Function getQueryPrenotazioniFiltrata(ByVal obj As FiltriPrenotazione, Optional ByVal bNomeCliente As Boolean = False) As String
        Dim strQuery As String = ""
        Dim strAggiunta As String = ""
        If bNomeCliente Then
            strAggiunta = "SELECT DISTINCT queryPrenotazioniSconti.tblPrenotazioni.idpren, queryPrenotazioniSconti.cod_cli, " _
                        & "queryPrenotazioniSconti.note, queryPrenotazioniSconti.dal, queryPrenotazioniSconti.al, " _
                        & "queryPrenotazioniSconti.dataprenotazione, queryPrenotazioniSconti.totale, " _
                        & "queryPrenotazioniSconti.saldato,  queryPrenotazioniSconti.sconto, " _
                        & "queryPrenotazioniSconti.ricarico, queryPrenotazioniSconti.pagato, " _
                        & "tblClienti.nome + ' ' + tblClienti.cognome as Nominativo " _
                        & "FROM (queryPrenotazioniSconti " _
                        & "LEFT JOIN tblAcconti " _
                        & "ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren) " _
                        & "INNER JOIN tblClienti " _
                        & "ON queryPrenotazioniSconti.cod_cli = tblClienti.cod_cli "
        Else
            strAggiunta = "SELECT DISTINCT queryPrenotazioniSconti.tblPrenotazioni.idpren, queryPrenotazioniSconti.cod_cli, " _
                        & "queryPrenotazioniSconti.note, queryPrenotazioniSconti.dal, queryPrenotazioniSconti.al, " _
                        & "queryPrenotazioniSconti.dataprenotazione, queryPrenotazioniSconti.totale, " _
                        & "queryPrenotazioniSconti.saldato,  queryPrenotazioniSconti.sconto, " _
                        & "queryPrenotazioniSconti.ricarico, queryPrenotazioniSconti.pagato " _
                        & "FROM queryPrenotazioniSconti " _
                        & "LEFT JOIN tblAcconti " _
                        & "ON queryPrenotazioniSconti.tblPrenotazioni.idpren = tblAcconti.idpren "
        End If


        strQuery &= strAggiunta & getStrWhereFiltriPrenotazione(obj)

        strAggiunta = " AND tblPrenotazioni.nTab=" & nTabSelezionato & " ORDER BY queryPrenotazioniSconti.tblPrenotazioni.idpren"

        strQuery &= strAggiunta
        Return strQuery

    End Function

    ''' <summary>
    ''' Unknown values give "(non definito)", so a missing enum case shows up in the combo instead
    ''' of an empty string.
    ''' </summary>
    Public Function getTipoAzzeramentoIngressi(ByVal indice As TipoAzzeramentoIngressi) As String
        Select Case indice
            Case TipoAzzeramentoIngressi.NESSUNO : Return ""
            Case TipoAzzeramentoIngressi.GIORNO : Return "Giorno"
            Case TipoAzzeramentoIngressi.SETTIMANA : Return "Settimana"
            Case TipoAzzeramentoIngressi.MESE : Return "Mese"
            Case TipoAzzeramentoIngressi.BIMESTRE : Return "Bimestre"
            Case TipoAzzeramentoIngressi.TRIMESTRE : Return "Trimestre"
            Case TipoAzzeramentoIngressi.QUADRIMESTRE : Return "Quadrimestre"
            Case TipoAzzeramentoIngressi.SEMESTRE : Return "Semestre"
            Case TipoAzzeramentoIngressi.ANNO : Return "Anno"
        End Select
        Return "(non definito)"
    End Function

    Public Function getTipoPeriodoPrenotazione(ByVal indice As periodoPrenotazione) As String
        Select Case indice
            Case periodoPrenotazione.GIORNALIERO : Return "Giornaliero"
            Case periodoPrenotazione.SETTIMANALE : Return "Settimanale"
            Case periodoPrenotazione.MENSILE : Return "Mensile"
            Case periodoPrenotazione.STAGIONE_IN_CORSO : Return "Stagione in corso"
            Case periodoPrenotazione.INTERA_STAGIONE : Return "Intera stagione"
            Case periodoPrenotazione.ALTRO_PERIODO : Return "Altro periodo"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Places day/month periods on the right years. A start still in the future moves back one
    ''' year. Otherwise, a start after the end, as for a November to February period, moves the end
    ''' on one year. Only one of the two changes happens per call.
    ''' </summary>
    Public Sub setDateAnniDifferenti(ByRef d1 As Date, ByRef d2 As Date)
        If Date.Now < d1 Then
            d1 = d1.AddYears(-1)
        ElseIf d1 > d2 Then
            d2 = d2.AddYears(1)
        End If
    End Sub

    Public Sub ChekkaDGV(ByRef dgv As DataGridView, ByVal nColCheck As Int32, ByVal bCheck As Boolean)
        For Each r As DataGridViewRow In dgv.Rows
            r.Cells(nColCheck).Value = bCheck
        Next
    End Sub

    ''' <summary>
    ''' A non-numeric answer from the dialog is returned as "0".
    ''' </summary>
    Public Function CambiaQuantita(ByVal qPrecedente As String) As String
        'Use - in mdlPrenotazioniArticoli e tutto ciò che invoca dgv con nome fpQuant

        Dim q As String = qPrecedente
        q = frmSceltaOrario.visualizzaXQuantita(q)
        If IsNumeric(q) Then Return q
        Return "0"
    End Function

    Public Sub posizionaBtnSuGriglia(ByRef grid As DataGridView, ByRef btn As Button, ByVal nR As Int32, ByVal nC As Int32)
        With btn
            ' The button is right-aligned in the cell and takes its height. A cell out of view
            ' gives an empty rectangle, which puts the button off the left edge with zero height.
            Dim r As Rectangle = grid.GetCellDisplayRectangle(nC, nR, False)
            .Location = New Point(r.Location.X + r.Width - .Width, r.Location.Y)
            .Size = New Size(.Width, r.Height)
            .Visible = True
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Adds to the caller's strings without clearing them. Only nodes below the top level are
    ''' tested; each with a Tag adds its text with " + " and its Name as a "-name;" token, the same
    ''' format as the id lists elsewhere.
    ''' </summary>
    Public Sub getDescrizioneIDNodiSelezionati(ByRef tree As clsTreeCategorie, ByRef strDescr As String, ByRef strID As String)
        Dim nodes As TreeNodeCollection = tree.Nodes

        For Each node As TreeNode In nodes
            getDescrizioneIDNodiSelezionatiRicorsiva(node, strDescr, strID)
        Next
    End Sub

    Public Sub getDescrizioneIDNodiSelezionatiRicorsiva(treeNode As TreeNode, ByRef strDescr As String, ByRef strID As String)
        ' Scorre tutti i nodi figli del Selected nodes che è cheakkato.
        For Each tn As TreeNode In treeNode.Nodes
            If tn.Tag IsNot Nothing Then
                strDescr &= tn.Text & " + "
                strID &= "-" & tn.Name & ";"
            End If
            ' Applica la ricorsione sfruttando il nodo tn (ogni nodo può diventare un nodo parent)
            getDescrizioneIDNodiSelezionatiRicorsiva(tn, strDescr, strID)
        Next

    End Sub

    ''' <summary>
    ''' True when the nColOccupanti cell does not hold a number, including when it is empty.
    ''' </summary>
    Public Function isArticoloOmaggioGriglia(ByRef ms As DataGridView, ByVal nR As Int32)
        If IsNumeric(ms(nColOccupanti, nR).Value) Then Return False
        Return True

    End Function

    ''' <summary>
    ''' The row Tag carries the client code and cell 0 the name; a client already in gridA is not
    ''' added again.
    ''' </summary>
    Public Function SpostaOccupanteSelezionato(ByRef r As DataGridViewRow, ByRef gridA As DataGridView) As Boolean
        If Not isPresenteClienteOccupante(gridA, r.Tag) Then
            AggiungiRigaClienteOccupante(gridA, r.Tag, r.Cells(0).Value)
            Return True
        End If
        Return False
    End Function

    Public Sub SpostaOccupanti(ByRef gridDa As DataGridView, ByRef gridA As DataGridView)
        With gridA
            For Each r As DataGridViewRow In gridDa.Rows
                SpostaOccupanteSelezionato(r, gridA)
            Next
            ' The source grid is cleared even when some rows were not moved because they were
            ' duplicates.
            gridDa.Rows.Clear()
        End With

    End Sub

    Public Function isPresenteClienteOccupante(ByRef grid As DataGridView, ByVal cod As String) As Boolean
        For Each r As DataGridViewRow In grid.Rows
            ' Every row must have a Tag, or ToString throws; AggiungiRigaClienteOccupante always
            ' sets one.
            If r.Tag.ToString = cod Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub AggiungiRigaClienteOccupante(ByRef grid As DataGridView, ByVal cod As String, ByVal nome As String)
        With grid
            Dim idRif As Int32 = .Rows.Add()
            .Rows(idRif).Cells(0).Value = nome
            .Rows(idRif).Tag = cod
        End With
    End Sub

    Public Function isFormAperto(ByVal nomeForm As String) As Boolean
        For Each frmTemp As Form In Application.OpenForms
            If frmTemp.Name = nomeForm Then Return True

        Next
        Return False
    End Function

    ''' <summary>
    ''' Sizes the grid to the list, then copies headers, widths and every subitem. Each item needs
    ''' as many subitems as there are columns, or SubItems(k) throws.
    ''' </summary>
    Public Sub CopiaListViewInDataGridView(ByRef lst As ListView, ByRef dgv As DataGridView)
        With dgv
            .RowCount = lst.Items.Count
            .ColumnCount = lst.Columns.Count
            For i As Int32 = 0 To lst.Columns.Count - 1
                .Columns(i).HeaderText = lst.Columns(i).Text
                .Columns(i).Width = lst.Columns(i).Width
            Next
            For i As Int32 = 0 To lst.Items.Count - 1
                .Item(0, i).Value = lst.Items(i).Text
                For k As Int32 = 0 To lst.Columns.Count - 1
                    .Item(k, i).Value = lst.Items(i).SubItems(k).Text
                Next
            Next
        End With

    End Sub

    Public Sub inizializzaAlloggiati()
        inizializzaQueryAlloggiati()
    End Sub

    Public Sub stampaReportRicevuta(ByRef strTitolo As String, ByRef id As Int32, ByRef tipo As Int16)
        ' Types 0 to 3 are shifted by 10 before printing. Because tipo is ByRef, the caller's
        ' value changes too; example: 2 becomes 12. Other values pass unchanged.
        Select Case tipo
            Case 0 : tipo += 10
            Case 1 : tipo += 10
            Case 2 : tipo += 10
            Case 3 : tipo += 10
            Case Else
        End Select

        getStampaRicevuta(strTitolo, id, tipo, nTabSelezionato, strTabSelezionato)
    End Sub


    Public Sub VisualizzaMessaggioErrore(ByVal errore As String)
        MessageBox.Show("Impossibile eseguire l'operazione richiesta!" & vbNewLine & "Errore: " & errore, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub CollegamentoAdoX(ByVal bCrea As Boolean, Optional ByVal bForza As Boolean = False)

    End Sub

    ''' <summary>
    ''' Starts an optional module only when objInstallazioni says it is installed, and warns
    ''' otherwise. For the two external programs a missing executable does nothing and shows no
    ''' message, because bEseguito is already True.
    ''' </summary>
    Public Sub AvviaGestione(ByVal gestione As EnumInstallazioni)
        Dim bEseguito As Boolean = False
        Select Case gestione
            Case EnumInstallazioni.ATTIVITA
                bEseguito = objInstallazioni.ATTIVITA
                If objInstallazioni.ATTIVITA Then frmMain.AvviaForm(frmMainAttività.Name)
            Case EnumInstallazioni.ALLOGGIATI
                bEseguito = objInstallazioni.ALLOGGIATI

                If objInstallazioni.ALLOGGIATI Then
                    frmElencoAlloggiati.Show()
                End If
            Case EnumInstallazioni.IMPRONTE
                bEseguito = objInstallazioni.IMPRONTE

                If bEseguito Then
                    If FileExists(Application.StartupPath & "\" & "Gestione Impronte.exe") Then
                        RunFile("Gestione Impronte.exe", Application.StartupPath, ProcessWindowStyle.Normal, nTabSelezionato)
                    End If
                End If
            Case EnumInstallazioni.SOFTCARD
                bEseguito = objInstallazioni.SOFTCARD

                If bEseguito Then
                    If FileExists(getPathSoftCard()) Then
                        RunFile("Softcard.exe", GetPercorsoFile(getPathSoftCard(), False), ProcessWindowStyle.Normal, "")
                    End If
                End If
        End Select
        If Not bEseguito Then MessageBox.Show("Modulo non installato o non previsto dalla licenza", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' An id of "0" or a missing photo file shows the placeholder icon. A photo found on disk is
    ''' copied into a new Bitmap, so the file is not kept locked.
    ''' </summary>
    Public Sub CaricaFotoCliente(ByVal id As String, ByRef img As PictureBox)
        If id <> "0" Then
            Dim strFoto As String = getCampoDaRs("tblClienti", "cod_cli=" & id, "foto", Nothing, Nothing)
            If FileExists(objConnessioni.pathFotoClienti & strFoto) Then
                Using imgFile As Image = Image.FromFile(objConnessioni.pathFotoClienti & strFoto)
                    img.BackgroundImage = New Bitmap(imgFile)
                End Using
            Else
                img.BackgroundImage = getIconaNoImmagine()
            End If
        Else
            img.BackgroundImage = getIconaNoImmagine()
        End If
    End Sub

    ''' <summary>
    ''' Items are added in enum order from GIORNALIERO to ALTRO_PERIODO. PrenotaInPeriodoSel assigns
    ''' enum values to SelectedIndex, so those values must start at 0 and have no gaps.
    ''' </summary>
    Public Sub CaricaComboPeriodo(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            For i As periodoPrenotazione = periodoPrenotazione.GIORNALIERO To periodoPrenotazione.ALTRO_PERIODO
                .Items.Add(getTipoPeriodoPrenotazione(i))
            Next
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for the reset types: the item index equals the enum value only while
    ''' TipoAzzeramentoIngressi starts at 0 and has no gaps.
    ''' </summary>
    Public Sub CaricaComboAzzeramentoIngressi(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            For i As TipoAzzeramentoIngressi = TipoAzzeramentoIngressi.NESSUNO To TipoAzzeramentoIngressi.ANNO
                .Items.Add(getTipoAzzeramentoIngressi(i))
            Next
            .SelectedIndex = 0
        End With
    End Sub
End Module
