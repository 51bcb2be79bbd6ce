' Shared helpers for a Windows Forms program: ADO database access through module-level connection
' and recordset fields, keystroke filters and formatting for dates, times and euro amounts, and
' routines that fill ComboBox and ListView controls from a query. A query flows through
' apriConnessione, which opens it into rs (or rs2 when asked) over the shared cn; bRsEOF wraps
' that and reports an empty result; the fill routines walk rs and then call chiudiConnessione,
' which closes rs and cn. strConn must be set before any database call, and each open recordset is
' expected to be closed by chiudiConnessione with the same bRs2 flag. Because rs is shared,
' starting another default query while a loop is reading rs replaces it, so lookups inside such
' loops go through rs2, as getCampoDaRs does.
Imports System.IO
Imports System.Globalization



Module mdlGenericFunction
    ''' <summary>
    ''' Filter string in the "description|patterns" form that file dialogs expect, covering the same
    ''' extensions as IMMAGINI_SUPPORTATE.
    ''' </summary>
    Public Const FILTRO_IMMAGINI As String = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
    ''' <summary>
    ''' Extensions joined with their leading dots; CaricaAnteprimaFileInListView appends one more
    ''' "." so each entry is enclosed by dots when it searches this list.
    ''' </summary>
    Public Const IMMAGINI_SUPPORTATE As String = ".bmp.wmf.emf.jpeg.jpg.gif"
    Public Enum tipoFormat
        DATACOMPLETA_TO_DATARIDOTTA
        DATACOMPLETA_TO_DATAINVERSA
        DATARIDOTTA_TO_DATAINVERSA
        STRINGA_TO_DATARIDOTTA
    End Enum
    'stringa di connessione al database
    Public strConn As String
    ''' <summary>
    ''' Main connection shared by apriConn, apriConnessione, eseguiQuery, chiudiConnessione and
    ''' bConnessioneOK; several of them replace it or set it to Nothing, so each user tests for
    ''' Nothing before touching it.
    ''' </summary>
    Public cn As New ADODB.Connection
    ''' <summary>
    ''' Used only by getCampoDaRs when it is given its own connection string, and closed there
    ''' before returning.
    ''' </summary>
    Public cn2 As New ADODB.Connection
    ''' <summary>
    ''' Holds the result of the default apriConnessione path; only one such query can be open at a
    ''' time, since a new call closes and replaces it.
    ''' </summary>
    Public rs As New ADODB.Recordset
    ''' <summary>
    ''' Second recordset on the same cn, opened with bRs2 = True, so a lookup can run while rs is
    ''' being iterated.
    ''' </summary>
    Public rs2 As New ADODB.Recordset
#Region "Funzioni File System"
    'funzione di attesa in secondi
    Public Sub Delay(ByRef HowLong As Integer)
        ' Busy-waits until the clock passes now + HowLong seconds, calling DoEvents on each pass
        ' so the form keeps painting and handling input; zero or a negative value returns at once.
        ' HowLong is never changed despite ByRef.
        Dim starttime As System.DateTime = Now() 'momento attuale
        Dim t As System.DateTime = Now()
        t = t.AddSeconds(HowLong)
        While (t > starttime) 'aspetta tot secondi
            Application.DoEvents()
            starttime = Now()
        End While
    End Sub
    'verifica se un File esiste
    Public Function FileExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.FileExists(FileName)
    End Function
    'verifica se una Directory esiste
    Public Function DirectoryExists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.DirectoryExists(FileName)
    End Function
#End Region
#Region "Format Data"
    ''' <summary>
    ''' Parses x with the current culture and reformats it; any non-Nothing inverso gives
    ''' month-first order. In a .NET format string "/" is the culture's date separator, so the
    ''' output separator follows the culture too.
    ''' </summary>
    Public Function getFormatoData(ByVal x, Optional ByVal inverso = Nothing) As String
        If IsNothing(inverso) Then
            Return Format(Date.Parse(x), "dd/MM/yyyy")
        Else
            Return Format(Date.Parse(x), "MM/dd/yyyy")
        End If
    End Function

#End Region
#Region "Funzioni Campi Recordset"
    ''' <summary>
    ''' Converts a field's value to a string, so DBNull reads as "" and callers can test or
    ''' concatenate without a null check.
    ''' </summary>
    Public Function Nullo(ByVal campo As ADODB.Field) As String ' ritorna una stringa vuota se NULL
        If IsDBNull(campo.Value) Then
            Nullo = ""
        Else
            Nullo = campo.Value
        End If

    End Function
#End Region
#Region "Funzioni VALUE FUNCTION"
    Public Function Vuoto(ByVal testo As String) As String 'metto una stringa vuota se nothing
        ' In VB a Nothing string compares equal to "", so Nothing comes back as "" and any other
        ' text is returned unchanged.
        If testo = "" Then    'se si tratta di una stringa vuota allora ritorna ""
            Vuoto = ""
        Else
            Vuoto = testo
        End If
    End Function
    Public Function VuotoNumero(ByVal x As String) As String ' ritorna "0" se la stringa è vuota
        ' Trim(Nothing) is "", so Nothing, "" and all-blank text all give "0", which lets
        ' FormatNumber and arithmetic accept the result.
        If Trim(x) = "" Then
            VuotoNumero = 0
        Else
            VuotoNumero = x
        End If
    End Function
#End Region
#Region "Connessioni DATABASE"

    'connessione legacy
    Public Sub apriConn()
        ' The connection is rebuilt only when it is missing or points at a different strConn;
        ' otherwise the existing object is reopened with its settings kept.
        If (cn Is Nothing) OrElse cn.ConnectionString <> strConn Then
            cn = New ADODB.Connection
            cn.ConnectionTimeout = 20
            cn.Mode = ADODB.ConnectModeEnum.adModeReadWrite
        End If
        Try
            ' On failure cn stays closed and the method returns normally after the message, except
            ' for the exact "Password non valida." message, where End terminates the whole
            ' process.
            cn.Open(strConn)

        Catch ex As Exception
            If ex.Message = "Password non valida." Then
                MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbCrLf & "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    'chiude una Connessione
    Public Sub chiudiConn()
        If Not IsNothing(cn) AndAlso cn.State = ADODB.ObjectStateEnum.adStateOpen Then
            cn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Makes sure cn is open, then opens sql into rs (default) or rs2 with a keyset cursor and
    ''' optimistic locking. The recordset is left open on its first row and the caller must close it
    ''' with chiudiConnessione using the same bRs2 value.
    ''' </summary>
    Public Sub apriConnessione(ByVal sql As String, Optional ByVal bRs2 As Boolean = False)
        If Not IsNothing(cn) Then
            If cn.State = ADODB.ObjectStateEnum.adStateClosed Then
                Try
                    cn.Open(strConn)
                Catch ex As Exception
                    If ex.Message = "Password non valida." Then
                        MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbCrLf & "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End
                    End If
                    MessageBox.Show(ex.Message)

                End Try
            End If
        Else
            apriConn()
        End If
        If Not bRs2 Then 'mi serve passare nella funzione anche parametri senza dover rifare le connessioni 
            ' Only the Data Source part of the two strings is compared, so a change of database
            ' file forces a reconnect while other differences in the string do not.
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then
                'l'utente ha aperto un altro database quindi è necessario rifare la connessione
                chiudiConn()
                apriConn()
            End If
            ' An already open rs is closed first, so an earlier query still being read through rs
            ' is lost at this point.
            If Not IsNothing(rs) Then
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

            End If
            Try
                rs = New ADODB.Recordset
                ' One retry with a fresh recordset is made; if that also fails the exception
                ' reaches the caller.
                rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Catch ex As Exception
                rs = Nothing
                rs = New ADODB.Recordset
                rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End Try

        Else
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then
                'l'utente ha aperto un altro database quindi è necessario rifare la connessione
                chiudiConn()
                apriConn()
            End If
            If Not IsNothing(rs2) Then
                If rs2.State = ADODB.ObjectStateEnum.adStateOpen Then rs2.Close()
                rs2 = Nothing
            End If

            Try
                rs2 = New ADODB.Recordset
                rs2.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Catch ex As Exception
                rs2 = Nothing
                rs2 = New ADODB.Recordset
                rs2.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' The default path closes rs and then cn and sets both to Nothing, so the next query goes
    ''' through apriConn again; the rs2 path closes only rs2 and leaves cn open for rs.
    ''' </summary>
    Public Sub chiudiConnessione(Optional ByVal bRs2 As Boolean = False)
        If Not bRs2 Then
            Try
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                    rs.Close()
                    rs = Nothing
                End If
            Catch ex As Exception
                ' When rs is already Nothing, reading State throws; a new, closed recordset is put
                ' in its place and the call repeats, and that second pass skips the close because
                ' the new object is not open.
                rs = New ADODB.Recordset
                chiudiConnessione(bRs2)
            End Try

            Try

                If cn.State = ADODB.ObjectStateEnum.adStateOpen Then
                    cn.Close()
                    cn = Nothing
                End If
            Catch ex As Exception
                cn = New ADODB.Connection
                chiudiConnessione(bRs2)
            End Try

        Else
            Try
                rs2.Close()
                rs2 = Nothing
            Catch ex As Exception
                rs2 = Nothing
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Runs a statement without returning rows. The connection is closed afterwards only if this
    ''' method opened it, so a caller's open cn (for example while rs is being read) stays open.
    ''' </summary>
    Public Sub eseguiQuery(ByVal sql As String)
        Dim bChiudiCn As Boolean
        If Not IsNothing(cn) Then
            If cn.State = ADODB.ObjectStateEnum.adStateClosed Then
                cn.Open(strConn)
                bChiudiCn = True
            Else
                bChiudiCn = False
            End If
        Else
            apriConn()
            bChiudiCn = True
        End If
        cn.Execute(sql)
        If bChiudiCn Then
            cn.Close()
            cn = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Runs the statement strQuery on strConn with @p0, @p1… bound in order to valori, as GEST_MOV's
    ''' EseguiQueryParametri does.
    ''' </summary>
    Public Sub EseguiQueryParametri(ByVal strQuery As String, ByVal ParamArray valori() As Object)
        ' Uses its own connection built from strConn, separate from cn, so it does not disturb the
        ' shared recordsets.
        Dim oDbConnection As New ADODB.OleDb.OleDbConnection(strConn)
        oDbConnection.Open()
        Try
            Dim oDbCommand As New ADODB.OleDb.OleDbCommand(strQuery, oDbConnection)
            ' Values are bound in array order as @p0, @p1, …, so the statement needs one
            ' placeholder per value, in the same order.
            For i As Integer = 0 To valori.Length - 1
                oDbCommand.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            oDbCommand.ExecuteNonQuery()
        Finally
            ' Closed in Finally, so the connection is released even when the command throws.
            oDbConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the query has no rows, and in that case has already closed the recordset.
    ''' On False the recordset (rs or rs2) is open on its first row and the caller must close it
    ''' after reading.
    ''' </summary>
    Public Function bRsEOF(ByVal sql As String, Optional ByVal bRs2 As Boolean = False) As Boolean
        If Not bRs2 Then
            apriConnessione(sql)
            If rs.EOF = True Then
                chiudiConnessione()
                bRsEOF = True
            Else
                bRsEOF = False
            End If
        Else
            apriConnessione(sql, True)
            If rs2.EOF = True Then
                chiudiConnessione(True)
                bRsEOF = True
            Else
                bRsEOF = False
            End If
        End If

    End Function
#End Region
    ''' <summary>
    ''' tempoTrascorso must be "hours.minutes" with a dot, otherwise Split has no second part and
    ''' indexing it throws. Example: "2.30" at prezzoOra "6" gives 150 minutes × 0.1 = 15, returned
    ''' formatted with two decimals.
    ''' </summary>
    Public Function CalcolaPrezzoTariffaAllOra(ByVal tempoTrascorso As String, ByVal prezzoOra As String) As Object
        Dim prezzoTotale, prezzoMinuto As String
        Dim minutiTrascorsi As String = Val(Split(tempoTrascorso, ".")(0)) * 60 + Val(Split(tempoTrascorso, ".")(1))
        prezzoMinuto = prezzoOra / 60
        prezzoTotale = minutiTrascorsi * prezzoMinuto
        CalcolaPrezzoTariffaAllOra = FormattaInEuro(prezzoTotale)
    End Function
    Public Function FormattaInOreMinuti(ByVal orario As String, Optional ByVal bSecondi As Object = Nothing) As String
        If String.IsNullOrEmpty(orario) Then
            Return String.Empty
        End If
        ' A bare hour of one or two characters, such as "9" or "14", gets ".00" appended before
        ' CDate parses it with the current culture; a non-Nothing bSecondi selects the long time
        ' format, which includes seconds.
        If Len(orario) < 3 Then
            orario &= ".00"
        End If
        If IsNothing(bSecondi) Then
            Return FormatDateTime(CDate(orario), DateFormat.ShortTime)
        Else
            Return FormatDateTime(CDate(orario), DateFormat.LongTime)
        End If
    End Function
    Public Function verificaDate(ByVal x As String, ByVal y As String, Optional ByVal msgErrore As Object = Nothing) As Boolean
        ' Both strings are converted to Date with the current culture, so text that is not a valid
        ' date throws here. Equal dates count as valid, and the message is shown only when
        ' msgErrore is passed.
        Dim dataIniziale As Date = x
        Dim dataFinale As Date = y
        If dataIniziale <= dataFinale Then
            verificaDate = True
        Else
            If Not IsNothing(msgErrore) Then
                MessageBox.Show("La data finale inserita è precedente alla data iniziale!", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            verificaDate = False
        End If


    End Function
    Public Sub MostraMsgPrivilegi()
        MessageBox.Show("Non si dispone dei privilegi necessari per accedere alla funzione!", "ACCESSO NEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Accepts an ADODB.Field, text or a number: a field is first read through Nullo, blank becomes
    ''' "0", and the value is formatted with two decimals according to the current culture.
    ''' </summary>
    Public Function FormattaInEuro(ByVal valore) As String
        If TypeOf valore Is ADODB.Field Then
            valore = Nullo(valore)
        End If
        valore = VuotoNumero(valore)
        FormattaInEuro = FormatNumber(CStr(valore), 2)
    End Function
#Region "Verification Data"

    'controlla che il valore ascii inserito sia un numero
    Public Function NotNumeric(ByRef ValAscii As Short, ByRef txt As Object, Optional ByVal defZero As Object = Nothing) As Boolean
        ' Meant for KeyPress handlers: setting ValAscii to 0 discards the key, and True means the
        ' key was discarded. A digit leaves the default False.
        If ValAscii <> 8 Then   'non è un backspace
            If ValAscii < 48 Or ValAscii > 57 Then  'non è un numero
                ValAscii = 0                        'allora lo cancello (false)
                NotNumeric = True
            End If

        ElseIf Len(txt.Text) = 1 Then ' azzero se cancello un singolo numero
            ValAscii = 0
            If IsNothing(defZero) Then
                txt.Text = 1
            Else
                txt.Text = 0
            End If
            NotNumeric = True
        Else
            NotNumeric = False
        End If

    End Function
    'maiuscolo
    Public Function Upper(ByVal KeyAscii As Short) As Short
        ' The codes strictly between "`" (96) and "{" (123) are the lowercase ASCII letters;
        ' subtracting 32 maps them to uppercase, so "a" (97) becomes "A" (65). Any other code is
        ' returned unchanged.
        If (KeyAscii > Asc("`") And KeyAscii < Asc("{")) Then
            KeyAscii = KeyAscii - 32

        End If
        Upper = KeyAscii


    End Function
#End Region


    Public Function getStringaSenzaFinale(ByVal testo As String, ByVal nCaratteri As Short) As String
        If String.IsNullOrEmpty(testo) Then
            Return String.Empty
        End If
        ' Drops the last nCaratteri characters, so "prova.txt" with 4 gives "prova"; a count
        ' larger than the text's length makes Substring throw.
        Return testo.Substring(0, Len(testo) - nCaratteri)
    End Function
    Public Sub VisualizzaInCombo(ByRef objCombo As ComboBox, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing)

        apriConnessione(strQuery)
        ' Rows whose strCampo is DBNull are skipped; strCampo2, when given, is appended after a
        ' single space.
        objCombo.Items.Clear()

        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields(strCampo).Value) Then
                If Not IsNothing(strCampo2) Then
                    objCombo.Items.Add(rs.Fields(strCampo).Value & Space(1) & rs.Fields(strCampo2).Value)
                Else
                    objCombo.Items.Add(rs.Fields(strCampo).Value)
                End If

            End If
            rs.MoveNext()
        Loop
        chiudiConnessione()
    End Sub
    ''' <summary>
    ''' Like the ComboBox overload, but each added index is mapped in ItemData to the row's first
    ''' column, so the selection can be turned back into a key. An optional first entry is mapped to
    ''' 0.
    ''' </summary>
    Public Sub VisualizzaInCombo(ByRef objCombo As fgen.clsMyCombo, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing, Optional ByVal strPrimoElementoZero As String = "")
        Dim nElemento As Long = 0
        apriConnessione(strQuery)
        objCombo.Items.Clear()
        If Not String.IsNullOrEmpty(strPrimoElementoZero) Then
            objCombo.Items.Add(strPrimoElementoZero)
            objCombo.ItemData(0) = 0
        End If
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields(strCampo).Value) Then
                If Not IsNothing(strCampo2) Then
                    nElemento = objCombo.Items.Add(rs.Fields(strCampo).Value & Space(1) & rs.Fields(strCampo2).Value)
                Else
                    nElemento = objCombo.Items.Add(rs.Fields(strCampo).Value)
                End If
                ' Items.Add returns the new index, which keeps ItemData aligned even with the
                ' leading zero entry. Tag ends up holding the first column of the last row added.
                objCombo.ItemData(nElemento) = rs.Fields(0).Value
                objCombo.Tag = rs.Fields(0).Value
            End If
            rs.MoveNext()
        Loop
        chiudiConnessione()

    End Sub
    Public Sub ControllaInserimentoEuro(ByRef KeyAscii As Short, ByRef obj As Object)
        ' A "." is turned into "," so both keys give the decimal comma; anything other than a
        ' digit, comma or backspace is discarded.
        If KeyAscii = Asc(".") Then  'trasforma . in , (Euro)
            KeyAscii = Asc(",")
        ElseIf (KeyAscii < Asc("0") Or KeyAscii > Asc("9")) And KeyAscii <> Asc(",") And KeyAscii <> 8 Then
            KeyAscii = 0
            Exit Sub
        End If

        ' After that mapping the key is 44 (",") or 46 ("."), so a second separator is discarded
        ' when the text already contains either one.
        If (InStr(1, obj.Text, ",", CompareMethod.Text) <> 0 Or InStr(1, obj.Text, ".", CompareMethod.Text) <> 0) And (KeyAscii = 44 Or KeyAscii = 46) Then
            KeyAscii = 0
        End If
    End Sub
    Public Function ControllaEuroInserito(ByRef obj As Object) As Boolean
        ' Empty text returns False with no message; a value that starts or ends with a comma is
        ' rejected with a message; anything else is rewritten in place through FormattaInEuro.
        If obj.Text <> "" Then
            If Left(obj.Text, 1) = "," Or Right(obj.Text, 1) = "," Then
                MessageBox.Show("Inserire correttamente un prezzo in Euro")
                ControllaEuroInserito = False
            Else
                obj.Text = FormattaInEuro(obj.Text)
                ControllaEuroInserito = True
            End If
        Else
            ControllaEuroInserito = False
        End If
    End Function

    'con questa funzione ricavo il solo campo voluto senza dover aprire tutto 
    Public Function getCampoDaRs(ByVal tbl As String, ByVal condizione As String, ByVal campoVoluto As String, Optional ByVal bConcatena As Object = Nothing, Optional ByVal strConnessione As Object = Nothing) As String
        ' Builds a single-row lookup by concatenating tbl, condizione and campoVoluto into SQL, so
        ' values in condizione must already be quoted, for example with getStringaXSql. The result
        ' is "" when no row matches.
        getCampoDaRs = ""
        If IsNothing(strConnessione) Then
            ' Goes through rs2, so a lookup can run inside a loop over rs. When the query is
            ' empty, bRsEOF has already closed rs2.
            If Not bRsEOF("Select " & campoVoluto & " from " & tbl & " where " & condizione, True) Then
                getCampoDaRs = Nullo(rs2.Fields(0))
                If Not IsNothing(bConcatena) Then
                    ' bConcatena needs campoVoluto to select at least two columns; the second one
                    ' is appended after a space.
                    getCampoDaRs = getCampoDaRs & " " & Nullo(rs2.Fields(1))
                End If
                chiudiConnessione(True)
            End If
        Else
            cn2 = New ADODB.Connection
            cn2.Open(CStr(strConnessione))
            rs2 = New ADODB.Recordset
            If rs2.State = ADODB.ObjectStateEnum.adStateOpen Then
                rs2.Close()
            End If
            ' With an explicit connection string the lookup uses cn2, which this method opens and
            ' closes itself, so cn is not touched.
            rs2.Open("Select " & campoVoluto & " from " & tbl & " where " & condizione, cn2, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rs2.EOF Then
                getCampoDaRs = Nullo(rs2.Fields(0))
                If Not IsNothing(bConcatena) Then
                    getCampoDaRs = getCampoDaRs & " " & Nullo(rs2.Fields(1))
                End If
            End If
            chiudiConnessione(True)
            cn2.Close()
            cn2 = Nothing
        End If
    End Function
    'questa funzione conta i giorni in cui si è stati fuori 
    Public Function contaGiorni(ByVal limite1 As ADODB.Field, ByVal limite2 As ADODB.Field, ByVal dal As Date, ByVal al As Date, ByVal somma As Short, ByVal bFine As Boolean)
        ' Counts the days of the inclusive range dal..al that fall inside the period held in the
        ' two fields. An empty field gives 0. The fields are written to temporarily and restored
        ' from OriginalValue, so they must have no pending edits when the call is made.
        contaGiorni = 0
        If Nullo(limite1) = "" Or Nullo(limite2) = "" Then
            bFine = False
            Exit Function
        End If
        Dim dataInizio As Date = limite1.Value
        Dim dataFine As Date = limite2.Value
        If Year(dal) = Year(al) Then
            ' The period is moved into the year being counted. Example: a period of
            ' 01/07/2020–31/08/2020 asked about 2023 becomes 01/07/2023–31/08/2023.
            If Year(dataInizio) <> Year(dal) Then
                limite1.Value = DateAdd(DateInterval.Year, Year(dal) - Year(dataInizio), limite1.Value)
                limite2.Value = DateAdd(DateInterval.Year, Year(al) - Year(dataFine), limite2.Value)
                dataInizio = limite1.Value
                dataFine = limite2.Value
            End If
            ' The four branches cover: range inside the period (dal..al), range crossing the
            ' period's end (dal..dataFine), range crossing its start (dataInizio..al), and range
            ' containing the period (dataInizio..dataFine). With a period of 01/07–31/08,
            ' 15/08–10/09 takes the second branch: 16 + 1 = 17 days.
            If Month(dal) >= Month(dataInizio) And Month(al) <= Month(dataFine) And (dal >= dataInizio And al <= dataFine) Then
                contaGiorni = DateDiff(DateInterval.Day, dal, al, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                bFine = True
                limite1.Value = limite1.OriginalValue
                limite2.Value = limite2.OriginalValue
                Exit Function
            ElseIf Month(dal) >= Month(dataInizio) And Month(al) >= Month(dataFine) And (dal >= dataInizio And al >= dataFine) Then
                contaGiorni = DateDiff(DateInterval.Day, dal, dataFine, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
            ElseIf Month(dal) <= Month(dataInizio) And Month(al) <= Month(dataFine) And (dal <= dataInizio And al <= dataFine) Then
                contaGiorni = DateDiff(DateInterval.Day, dataInizio, al, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
            ElseIf Month(dal) <= Month(dataInizio) And Month(dataFine) <= Month(al) And (dal <= dataInizio And dataFine <= al) Then
                contaGiorni = DateDiff(DateInterval.Day, dataInizio, dataFine, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
            End If
        Else
            Dim nAnni As Short = 0
            Dim temp As Short
            Dim temp2 As Short
            temp = contaGiorni(limite1, limite2, dal, New Date(Year(dal), 12, 31), somma, bFine)
            nAnni = Year(al) - Year(dal)
            contaGiorni = temp
            For I As Short = 1 To nAnni
                limite1.Value = DateAdd(DateInterval.Year, I, limite1.Value)
                limite2.Value = DateAdd(DateInterval.Year, I, limite2.Value)
                If I = nAnni Then
                    temp2 = contaGiorni(limite1, limite2, New Date(Year(al), 1, 1), al, somma, bFine)
                Else
                    temp2 = contaGiorni(limite1, limite2, New Date(Year(limite1.Value), 1, 1), New Date(Year(limite1.Value), 12, 31), somma, bFine)
                End If
                contaGiorni = contaGiorni + temp2

            Next
        End If
        ' A range with no overlap ends up in a branch with a negative difference; for example, a
        ' period of 01/07–31/08 with 01/01–31/03 gives 07/01 to 31/03, which is below zero and is
        ' clamped to 0 here.
        If contaGiorni < 0 Then
            contaGiorni = 0
        End If
        limite1.Value = limite1.OriginalValue
        limite2.Value = limite2.OriginalValue
        bFine = False

    End Function
    ''' <summary>
    ''' Tests strConn by opening and closing a fresh connection with a 15-second timeout. Any
    ''' exception gives False. On success cn is left as a closed object, which apriConnessione will
    ''' reopen.
    ''' </summary>
    Public Function bConnessioneOK() As Boolean
        Try
            Err.Clear()
            chiudiConn()
            cn = New ADODB.Connection
            cn.ConnectionTimeout = 15
            cn.Open(strConn)
            cn.Close()
            bConnessioneOK = True
        Catch ex As Exception
            bConnessioneOK = False
        End Try

    End Function

    'abilito uso su oggetti ListView (apparentando la sintassi con la RicercaElencoPerBarCode)
    Public Function VisualizzaElenco(ByRef objLista As ListView, ByVal strQuery As String, ByVal strCampo1 As String, _
                                      Optional ByVal strCampo2 As String = "", Optional ByVal strCampo3 As String = "", _
                                      Optional ByVal strTag As String = "", Optional ByVal bConcatena As Boolean = False) As Integer
        objLista.Items.Clear()
        objLista.ShowItemToolTips = True

        ' When the query is empty, bRsEOF has already closed the recordset, so the list stays
        ' empty and 0 is returned.
        If Not bRsEOF(strQuery) Then
            While Not rs.EOF
                Dim oItem As New ListViewItem
                oItem.Text = Nullo(rs.Fields(strCampo1))

                If Not bConcatena Then
                    ' Once executed, On Error Resume Next stays in force for the rest of the
                    ' procedure, so a missing field name in this or any later step is skipped
                    ' silently rather than raised.
                    On Error Resume Next

                    If strCampo2 <> "" Then
                        oItem.SubItems.Add(Nullo(rs.Fields(strCampo2)))
                    End If

                    If strCampo3 <> "" Then
                        oItem.SubItems.Add(Nullo(rs.Fields(strCampo3)))
                    End If
                Else
                    ' In concatenation mode strCampo2 is appended to the item text and strCampo3
                    ' is not used.
                    oItem.Text &= " " & Nullo(rs.Fields(strCampo2))
                End If

                If strTag <> "" Then
                    oItem.Tag = Nullo(rs.Fields(strTag))
                End If
                oItem.ToolTipText = oItem.Text
                objLista.Items.Add(oItem)

                rs.MoveNext()

                ' DoEvents every 300 items keeps the form responsive while large result sets load.
                If objLista.Items.Count Mod 300 = 0 Then
                    Application.DoEvents()
                End If
            End While

            chiudiConnessione()
        End If

        VisualizzaElenco = objLista.Items.Count
    End Function
    Public Function getDescrizioneFromComposizione(ByVal strIntera As String, ByVal strSeparatore As String) As String
        ' The separator must be present at index 1 or later; otherwise IndexOf gives -1, the
        ' length passed to Substring is negative, and it throws.
        Return strIntera.Substring(0, ((strIntera.IndexOf(strSeparatore) - 1)))
    End Function
#Region "Comparazione Immagini"
    ''' <summary>
    ''' DirectCast requires both images to be Bitmaps; Nothing for either one returns False. Pixels
    ''' are compared one by one with GetPixel over the area the two images share, and any difference
    ''' or any size mismatch returns False.
    ''' </summary>
    Public Function bImmaginiIdentiche(ByVal img1 As Image, ByVal img2 As Image) As Boolean
        Dim bmp1 As Bitmap = DirectCast(img1, Bitmap)
        Dim bmp2 As Bitmap = DirectCast(img2, Bitmap)

        ' Make sure neither image is Nothing.
        If (bmp1 Is Nothing Or bmp2 Is Nothing) Then Return False
        ' Creo una bitmap della stessa grandezza dell'immagine piu' piccola
        Dim w As Integer = Math.Min(bmp1.Width, bmp2.Width)
        Dim h As Integer = Math.Min(bmp1.Height, bmp2.Height)
        Dim bmpDiff As New Bitmap(w, h)
        ' Assumero' che le due figure siano uguali
        Dim flag As Boolean = True
        ' Creo un colore bianco
        Dim neutralColor As Color = Color.White
        ' Creo un colore diverso se le due figure lo sono
        Dim diffColor As Color = Color.Red
        ' Creo un ciclo attraverso la prima riga e la prima colonna dell'immagine piu' piccola 
        ' cosi da poterla leggere tutta' ampiezza per larghezza e possiamo confrontare ogni pixel 
        ' di ogni immagine una per una.
        For i As Integer = 0 To w - 1
            'iniziamo a leggere i per w o larghezza
            For j As Integer = 0 To h - 1
                'iniziano a leggere j per h o height
                ' se la parte di bitmap1 è uguale a bitmap2 settiamo il colore neutrale 
                ' che sarà il bianco
                ' l'equals è un metodo che ci permette di leggere il pixel per pixel
                ' e poi scriverlo nella bmpDiff con il setPixel
                If bmp1.GetPixel(i, j).Equals(bmp2.GetPixel(i, j)) Then
                    bmpDiff.SetPixel(i, j, neutralColor)
                Else
                    ' se invece non è uguale a bitmap2 provvediamo a settare flag su false 
                    ' quindi le immagini non sono uguali 
                    bmpDiff.SetPixel(i, j, diffColor)
                    flag = False
                End If
            Next
        Next
        ' se le bitmap hanno una grandezza diversa 
        ' allora flag deve diventare false
        If (bmp1.Width <> bmp2.Width OrElse bmp1.Height <> bmp2.Height) Then
            flag = False
        End If
        ' se e' tutto ok flag e' true e il disegno e' identico
        If flag = True Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

    ''' <summary>
    ''' Clears lst and imgLst, then adds one item per supported image file found directly in
    ''' pathFileList (subfolders are not scanned), and returns the same lst.
    ''' </summary>
    Public Function CaricaAnteprimaFileInListView(ByRef lst As ListView, ByVal pathFileList As String, ByRef imgLst As ImageList, ByVal sizeImg As Size, _
      ByVal vistaInLst As Short, ByVal pathImg As String) As ListView

        With lst
            .Items.Clear()
            .View = vistaInLst '0 = LargeIcon, 4 = Tile
            imgLst.Images.Clear()
            ' ImageList scales every image it holds to ImageSize, so the size is set before the
            ' thumbnails are added.
            imgLst.ImageSize = sizeImg
            Dim strFile As String
            Dim file As FileInfo

            For Each strFile In Directory.GetFiles(pathFileList)
                file = My.Computer.FileSystem.GetFileInfo(strFile)

                ' The extension must match a whole entry of the list; an empty extension is
                ' rejected.
                If file.Extension <> "" AndAlso (IMMAGINI_SUPPORTATE & ".").ToLower.Contains(file.Extension.ToLower & ".") Then

                    ' Image.FromFile keeps the file open for as long as the image exists, so a
                    ' copy is added and the loaded image is released at once. Images
                    ' are keyed by file name, which the item uses as its image key.
                    Using imgFile As Image = System.Drawing.Image.FromFile(strFile)
                        imgLst.Images.Add(file.Name, New Bitmap(imgFile))
                    End Using

                    .Items.Add("", file.Name, file.Name)

                End If
            Next
            .LargeImageList = imgLst

            .SmallImageList = imgLst

        End With
        Return lst
    End Function
    Public Function GetPercorsoFile(ByVal sFilename As String, ByVal bConSlashFinale As Boolean) As String
        ' A path that already ends in "\" is returned as is, whatever bConSlashFinale says.
        ' Otherwise "C:\dati\foto.jpg" gives "C:\dati", plus "\" when asked.
        If sFilename.EndsWith("\") Then
            GetPercorsoFile = sFilename
        Else
            GetPercorsoFile = FileIO.FileSystem.GetParentPath(sFilename) & IIf(bConSlashFinale, "\", "")
        End If

    End Function

    Public Sub OrdinaInLstView(ByVal lst As ListView, ByVal colonna As Short)

        ' Columns(colonna).ListView is lst itself. Each call toggles the direction and sorts the
        ' list by the text of column colonna.
        With lst.Columns(colonna).ListView
            ' A list that has never been sorted has Sorting = None and so is sorted ascending on
            ' the first click.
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
    ''' tipo 0 gives the culture's short date; 1 and 2 give a six-character year-month-day code
    ''' through invertiData; 3 expands "251223" to "25/12/2023"; any other value returns the text
    ''' unchanged. Examples assume a dd/MM/yyyy short date.
    ''' </summary>
    Public Function FormattaPersonale(ByVal stringa As String, ByVal tipo As Short) As String 'formattazione ds 
        Select Case tipo
            Case 0
                FormattaPersonale = FormatDateTime(stringa, DateFormat.ShortDate) 'DD/MM/YYYY
            Case 1
                FormattaPersonale = invertiData(FormatDateTime(stringa, DateFormat.ShortDate).Replace("/", "")) 'AAMMGG
            Case 2
                FormattaPersonale = invertiData(Replace(stringa, "/", "")) 'AAMMGG
            Case 3
                FormattaPersonale = Left(stringa, 2) & "/" & Mid(stringa, 3, 2) & "/20" & Right(stringa, 2) 'da GGMMAA a GG/MM/AAAA
            Case Else
                FormattaPersonale = stringa

        End Select


    End Function
    Public Function invertiData(ByVal data As String) As String
        ' Takes the last two, middle two (from position 3) and first two characters: "25122023"
        ' gives "231225", and "251223" also gives "231225".
        invertiData = Right(data, 2) & Mid(data, 3, 2) & Left(data, 2)


    End Function
    Private Function IsStessaStrConnDB(ByVal stringa1 As String, ByVal stringa2 As String) As Boolean
        'verifica che il database connesso è uguale a quello aperto
        IsStessaStrConnDB = EstrapolaPathDB(stringa1) = EstrapolaPathDB(stringa2)
    End Function
    ''' <summary>
    ''' Returns the text from "Data source" (matched in any case) up to and including the next ";",
    ''' such as "Data Source=C:\db.mdb;". If the string has no "Data source", InStr returns 0 and
    ''' Mid with a start of 0 throws.
    ''' </summary>
    Private Function EstrapolaPathDB(ByVal stringa As String) As String
        Dim temp As Integer
        Dim stringa2 As String
        temp = InStr(stringa, "Data source", CompareMethod.Text)
        stringa2 = Mid(stringa, temp)
        temp = InStr(stringa2, ";", CompareMethod.Text)
        stringa2 = Mid(stringa2, 1, temp)
        Return stringa2
    End Function
    'False (default) per il nome del file completo di estensione
    ' True per il nome del file senza estensione
    Public Function GetNomeFile(ByVal sFilename As String, Optional ByVal bSenzaEstensione As Boolean = False) As String

        If bSenzaEstensione Then
            ' Drops the last extension, so "foto.jpg" gives "foto".
            GetNomeFile = IO.Path.GetFileNameWithoutExtension(FileIO.FileSystem.GetFileInfo(sFilename).Name)
        Else
            ' Keeps the extension and drops the folder part; GetFileInfo does not require the file
            ' to exist.
            GetNomeFile = FileIO.FileSystem.GetFileInfo(sFilename).Name
        End If

    End Function

    Public Function GetEstensioneFile(ByVal sFileName As String) As String
        ' Includes the leading dot, as in ".jpg"; a name with no extension gives "".
        GetEstensioneFile = FileIO.FileSystem.GetFileInfo(sFileName).Extension

    End Function
    Public Function getStringaXSql(ByVal stringa As String) As String
        'raddoppia gli apici per l'uso nelle query
        getStringaXSql = stringa.Replace("'", "''")

    End Function
    Public Sub ChekkaLstView(ByVal bCheck As Boolean, ByRef lstView As ListView)
        Dim item As ListViewItem
        For Each item In lstView.Items
            item.Checked = bCheck
        Next
    End Sub

    Public Sub CompattaDB(ByVal tmpStrConn As String, ByVal strTbl As String)
    End Sub

    Public Function getCoordinataCentrata(ByVal sContenitore As Integer, ByVal sOggetto As Integer) As Integer
        ' Each size is halved with integer division before subtracting: 800 and 250 give 400 − 125
        ' = 275, and 801 and 251 give the same 275.
        Return (sContenitore \ 2 - sOggetto \ 2)
    End Function
#Region "Maiuscolo"
    Public Function Capitalize(ByVal testo As String) As String
        Dim ti As TextInfo = New CultureInfo("it-IT", False).TextInfo
        ' The text is lowercased first because ToTitleCase leaves all-uppercase words as they are;
        ' "MARIO ROSSI" becomes "Mario Rossi".
        Return ti.ToTitleCase(testo.ToLower())
    End Function
#End Region

    Public Sub IncapsulaForm(ByRef frm As Form, ByRef pan As Panel)
        With frm
            ' A form must stop being top-level before it can be given a control as its parent;
            ' afterwards it fills the panel without a border, and the caller still has to show it.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Parent = pan
            .Dock = DockStyle.Fill
        End With
    End Sub
    ''' <summary>
    ''' The first column becomes the item text and each later column becomes a subitem in column
    ''' order. Every value goes through Nullo, except the tag, which keeps the raw field value.
    ''' </summary>
    Public Sub CaricaRecordsetInListView(ByVal strQuery As String, ByVal lstView As ListView, Optional ByVal bEliminaVuote As Boolean = False, Optional ByVal strTag As String = "")
        With lstView
            .Items.Clear()

            .SuspendLayout()
            Application.DoEvents()
            Dim innerItem As ListViewItem
            Dim I As Integer
            If Not bRsEOF(strQuery) Then

                Do Until rs.EOF
                    innerItem = New ListViewItem()
                    innerItem.Text = Nullo(rs.Fields(0))
                    For I = 1 To rs.Fields.Count - 1
                        If innerItem.SubItems.Count > I Then
                            innerItem.SubItems.Item(I).Text = Nullo(rs.Fields(I))
                        Else
                            innerItem.SubItems.Insert(I, New ListViewItem.ListViewSubItem(Nothing, Nullo(rs.Fields(I))))
                        End If

                    Next
                    If strTag <> "" Then  'riporta il TAG presente nel campo indicato
                        innerItem.Tag = rs.Fields(strTag).Value
                    End If

                    .Items.Add(innerItem)
                    rs.MoveNext()
                Loop
                chiudiConnessione()
            End If
            .ResumeLayout()
        End With
    End Sub

#Region "RicercaListView"
    Public Function getStringaConSpazi(ByVal stringa As String, ByVal totCaratteri As Integer) As String
        ' Appends exactly totCaratteri spaces rather than padding to that length: "ab" with 3
        ' gives "ab   ".
        Return stringa & Space(totCaratteri)
    End Function
    Public Sub RicercaTestoInLstView(ByRef lst As ListView, ByRef txtric As String, Optional ByRef txtassociazione As Object = Nothing)
        Try
            Dim item As ListViewItem = Nothing
            With lst
                If txtric <> "" Then
                    ' Prefix search starting at index 0 that also checks subitems; the first match
                    ' wins. An empty search leaves item as Nothing, which clears any earlier
                    ' highlighting below.
                    item = .FindItemWithText(txtric, True, 0, True)
                    If Not item Is Nothing Then
                        item.EnsureVisible()
                        item.Selected = True
                    End If
                End If

                ImpostaLstItemTrovato(item, lst, txtassociazione)

                ' FocusedItem is set even when nothing was found, in which case it is Nothing.
                .FocusedItem = item
            End With
        Catch ex As Exception
            If Err.Number <> 0 Then MsgBox(Err.Number & Space(1) & Err.Description, MsgBoxStyle.Critical, "Errore")

        End Try
    End Sub
    Private Sub ImpostaLstItemTrovato(ByRef lst As ListViewItem, ByVal lstView As ListView, Optional ByVal associa As Object = Nothing)
        Dim lstItem As ListViewItem
        For Each lstItem In lstView.Items
            ' Only the matching item is drawn bold and red.
            If Not lst Is Nothing AndAlso lst.Text = lstItem.Text Then

                lstItem.Font = New Font(lstItem.Font, FontStyle.Bold)
                lstItem.ForeColor = Color.Red
            Else
                lstItem.Font = New Font(lstItem.Font, FontStyle.Regular)
                lstItem.ForeColor = Color.Black
            End If
        Next
        ' The associated control receives the found text only when there was a match; otherwise
        ' its text is left as it was.
        If Not associa Is Nothing AndAlso Not lst Is Nothing Then
            associa.Text = lst.Text
        End If

    End Sub

#End Region

End Module
