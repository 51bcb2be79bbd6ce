Imports System.Data.OleDb
Imports System.IO
Imports System.Globalization
Imports fgen
Module mdlGenericFunction
    ''' <summary>
    ''' Selects the conversion FormattaPersonale applies. FormattaPersonale takes a Short, so these
    ''' members are matched by their numeric values 0 to 3.
    ''' </summary>
    Public Enum tipoFormat
        DATACOMPLETA_TO_DATARIDOTTA
        DATACOMPLETA_TO_DATAINVERSA
        DATARIDOTTA_TO_DATAINVERSA
        STRINGA_TO_DATARIDOTTA
    End Enum
    Public Const FILTRO_IMMAGINI As String = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
    ''' <summary>
    ''' The extensions are joined with their leading dots, so splitting on "." gives an empty first
    ''' element followed by the bare extensions. CaricaAnteprimaFileInListView depends on that empty
    ''' first slot.
    ''' </summary>
    Public Const IMMAGINI_SUPPORTATE As String = ".bmp.wmf.emf.jpeg.jpg.gif"
    ''' <summary>
    ''' Connection string read by apriConn, apriConnessione, bConnessioneOK and the dataset helpers.
    ''' It must be assigned before any of them runs.
    ''' </summary>
    Public strConn As String
    ''' <summary>
    ''' Shared connection. apriConnessione opens rs or rs2 on it, and chiudiConnessione closes it
    ''' together with rs.
    ''' </summary>
    Public cn As New ADODB.Connection
    Public rs As New ADODB.Recordset
    ''' <summary>
    ''' Second shared recordset, selected by bRs2 = True. It lets a caller keep one query open in rs
    ''' while running another.
    ''' </summary>
    Public rs2 As New ADODB.Recordset
    ''' <summary>
    ''' Starts as "." until InizializzaSeparatoreOrario reads the real separator from the current
    ''' time format. ConvertiDataOra, FormattaInOreMinuti and CalcolaPrezzoTariffaAllOra all split
    ''' or rebuild times with it.
    ''' </summary>
    Public SEPARATORE_ORARIO As String = "."
    ''' <summary>
    ''' Busy-waits by polling Now and calling DoEvents on every pass, so the form keeps repainting
    ''' and handling input while it waits. A zero or negative HowLong returns at once. HowLong = 2
    ''' keeps looping until the clock passes the start time plus two seconds.
    ''' </summary>
    Public Sub Delay(ByRef HowLong As Integer)
        'ritorna dopo l'intervallo di tempo 
        Dim Inizio As Date, Adesso As Date
        Inizio = Now
        Adesso = Now
        Adesso = Adesso.AddSeconds(HowLong)
        While Adesso > Inizio
            Application.DoEvents()
            Inizio = Now
        End While
    End Sub

    Public Function FileExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.FileExists(FileName)
    End Function

    Public Function DirectoryExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.DirectoryExists(FileName)
    End Function

    ''' <summary>
    ''' KeyPress-style filter where True means the key is consumed, and ValAscii is then set to 0.
    ''' Backspace (8) on a one-character text replaces the text with 1 when defZero is Nothing,
    ''' otherwise with 0, so the field never becomes empty. Backspace on longer text is let through
    ''' (False). Any other non-digit key is blocked.
    ''' </summary>
    Public Function NotNumeric(ByRef ValAscii As Short, ByRef txt As Object, Optional defZero As Object = vbNullString) As Boolean
        If ValAscii = 8 Then
            If Len(txt.Text) = 1 Then
                ValAscii = 0
                If IsNothing(defZero) Then
                    txt.Text = 1
                Else
                    txt.Text = 0
                End If
                Return True
            End If
        ElseIf ValAscii < 48 Or ValAscii > 57 Then
            ValAscii = 0
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shifts ASCII a-z (97 to 122) to upper case by subtracting 32, so 97 ('a') becomes 65 ('A').
    ''' Every other code, accented letters included, is returned unchanged.
    ''' </summary>
    Public Function Upper(ByVal KeyAscii As Short) As Short
        If KeyAscii > 96 And KeyAscii < 123 Then KeyAscii = KeyAscii - 32
        Return KeyAscii
    End Function

    ''' <summary>
    ''' A Nothing, empty or whitespace-only string becomes "0". Any other value is returned as
    ''' passed, untrimmed.
    ''' </summary>
    Public Function VuotoNumero(ByVal x As String) As String
        Return IIf(String.IsNullOrEmpty(Trim(x)), 0, x)
    End Function
    ''' <summary>
    ''' Drops the last nCaratteri characters, so "12345" with 2 gives "123". A count larger than the
    ''' length makes the Substring length negative, which Substring rejects with an exception.
    ''' </summary>
    Public Function getStringaSenzaFinale(testo As String, nCaratteri As Short) As String
        If (String.IsNullOrEmpty(testo)) Then Return String.Empty
        Return testo.Substring(0, Len(testo) - nCaratteri)
    End Function
    ''' <summary>
    ''' Both strings go through ConvertiDataOra, so either time separator is accepted. Equal dates
    ''' pass. When the start is later, False is returned, and a message box is shown only if
    ''' msgErrore is not Nothing.
    ''' </summary>
    Public Function verificaDate(ByVal x As String, ByVal y As String, Optional msgErrore As Object = vbNullString) As Boolean
        'x = data iniziale, y = data finale
        Dim dataDal As Date = ConvertiDataOra(x)
        Dim dataAl As Date = ConvertiDataOra(y)
        If Not (dataDal > dataAl) Then Return True
        If (Not IsNothing(msgErrore)) Then MessageBox.Show("La data finale inserita è precedente alla data iniziale!", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Return False

    End Function
    Public Sub MostraMsgPrivilegi()
        MessageBox.Show("Non si dispone dei privilegi necessari per accedere alla funzione!", "ACCESSO NEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' An ADODB field is first unwrapped through Nullo so that DBNull becomes "". VuotoNumero then
    ''' turns blanks into 0. FormatNumber gives two decimals with the current culture's separators,
    ''' so an empty field prints as zero with two decimals.
    ''' </summary>
    Public Function FormattaInEuro(ByVal valore As Object) As String
        If TypeOf valore Is ADODB.Field Then valore = Nullo(valore)
        valore = VuotoNumero(valore)
        Return FormatNumber(CStr(valore), 2)
    End Function

    ''' <summary>
    ''' Parses with the current culture and prints day-first. Passing any inverso value switches the
    ''' output to month-first.
    ''' </summary>
    Public Function getFormatoData(ByVal x As Object, Optional ByVal inverso As Object = Nothing) As String
        Return IIf(IsNothing(inverso), Format(Date.Parse(x), "dd/MM/yyyy"), Format(Date.Parse(x), "MM/dd/yyyy"))
    End Function

    ''' <summary>
    ''' A DBNull value gives "". Any other value is converted to String by the assignment.
    ''' </summary>
    Public Function Nullo(ByVal campo As ADODB.Field) As String
        If IsDBNull(campo.Value) Then
            Nullo = ""
        Else
            Nullo = campo.Value
        End If
    End Function
    Public Function Vuoto(ByVal testo As String) As String
        Return IIf(String.IsNullOrEmpty(testo), String.Empty, testo)
    End Function

    ''' <summary>
    ''' Only text is added, with no id kept. Rows whose strCampo is DBNull are skipped. When
    ''' strCampo2 is given, the two values are joined with a single space.
    ''' </summary>
    Public Sub VisualizzaInCombo(ByRef objCombo As ComboBox, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing)
        'carica il combo con i dati del recordset
        objCombo.Items.Clear()
        Dim ds As New DataSet
        If bNotDatasetEof(ds, strQuery, strConn) Then
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                With ds.Tables(0).Rows(i)
                    If Not IsDBNull(.Item(strCampo)) Then
                        If Not IsNothing(strCampo2) Then
                            objCombo.Items.Add(.Item(strCampo).ToString() & Space(1) & .Item(strCampo2).ToString())
                        Else
                            objCombo.Items.Add(.Item(strCampo).ToString())
                        End If
                    End If
                End With
            Next
            ds.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Fills cmb with the first column of the rows of sql (values bound to @p0, @p1, …) as item data
    ''' and the second as text.
    ''' </summary>
    Public Sub CaricaComboDaQuery(ByVal cmb As clsMyCombo, ByVal sql As String, ByVal ParamArray valori() As Object)
        ' Items.Add returns the index of the new entry, and that index addresses ItemData, so each
        ' first-column value is stored beside its own text.
        cmb.Items.Clear()
        For Each r As DataRow In EseguiQueryParametri(sql, valori).Rows
            cmb.ItemData(cmb.Items.Add(r(1).ToString)) = r(0).ToString
        Next
    End Sub

    ''' <summary>
    ''' The first column of strQuery must be the id, because ItemData receives rigaDS.Item(0)
    ''' whatever strCampo names. The optional placeholder goes in at index 0 with id 0, so query
    ''' rows follow it.
    ''' </summary>
    Public Sub VisualizzaInCombo(ByRef objCombo As clsMyCombo, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing, Optional strPrimoElementoZero As String = "")
        'carica il TEXT combo con i dati del recordset
        Dim numOggetto As Long = 0
        objCombo.Items.Clear()
        If Not String.IsNullOrEmpty(strPrimoElementoZero) Then
            objCombo.Items.Add(strPrimoElementoZero)
            objCombo.ItemData(0) = 0
        End If
        Dim ds As New DataSet
        If bNotDatasetEof(ds, strQuery, strConn) Then
            For Each rigaDS As DataRow In ds.Tables(0).Rows
                ' DBNull.ToString returns an empty string, so both null and empty values of
                ' strCampo are skipped.
                If Not String.IsNullOrEmpty(rigaDS.Item(strCampo).ToString()) Then
                    If Not IsNothing(strCampo2) Then
                        numOggetto = (objCombo.Items.Add(rigaDS.Item(strCampo).ToString() & Space(1) & rigaDS.Item(strCampo2).ToString()))
                    Else
                        numOggetto = (objCombo.Items.Add(rigaDS.Item(strCampo).ToString()))
                    End If
                    objCombo.ItemData(numOggetto) = rigaDS.Item(0).ToString() 'salvo l'id (il valore del combobox!)
                    ' Tag is overwritten on every row, so after the loop it holds the id of the
                    ' last row added.
                    objCombo.Tag = rigaDS.Item(0).ToString()
                End If
            Next
            ds.Clear()
        End If
    End Sub
    
    ''' <summary>
    ''' cn is replaced only when it is Nothing or was built for a different connection string. The
    ''' new object gets a 20-second timeout and read/write mode. The "Password non valida." error
    ''' ends the whole application after the message. Any other error is only shown, and cn stays
    ''' closed.
    ''' </summary>
    Public Sub apriConn()
        'apro la connessione al db
        If (cn Is Nothing OrElse cn.ConnectionString <> strConn) Then
            cn = New ADODB.ConnectionClass
            cn.ConnectionTimeout = 20
            cn.Mode = ADODB.ConnectModeEnum.adModeReadWrite
        End If
        Try
            cn.Open(strConn)
        Catch e As Exception
            If e.Message = "Password non valida." Then
                MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbCrLf & _
                "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            Else
                MessageBox.Show(e.Message)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Closes only an open connection, so it can be called again after the connection is already
    ''' closed.
    ''' </summary>
    Public Sub chiudiConn()
        'chiudo la connessione al database 
        If Not IsNothing(cn) Then
            If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
        End If
    End Sub
    
    ''' <summary>
    ''' Makes sure cn is open, then opens sql into rs (default) or rs2 as a keyset cursor with
    ''' optimistic locking, so the caller can move through and edit the rows. A recordset left open
    ''' by an earlier query is closed first.
    ''' </summary>
    Public Sub apriConnessione(ByVal sql As String, Optional ByVal bRs2 As Boolean = False)
        'apro la connessione al db
        If Not IsNothing(cn) Then
            If cn.State = ADODB.ObjectStateEnum.adStateClosed Then
                Try
                    cn.Open(strConn)
                Catch e As Exception
                    If e.Message = "Password non valida." Then
                        MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbCrLf & _
                        "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End
                    Else
                        MessageBox.Show(e.Message)
                    End If
                End Try
            End If
        Else
            apriConn()
        End If
        If Not bRs2 Then
            ' The single-line If puts both calls under the condition. The connection is rebuilt
            ' only when the Data source parts of the two strings differ.
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then chiudiConn() : apriConn()
            If Not IsNothing(rs) Then
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                    rs.Close()
                End If
            End If
            If IsNothing(rs) Then rs = New ADODB.Recordset
            Try
                ' If Open fails on the reused object, one retry is made on a fresh Recordset. A
                ' second failure reaches the caller.
                rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Catch e As Exception
                rs = New ADODB.Recordset
                rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End Try
        Else
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then chiudiConn() : apriConn()
            If IsNothing(rs2) Then
                rs2 = New ADODB.Recordset
            ElseIf rs2.State = ADODB.ObjectStateEnum.adStateOpen Then
                rs2.Close()
            End If
            Try
                rs2.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Catch e As Exception
                rs2 = New ADODB.Recordset
                rs2.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End Try
        End If
    End Sub
    
    ''' <summary>
    ''' The default closes rs and then cn. With bRs2 only rs2 is closed and cn stays open, so the rs
    ''' query can continue. A failure while closing resets the variable, and the next
    ''' apriConnessione then starts from a new object.
    ''' </summary>
    Public Sub chiudiConnessione(Optional ByVal bRs2 As Boolean = False)
        'chiudo la connessione al database 
        If Not bRs2 Then
            Try
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                    rs.Close()
                End If
            Catch e As Exception
                rs = Nothing
            End Try
            Try
                If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
            Catch e As Exception
                cn = New ADODB.Connection
            End Try
        Else
            Try
                If rs2.State = ADODB.ObjectStateEnum.adStateOpen Then
                    rs2.Close()
                End If
            Catch e As Exception
                rs2 = Nothing
            End Try
        End If
    End Sub
    
    ''' <summary>
    ''' Delegates to EseguiQueryDataset with False and the shared strConn.
    ''' </summary>
    Public Sub eseguiQuery(ByVal sql As String)
        EseguiQueryDataset(sql, False, strConn)
    End Sub
    
    ''' <summary>
    ''' When the query returns no rows, the recordset (and for rs the connection too) is closed and
    ''' True is returned. When rows exist, everything stays open on the first record for the caller
    ''' to read. The caller must then call chiudiConnessione with the same bRs2 value.
    ''' </summary>
    Public Function bRsEOF(ByVal sql As String, Optional ByVal bRs2 As Boolean = False) As Boolean
        If Not bRs2 Then
            apriConnessione(sql)
            If rs.EOF Then
                chiudiConnessione()
                Return True
            Else
                Return False
            End If
        Else
            apriConnessione(sql, True)
            If rs2.EOF Then
                chiudiConnessione(True)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Converts the elapsed time to minutes and charges the hourly price per minute. With separator
    ''' "." the inputs "1.30" and "12" give 1*60+30 = 90 minutes, a per-minute rate of 12/60 = 0.2,
    ''' and 90*0.2 = 18, formatted with two decimals. The intermediates are held in strings and
    ''' parsed back with CDbl under the current culture. A time without the separator has no index 1
    ''' after Split and throws.
    ''' </summary>
    Public Function CalcolaPrezzoTariffaAllOra(tempoTrascorso As String, prezzoOra As String) As Object
        'tempoTrascorso è nel formato N.NN e prezzo orario è nel formato NN.NN Euro
        'restituisce il prezzo all'ora formattato in Euro
        Dim tempo As String = (Val(Split(tempoTrascorso, SEPARATORE_ORARIO)(0)) * 60) + Val(Split(tempoTrascorso, SEPARATORE_ORARIO)(1))
        Dim p As String = CDbl(prezzoOra) / 60
        Dim tot As String = CDbl(tempo) * CDbl(p)
        Return FormattaInEuro(tot)
    End Function
    ''' <summary>
    ''' A string shorter than three characters is read as hours only, so "14" becomes "14" +
    ''' separator + "00" before parsing. ShortTime is used unless bSecondi is passed, and then
    ''' LongTime adds the seconds.
    ''' </summary>
    Public Function FormattaInOreMinuti(ByVal orario As String, Optional ByVal bSecondi As Object = Nothing) As String
        If String.IsNullOrEmpty(orario) Then Return String.Empty
        If Len(orario) < 3 Then orario &= SEPARATORE_ORARIO & "00"
        If IsNothing(bSecondi) Then
            Return FormatDateTime(ConvertiDataOra(orario), DateFormat.ShortTime)
        Else
            Return FormatDateTime(ConvertiDataOra(orario), DateFormat.LongTime)
        End If
    End Function
    ''' <summary>
    ''' Price-field key filter. The dot (46) is turned into a comma (44). Digits, the comma and
    ''' backspace pass, and every other key is cancelled by setting it to 0.
    ''' </summary>
    Public Sub ControllaInserimentoEuro(ByRef KeyAscii As Short, ByRef obj As Object)
        If (KeyAscii = 46) Then
            KeyAscii = 44
        ElseIf KeyAscii < 48 Or KeyAscii > 57 Then
            If Not KeyAscii = Asc(",") And Not KeyAscii = 8 Then 'tasto BACK 
                KeyAscii = 0
                Exit Sub
            End If
        End If
        ' Once the text already has a comma or dot, another separator is refused. A dot converted
        ' to a comma above is caught here as well.
        If InStr(1, obj.Text, ",", CompareMethod.Text) <> 0 Or InStr(1, obj.Text, ".", CompareMethod.Text) <> 0 Then
            If (KeyAscii = Asc(",") Or KeyAscii = Asc(".")) Then
                KeyAscii = 0
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty text returns False with no message. A comma at the start or end is rejected with a
    ''' message. Otherwise the text is rewritten through FormattaInEuro with two decimals and True
    ''' is returned.
    ''' </summary>
    Public Function ControllaEuroInserito(ByRef obj As Object) As Boolean
        If obj.Text <> "" Then
            If Left(obj.Text, 1) = "," Or Right(obj.Text, 1) = "," Then
                MessageBox.Show("Inserire correttamente un prezzo in Euro")
                Return False
            End If
            obj.Text = FormattaInEuro(obj.Text)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds the query by joining the three strings as they are, so condizione must already be
    ''' valid SQL with its string values quoted. It returns column 0 of the first row, or
    ''' String.Empty when there are no rows. With bConcatena it also appends column 1 after a space,
    ''' so campoVoluto must then list two fields.
    ''' </summary>
    Public Function getCampoDaRs(tbl As String, condizione As String, campoVoluto As String, Optional bConcatena As Object = Nothing, Optional strConnessione As Object = Nothing) As String
        Dim ds As New DataSet
        Dim tmpStrConn As String = IIf(IsNothing(strConnessione), strConn, strConnessione)
        Dim strRet As String = "Select " & campoVoluto & " from " & tbl & " where " & condizione
        Dim stringa As String = String.Empty
        If bNotDatasetEof(ds, strRet, tmpStrConn) Then
            stringa = ds.Tables(0).Rows(0).Item(0).ToString
            If Not IsNothing(bConcatena) Then stringa &= " " & ds.Tables(0).Rows(0).Item(1).ToString
            Return stringa
        End If
        Return String.Empty
    End Function
    ''' <summary>
    ''' Counts the days of the inclusive range dal to al that fall inside the window limite1 to
    ''' limite2. If either limit is empty the result is 0. When dal and al share a year, the window
    ''' is moved into that year. When they span years, the function calls itself once per calendar
    ''' year and adds the results. Negative counts are clamped to 0.
    ''' </summary>
    Public Function contaGiorni(ByVal limite1 As String, ByVal limite2 As String, ByVal dal As Date, ByVal al As Date, ByVal somma As Short, ByVal bFine As Boolean) As Object
        Dim nGiorni As Object = 0
        If String.IsNullOrEmpty(limite1) Or String.IsNullOrEmpty(limite2) Then
            'il primo ed il secondo limite devono essere necessariamente compilati per poter usufruire della modalità "commerciale"
            bFine = False
        Else
            'nei campi limiti ho inserito una stringa standard:              
            'necessariamente la prima data deve sempre essere prima della seconda, quindi in caso di anno nuovo ;-)
            '                                                      --------      --------    
            'dataLimite1 è data ad anno fisso per i confronti:       01/07         30/06     RIFERITO ALL'ANNO ATTUALE
            'dataLimite2 è riferita al suo anno commerciale          -2011        -2012     | LIMITE ATTUALE
            Dim dateLimite1 As Date = CDate(limite1)
            Dim dateLimite2 As Date = CDate(limite2)
            Dim dataLimite11 As Date = dateLimite1
            Dim dataLimite22 As Date = dateLimite2
            If Year(dal) = Year(al) Then
                'controllo specifico solo se si devono scalare gio dello stesso anno
                If Year(dataLimite11) <> Year(dal) Then
                    limite1 = DateAdd(DateInterval.Year, Year(dal) - Year(dataLimite11), dateLimite1)
                    limite2 = DateAdd(DateInterval.Year, Year(al) - Year(dataLimite22), dateLimite2)
                    dataLimite11 = CDate(limite1)
                    dataLimite22 = CDate(limite2)
                End If
                ' The whole range lies inside the window, so every day counts. With a window of 1
                ' March to 30 September, 10 March to 20 March gives 10+1 = 11.
                If Month(dal) >= Month(dataLimite11) And Month(al) <= Month(dataLimite22) And (dal >= dataLimite11 And al <= dataLimite22) Then
                    nGiorni = DateDiff(DateInterval.Day, dal, al) + 1
                    bFine = True
                    limite1 = dateLimite1
                    limite2 = dateLimite2
                    Return nGiorni
                End If
                ' These branches handle partial overlap. With the same window, 15 September to 10
                ' October starts inside and ends after, so it counts 15 to 30 September, giving
                ' 16. A range starting before the window counts from limite1 to al. A range
                ' covering the whole window counts limite1 to limite2. Any other case leaves 0.
                If (Month(dal) >= Month(dataLimite11) And Month(al) >= Month(dataLimite22) And (dal >= dataLimite11 And al >= dataLimite22)) Then
                    nGiorni = DateDiff(DateInterval.Day, dal, dataLimite22) + 1
                ElseIf (Month(dal) <= Month(dataLimite11) And Month(al) <= Month(dataLimite22) And (dal <= dataLimite11 And al <= dataLimite22)) Then
                    nGiorni = DateDiff(DateInterval.Day, dataLimite11, al) + 1
                ElseIf (Month(dal) <= Month(dataLimite11) And Month(dataLimite22) <= Month(al) And (dal <= dataLimite11 And dataLimite22 <= al)) Then
                    nGiorni = DateDiff(DateInterval.Day, dataLimite11, dataLimite22) + 1
                End If

            Else
                'recordset contenente 2 o più anni commerciali
                'calcolare a questo punto il numero di giorni trascorsi per il primo anno commerciale, e poi i giorni dei successivi anni commerciali, se ce ne sono.
                Dim giorniPrimoAnno As Short = 0
                Dim giorniSecondoAnno As Short = 0
                ' The first call covers dal up to 31 December of the same year, so the recursive
                ' call always takes the same-year path.
                giorniPrimoAnno = contaGiorni(limite1, limite2, dal, New Date(Year(dal), 12, 31), somma, bFine) 'va dalla data fornita al 31 dicembre dello stesso anno
                Dim differenzaAnni As Short = Year(al) - Year(dal)
                nGiorni = giorniPrimoAnno 'start
                ' Each pass moves both limits one year forward. Middle passes count the whole
                ' calendar year of the moved limite1, and the last pass counts 1 January of al's
                ' year up to al. With limits and dal in year Y and al in year Y+2, there are two
                ' passes: year Y+1 in full, then Y+2 up to al.
                For i As Short = 1 To differenzaAnni
                    limite1 = DateAdd(DateInterval.Year, 1, ConvertiDataOra(limite1)) 'traslo di un anno in avanti..
                    limite2 = DateAdd(DateInterval.Year, 1, ConvertiDataOra(limite2))
                    If i = differenzaAnni Then 'se è l'ultimo cicolo
                        'giorni del secondo anno e finisco di contare
                        'dal 1 gennaio della data Al
                        giorniSecondoAnno = contaGiorni(limite1, limite2, New Date(Year(al), 1, 1), al, somma, bFine)
                    Else
                        'dal 1 gennaio al 31 dicembre dell'anno del limite
                        giorniSecondoAnno = contaGiorni(limite1, limite2, New Date(Year(CDate(limite1)), 1, 1), New Date(Year(CDate(limite1)), 12, 31), somma, bFine)
                    End If
                    nGiorni += giorniSecondoAnno
                Next
            End If
            If nGiorni < 0 Then nGiorni = 0
            limite1 = dateLimite1
            limite2 = dateLimite2
            bFine = False
        End If
        Return nGiorni
    End Function
    ''' <summary>
    ''' Probes the connection by closing cn, opening it with a 15-second timeout and closing it
    ''' again. Any exception means False. cn is left closed and keeps the 15-second timeout.
    ''' </summary>
    Public Function bConnessioneOK() As Boolean
        Try
            chiudiConn()
            If IsNothing(cn) Then cn = New ADODB.ConnectionClass
            cn.ConnectionTimeout = 15
            cn.Open(strConn)
            cn.Close()
            Return True
        Catch e As Exception            
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The item text comes from strCampo1. strCampo2 and strCampo3 become subitems, unless
    ''' bConcatena is set, in which case strCampo2 is appended to the text after a space and
    ''' strCampo3 is ignored. The return value is the number of items loaded.
    ''' </summary>
    Public Function VisualizzaElenco(ByRef objLista As ListView, ByVal strQuery As String, ByVal strCampo1 As String, Optional ByVal strCampo2 As String = "", _
                                     Optional ByVal strCampo3 As String = "", Optional ByVal strTag As String = "", Optional ByVal bConcatena As Boolean = False) As Integer
        'carica la lista nuova con i dati del recordset
        objLista.Items.Clear()
        objLista.ShowItemToolTips = True
        Dim recs As New DataSet
        Dim obj As ListViewItem
        If (bNotDatasetEof(recs, strQuery, strConn)) Then
            For Each elenco As DataRow In recs.Tables(0).Rows
                obj = New ListViewItem
                obj.Text = elenco.Item(strCampo1).ToString()
                If Not bConcatena Then
                    ' From here on, errors in this method are skipped, so a column name missing
                    ' from the query leaves that value out instead of raising.
                    On Error Resume Next
                    If strCampo2 <> "" Then obj.SubItems.Add(elenco.Item(strCampo2).ToString())
                    If strCampo3 <> "" Then obj.SubItems.Add(elenco.Item(strCampo3).ToString())
                Else
                    obj.Text &= Space(1) & elenco.Item(strCampo2).ToString()
                End If
                If strTag <> "" Then obj.Tag = elenco.Item(strTag).ToString()
                obj.ToolTipText = obj.Text
                objLista.Items.Add(obj)
                ' Pumps messages every 300 items so that long lists do not freeze the form while
                ' loading.
                If objLista.Items.Count Mod 300 = 0 Then Application.DoEvents()
            Next
            recs.Clear()
        End If
        Return objLista.Items.Count
    End Function
    ''' <summary>
    ''' The Image arguments are treated as Bitmap. Pixels are compared over the overlapping area,
    ''' and any differing pixel gives False. A Nothing argument returns False straight away.
    ''' </summary>
    Public Function bImmaginiIdentiche(ByVal img1 As Image, ByVal img2 As Image) As Boolean
        Dim b1 As Bitmap = img1
        Dim b2 As Bitmap = img2

        If b1 Is Nothing Or b2 Is Nothing Then Return False
        'Get the bitmap to store the result
        Dim w As Integer = Math.Min(b1.Width, b2.Width)
        Dim h As Integer = Math.Min(b1.Height, b2.Height)
        Dim b As New Bitmap(w, h)


        'Compute difference
        Dim bIdentiche As Boolean = True
        'You can put any color here instead of White/Red
        Dim norm As System.Drawing.Color = Color.White
        Dim diff As System.Drawing.Color = Color.Red
        For i As Integer = 0 To w - 1
            For j As Integer = 0 To h - 1
                If b1.GetPixel(i, j).Equals(b2.GetPixel(i, j)) Then
                    b.SetPixel(i, j, norm)
                Else
                    b.SetPixel(i, j, diff)
                    bIdentiche = False
                End If
            Next
        Next
        b.Dispose()
        ' Size is checked after the loop, so 100x100 and 100x120 images with an identical overlap
        ' still give False.
        If (Not b1.Width = b2.Width OrElse Not b1.Height = b2.Height) Then bIdentiche = False
        If bIdentiche Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Only files directly in pathFileList are listed. Each supported image is stored in imgLst
    ''' under its file name. The ListView item has empty text, and that name is used as both its key
    ''' and its image key, which links the two lists.
    ''' </summary>
    Public Function CaricaAnteprimaFileInListView(ByRef lst As ListView, ByVal pathFileList As String, ByRef imgLst As ImageList, ByVal sizeImg As Size, ByVal vistaInLst As Short, ByVal pathImg As String) As ListView
        'carica in una list view ogni immagine contenuta all'interno di un path specificato in imge list
        Dim fileImm As IO.FileInfo
        With lst
            .Items.Clear()
            .View = vistaInLst 'Vista delle immagini associate all'elenco articoli
            imgLst.Images.Clear()
            imgLst.ImageSize = sizeImg
            For Each currentFile As String In System.IO.Directory.GetFiles(pathFileList)
                fileImm = My.Computer.FileSystem.GetFileInfo(currentFile)
                ' Requiring an index above 0 skips the empty first element of the split, so a file
                ' with no extension (which gives "") never matches.
                If Array.IndexOf(IMMAGINI_SUPPORTATE.ToLower.Split("."c), fileImm.Extension.ToLower.TrimStart("."c)) > 0 Then
                    ' The Bitmap copy lets the Using block dispose the loaded image, and
                    ' Image.FromFile holds the file open until that disposal happens.
                    Using img As Image = Image.FromFile(currentFile)
                        imgLst.Images.Add(fileImm.Name, New Bitmap(img))
                    End Using
                    .Items.Add("", fileImm.Name, fileImm.Name)
                End If
            Next
            .LargeImageList = imgLst
            .SmallImageList = imgLst
        End With
        Return lst
    End Function
    ''' <summary>
    ''' A path already ending in "\" is returned unchanged. Otherwise the parent folder is returned,
    ''' so "C:\a\b.txt" gives "C:\a\" or "C:\a" depending on bConSlashFinale.
    ''' </summary>
    Public Function GetPercorsoFile(ByVal sFilename As String, bConSlashFinale As Boolean) As String
        If sFilename.EndsWith("\") Then Return sFilename
        Return FileIO.FileSystem.GetParentPath(sFilename) & IIf(bConSlashFinale, "\", "")
    End Function
    ''' <summary>
    ''' Columns(colonna).ListView is the owning list, so each call flips the sort order of the whole
    ''' list. A list that has never been sorted starts with Ascending. The comparer is then set for
    ''' the clicked column.
    ''' </summary>
    Public Sub OrdinaInLstView(lst As ListView, colonna As Short)
        With lst.Columns(colonna).ListView
            If .Sorting = SortOrder.Ascending Then
                .Sorting = SortOrder.Descending
            Else
                .Sorting = SortOrder.Ascending
            End If
            .ListViewItemSorter = New ComparatoreColonna(colonna, .Sorting)
            .Sort()
        End With
    End Sub
    ''' <summary>
    ''' Conversion by case: a full date becomes the culture's short date. DATAINVERSA strips the
    ''' slashes and reorders the result through invertiData. STRINGA_TO_DATARIDOTTA turns a
    ''' six-digit DDMMYY string into DD/MM/20YY. An unknown tipo returns the input unchanged.
    ''' </summary>
    Public Function FormattaPersonale(stringa As String, tipo As Short) As String
        Select Case tipo
            Case tipoFormat.DATACOMPLETA_TO_DATARIDOTTA
                Return FormatDateTime(CDate(stringa), DateFormat.ShortDate)
            Case tipoFormat.DATACOMPLETA_TO_DATAINVERSA
                Return invertiData(FormatDateTime(CDate(stringa), DateFormat.ShortDate).Replace("/", ""))
            Case tipoFormat.DATARIDOTTA_TO_DATAINVERSA
                Return invertiData(Replace(stringa, "/", ""))
            Case tipoFormat.STRINGA_TO_DATARIDOTTA
                Return Left(stringa, 2) & "/" & Mid(stringa, 3, 2) & "/" & "20" & Right(stringa, 2)
        End Select
        Return stringa
    End Function
    ''' <summary>
    ''' Takes the last two, middle two and first two characters. DDMMYY becomes YYMMDD, and an
    ''' eight-digit DDMMYYYY also becomes YYMMDD, because only the last two digits of the year are
    ''' kept.
    ''' </summary>
    Public Function invertiData(data As String) As String
        Return Right(data, 2) & Mid(data, 3, 2) & Left(data, 2)
    End Function

    ''' <summary>
    ''' Two connection strings count as the same when their Data source segments match as text.
    ''' Other settings are ignored.
    ''' </summary>
    Private Function IsStessaStrConnDB(stringa1 As String, stringa2 As String) As Boolean
        Return (EstrapolaPathDB(stringa1) = EstrapolaPathDB(stringa2))
    End Function
    ''' <summary>
    ''' The search for "Data source" ignores case. The result runs from that text up to and
    ''' including the next semicolon.
    ''' </summary>
    Private Function EstrapolaPathDB(stringa As String) As String
        Dim ricava As Integer = InStr(stringa, "Data source", CompareMethod.Text)
        Dim cut1 = Mid(stringa, ricava)
        ricava = InStr(cut1, ";", CompareMethod.Text)
        cut1 = Mid(cut1, 1, ricava)
        Return cut1
    End Function

    Public Function GetNomeFile(ByVal sFilename As String, Optional bSenzaEstensione As Boolean = False) As String
        If bSenzaEstensione Then
            Return IO.Path.GetFileNameWithoutExtension(FileIO.FileSystem.GetFileInfo(sFilename).Name)
        Else
            Return FileIO.FileSystem.GetFileInfo(sFilename).Name
        End If
    End Function

    ''' <summary>
    ''' The extension returned includes its leading dot, for example ".jpg".
    ''' </summary>
    Public Function GetEstensioneFile(ByVal sFileName As String) As String
        Return FileIO.FileSystem.GetFileInfo(sFileName).Extension
    End Function

    ''' <summary>
    ''' Doubles every apostrophe so the text can sit inside a single-quoted SQL literal: "l'auto"
    ''' becomes "l''auto".
    ''' </summary>
    Public Function getStringaXSql(ByVal stringa As String) As String
        Return stringa.Replace("'", "''")
    End Function

    Public Sub ChekkaLstView(bCheck As Boolean, ByRef lstView As ListView)
        For Each item As ListViewItem In lstView.Items
            item.Checked = bCheck
        Next
    End Sub
    Public Sub CompattaDB(tmpStrConn As String, strTbl As String)
    End Sub

    ''' <summary>
    ''' Uses integer division on both halves. A container of 101 and an object of 20 give 50 - 10 =
    ''' 40.
    ''' </summary>
    Public Function getCoordinataCentrata(sContenitore As Integer, sOggetto As Integer) As Integer
        Return (sContenitore \ 2) - (sOggetto \ 2)
    End Function

    ''' <summary>
    ''' Lower-casing first matters because ToTitleCase leaves all-capital words untouched. "CASA
    ''' BIANCA" becomes "Casa Bianca" under the Italian culture.
    ''' </summary>
    Public Function Capitalize(testo As String) As String
        Dim myCulture As CultureInfo = New CultureInfo("it-IT", False)
        Dim myTextInfo As TextInfo = myCulture.TextInfo
        Return myTextInfo.ToTitleCase(testo.ToLower())
    End Function

    ''' <summary>
    ''' TopLevel must be turned off before Parent is set, because a top-level form cannot be placed
    ''' inside another control. The form then fills the panel without borders.
    ''' </summary>
    Public Sub IncapsulaForm(ByRef frm As Form, ByRef pan As Panel)
        With frm
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Parent = pan
            .Dock = DockStyle.Fill
        End With
    End Sub
    ''' <summary>
    ''' Column 0 becomes the item text, and every later column becomes a subitem in query order. The
    ''' ListView columns must therefore follow the SELECT list. strTag names the column copied into
    ''' Tag.
    ''' </summary>
    Public Sub CaricaRecordsetInListView(strQuery As String, lstView As ListView, Optional bEliminaVuote As Boolean = False, Optional strTag As String = "")
        With lstView
            .Items.Clear()
            .SuspendLayout()
            System.Windows.Forms.Application.DoEvents()
            Dim ds As New DataSet
            Dim listItem As ListViewItem
            If bNotDatasetEof(ds, strQuery, strConn) Then
                For Each riga As DataRow In ds.Tables(0).Rows
                    listItem = New ListViewItem
                    listItem.Text = riga.Item(0).ToString
                    For i As Integer = 1 To ds.Tables(0).Columns.Count - 1
                        listItem.SubItems.Add(riga.Item(i).ToString)
                    Next
                    If strTag <> "" Then listItem.Tag = riga.Item(strTag).ToString
                    .Items.Add(listItem)
                Next
                ds.Clear()
            End If
            .ResumeLayout()
        End With
    End Sub
    ''' <summary>
    ''' LSet pads with spaces on the right or truncates to exactly totCaratteri characters, so "ab"
    ''' with 4 gives "ab" followed by two spaces.
    ''' </summary>
    Public Function getStringaConSpazi(stringa As String, totCaratteri As Integer) As String
        Return LSet(stringa, totCaratteri)
    End Function
    Public Sub RicercaTestoInLstView(ByRef lst As ListView, ByRef txtric As String, Optional ByRef txtassociazione As Object = Nothing)
        'sulla prima colonna
        Try
            Dim listViewItem As ListViewItem = Nothing
            With lst
                If txtric <> "" Then
                    ' Prefix search from index 0 that also looks at subitems. It returns the first
                    ' item where the text or a subitem starts with txtric.
                    listViewItem = .FindItemWithText(txtric, True, 0, True)
                    If listViewItem IsNot Nothing Then
                        listViewItem.EnsureVisible()
                        listViewItem.Selected = True
                    End If
                End If
                ' Called even when nothing was found, so an empty or unmatched search clears
                ' earlier highlighting, and FocusedItem becomes Nothing.
                ImpostaLstItemTrovato(listViewItem, lst, txtassociazione)
                .FocusedItem = listViewItem
            End With
        Catch ex As Exception
            If Err.Number <> 0 Then
                MsgBox(Err.Number & Space(1) & Err.Description, MsgBoxStyle.Critical, "Errore")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Items are matched by Text, so every item sharing the found item's text turns bold red and
    ''' all others go back to regular black. associa, when given, receives that text through late
    ''' binding.
    ''' </summary>
    Private Sub ImpostaLstItemTrovato(ByRef lst As ListViewItem, lstView As ListView, Optional ByVal associa As Object = Nothing)
        For Each item As ListViewItem In lstView.Items
            If lst IsNot Nothing AndAlso lst.Text = item.Text Then
                item.Font = New Font(item.Font, FontStyle.Bold)
                item.ForeColor = Color.Red
            Else
                item.Font = New Font(item.Font, FontStyle.Regular)
                item.ForeColor = Color.Black
            End If
        Next
        If associa IsNot Nothing AndAlso lst IsNot Nothing Then associa.Text = lst.Text
    End Sub
    ''' <summary>
    ''' Layout runs only while frm is still hidden. Every control in pContainer is treated as a
    ''' Panel, so the container must hold only panels. Each one gets the size of p's parent and the
    ''' origin point. p is then brought to the front and docked so it is the one visible.
    ''' </summary>
    Public Sub VisualizzaPanelSovrapposti(ByRef p As Panel, pContainer As Control, frm As Form)
        If frm.Visible = False Then
            For Each obj As Panel In pContainer.Controls
                With obj
                    .AutoScroll = True
                    .Size = p.Parent.Size
                    .Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
                    .Location = Point.Empty
                    .Visible = True
                End With
            Next
        End If
        p.BringToFront()
        p.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Reads the time as text in the current culture to find its separator. It should run at
    ''' startup, before the time helpers use SEPARATORE_ORARIO.
    ''' </summary>
    Public Sub InizializzaSeparatoreOrario()
        Dim tempo As String = TimeOfDay
        If tempo.Contains(":") Then
            SEPARATORE_ORARIO = ":"
        ElseIf tempo.Contains(".") Then
            SEPARATORE_ORARIO = "."
        Else
            SEPARATORE_ORARIO = CultureInfo.CurrentCulture.DateTimeFormat.TimeSeparator
        End If
    End Sub

    ''' <summary>
    ''' Any dot or colon is replaced with SEPARATORE_ORARIO before CDate, so "9.30" and "9:30" both
    ''' parse. Dots inside a date string are replaced as well.
    ''' </summary>
    Public Function ConvertiDataOra(s As String) As Date
        If s.Contains(".") Then
            Return CDate(s.Replace(".", SEPARATORE_ORARIO))
        ElseIf s.Contains(":") Then
            Return CDate(s.Replace(":", SEPARATORE_ORARIO))
        End If
        Return CDate(s)
    End Function
    ''' <summary>
    ''' Returns DefaultValue for both Nothing and DBNull, which lets a field value from a DataRow be
    ''' read with a fallback.
    ''' </summary>
    Public Function NotNull(Of T)(ByVal Value As T, ByVal DefaultValue As T) As T
        If Value Is Nothing OrElse IsDBNull(Value) Then
            Return DefaultValue
        Else
            Return Value
        End If
    End Function

End Module
