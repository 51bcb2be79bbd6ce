Imports System.Globalization
Imports ADODB

Module mdlGenericFunction

#Region "Variabili"

    Public cn As New Connection
    Public cn2 As New Connection
    Public rs As New Recordset
    Public rs2 As New Recordset
    Public strConn As String

#End Region

#Region "Costanti"

    Public Const FILTRO_IMMAGINI As String = "Formati di immagine supportati (*.bmp,*.wmf,*.emf,*.jpeg,*.jpg,*.gif)|*.bmp;*.wmf;*.emf;*.jpeg;*.jpg;*.gif"
    Public Const IMMAGINI_SUPPORTATE As String = ".bmp.wmf.emf.jpeg.jpg.gif"

#End Region

#Region "Enumeratori"

    Public Enum tipoFormat
        DATACOMPLETA_TO_DATARIDOTTA  'Formatta una data da m/d/yyyy a dd/MM/yyyy
        DATACOMPLETA_TO_DATAINVERSA 'Formatta una data da m/d/yyyy a yyyyMMdd
        DATARIDOTTA_TO_DATAINVERSA  'Formatta una data da dd/MM/yyyy a yyyyMMdd
        STRINGA_TO_DATARIDOTTA  'Formatta una stringa da ggmmaa a dd/MM/yyyy
    End Enum

#End Region

    ''' <summary>
    ''' Fa pausa per il tempo indicato in INGRESSO
    ''' </summary>
    ''' <param name="HowLong">Intervallo di pausa espressa in secondi</param>
    Public Sub Delay(ByRef HowLong As Integer)
        Dim nowDate As Date
        Dim DueDate As Date
        nowDate = Now : DueDate = Now
        DueDate = DueDate.AddSeconds(HowLong)
        While DueDate > nowDate
            Application.DoEvents()
            nowDate = Now
        End While
    End Sub

    ''' <summary>
    ''' Restituisce TRUE se esiste un file in locale
    ''' </summary>
    ''' <param name="FileName">Stringa indicante il percorso del file</param>
    ''' <returns>Ritorna TRUE se il file INDICATO esiste</returns>
    ''' <remarks>None</remarks>
    Public Function FileExists(ByVal FileName As String) As Boolean
        FileExists = My.Computer.FileSystem.FileExists(FileName)
    End Function
    Public Function DirectoryExists(ByVal FileName As String) As Boolean
        DirectoryExists = My.Computer.FileSystem.DirectoryExists(FileName)
    End Function
    ''' <summary>
    ''' Verifica che il carattere immesso sia un numero
    ''' </summary>
    ''' <param name="ValAscii">Valore per il carattere immesso</param>
    ''' <param name="txt">Textbox nella quale verrà contenuto il carattere immesso dall'utente</param>
    ''' <returns>Ritorna FALSE se il carattere digitato è un numero altrimenti ritorna TRUE</returns>
    ''' <remarks></remarks>
    Public Function NotNumeric(ByRef ValAscii As Short, ByRef txt As Object, Optional ByVal defZero As Object = Nothing) As Boolean

        If ValAscii = Keys.Back Then  'Ammette il back space 
            If Len(txt.Text) = 1 Then
                ValAscii = 0
                If IsNothing(defZero) Then
                    txt.Text = 1
                Else
                    txt.Text = 0
                End If
                Return True
            End If
        ElseIf (ValAscii < Keys.D0 Or ValAscii > Keys.D9) Then
            ValAscii = 0
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Funzione che trasforma ogni carattere digitato nella rispettiva lettera maiuscola
    ''' </summary>
    ''' <param name="KeyAscii">Valore ASCII del carattere</param>
    ''' <returns>Ritorna un short indicante il valore ascii del carattere di ritorno</returns>
    ''' <remarks></remarks>
    Public Function Upper(ByVal KeyAscii As Short) As Short
        'Rende le varibili Maiuscole
        If (KeyAscii > 96 And KeyAscii < 123) Then
            KeyAscii = KeyAscii - 32
        End If
        Return KeyAscii
    End Function
    ''' <summary>
    ''' Restituisce zero se il valore è vuoto
    ''' </summary>
    ''' <param name="x">Valore da controllare</param>
    ''' <returns>Restituisce "0" se il valore è vuoto, altrimenti il valore stesso</returns>
    ''' <remarks></remarks>
    Public Function VuotoNumero(ByVal x As String) As String
        If Trim(x) = "" Then
            Return 0
        Else
            Return x
        End If
    End Function
    ''' <summary>
    ''' Ritorna la stringa senza l'ultimo carattere come richiesto
    ''' </summary>
    ''' <param name="testo">Stringa in ingresso</param>
    ''' <param name="nCaratteri">Numero dei caratteri finali da eliminare.</param>
    ''' <returns>Una stringa senza l'ultimo carattere.</returns>
    ''' <remarks>La tutela dei null è già compresa all'interno della funzione stessa, qualora la stringa in ingresso risultasse vuota la funzione ritornerà stringa vuota</remarks>
    Public Function getStringaSenzaFinale(ByVal testo As String, ByVal nCaratteri As Short) As String
        If String.IsNullOrEmpty(testo) Then Return String.Empty
        getStringaSenzaFinale = testo.Substring(0, Len(testo) - nCaratteri)
    End Function
    ''' <summary>
    ''' Verifica che il periodo indicato in ingresso sia valido, ossia che la data INIZIO sia MINORE dalla data FINE
    ''' </summary>
    ''' <param name="x">Data INIZIO periodo da controllare</param>
    ''' <param name="y">Data FIne periodo da controllare</param>
    ''' <param name="msgErrore">Eventuale presenza di un parametro, se settato verrà visualizzato un messaggio di errore in caso di DATA FINALE minore della DATA INZIALE</param>
    ''' <returns>Ritorna TRUE se la data DAL è MINORE o uguale alla data AL</returns>
    Public Function verificaDate(ByVal x As String, ByVal y As String, Optional ByVal msgErrore As Object = Nothing) As Boolean
        Dim Dal As Date = CDate(x)
        Dim Al As Date = CDate(y)
        'confronta le date
        If Dal <= Al Then
            Return True
        Else
            If Not IsNothing(msgErrore) Then MessageBox.Show("La data finale inserita è precedente alla data iniziale!", "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Procedura di output che visualizza il dialogo nell'acceso alla funzione nel caso non si sia in possesso delle credenziali.
    ''' </summary>
    ''' <remarks>None</remarks>
    Public Sub MostraMsgPrivilegi()
        MessageBox.Show("Non si dispone dei privilegi necessari per accedere alla funzione!", "ACCESSO NEGATO", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Formatta un numero con due posizioni decimali
    ''' </summary>
    ''' <param name="valore">Valore da formattare in formato euro.</param>
    ''' <returns>Ritorna la stringa formatta, indipendentemente dal input in ingresso.</returns>
    ''' <remarks>Non vengono tutelate tutte e tre le formattazioni quali date, orari e date con orari</remarks>
    Public Function FormattaInEuro(ByVal valore As Object) As String
        If TypeOf valore Is Field Then
            valore = Nullo(valore)
        End If
        valore = VuotoNumero(valore)
        Return FormatNumber(CStr(valore), 2)
    End Function
    ''' <summary>
    ''' Formatta una data
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="inverso"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getFormatoData(ByVal x As Object, Optional inverso As Object = Nothing) As String
        Dim d As Date
        d = Date.Parse(x)
        If IsNothing(inverso) Then
            Return Format(d, "dd/MM/yyyy")
        Else
            Return Format(d, "MM/dd/yyyy")
        End If
    End Function
    ''' <summary>
    ''' Restituisce una stringa vuota se il suo valore è nullo o se il suo contenuto 
    ''' è una stringa vuota, altrimento restituisce il proprio valore
    ''' </summary>
    ''' <param name="campo">Variabile stringa</param>
    ''' <returns>Ritorna una stringa</returns>
    ''' <remarks></remarks>
    Public Function Nullo(ByVal campo As Field) As String
        'se in campo è contenuto uno nullo allora torna ""
        If IsDBNull(campo.Value) Then
            Return ""
        Else
            'altrimenti torna il suo contenuto
            Return campo.Value
        End If
    End Function
    ''' <summary>
    ''' Se il testo è vuoto allora ritorna una stringa vuota
    ''' </summary>
    ''' <param name="testo">Variabile stringa in ingresso</param>
    ''' <returns>Ritorna il testo</returns>
    ''' <remarks></remarks>
    Public Function Vuoto(ByVal testo As String) As String
        If testo = "" Then
            Return ""
        Else
            Return testo
        End If
    End Function
    ''' <summary>
    ''' Vvisualizza in combo
    ''' </summary>
    ''' <param name="objCombo">Combobox</param>
    ''' <param name="strQuery">Stringa query</param>
    ''' <param name="strCampo">Campo</param>
    ''' <param name="strCampo2">Descrizione del campo nella tabella associata al Recordset</param>
    ''' <remarks></remarks>
    Public Sub VisualizzaInCombo(ByRef objCombo As ComboBox, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing)

        apriConnessione(strQuery)

        objCombo.Items.Clear()

        'carico la combo con la visualizzazione della componente del titolo
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields.Item(strCampo).Value) Then
                If Not IsNothing(strCampo2) Then
                    objCombo.Items.Add(rs.Fields.Item(strCampo).Value & Space(1) & rs.Fields.Item(strCampo2).Value)
                Else
                    objCombo.Items.Add(rs.Fields.Item(strCampo).Value)
                End If
            End If
            rs.MoveNext()
        Loop

        chiudiConnessione()

    End Sub
    ''' <summary>
    ''' Visualizza in combo
    ''' </summary>
    ''' <param name="objCombo">Combobox</param>
    ''' <param name="strQuery">Stringa query</param>
    ''' <param name="strCampo">Campo</param>
    ''' <param name="strCampo2">Descrizione del campo nella tabella associata al Recordset</param>
    ''' <remarks></remarks>
    Public Sub VisualizzaInCombo(ByRef objCombo As fgen.clsMyCombo, ByVal strQuery As String, ByVal strCampo As String, Optional ByVal strCampo2 As Object = Nothing, Optional ByVal strPrimoElementoZero As String = "")

        Dim N As Long = 0

        apriConnessione(strQuery)

        objCombo.Items.Clear()

        'inserisce come elemento zero il valore passato in strPrimoElementoZero
        If Not String.IsNullOrEmpty(strPrimoElementoZero) Then
            objCombo.Items.Add(strPrimoElementoZero)
            objCombo.ItemData(0) = 0
        End If

        'carico la combo con la visualizzazione della componente del titolo
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields(strCampo).Value) Then
                If Not IsNothing(strCampo2) Then
                    N = objCombo.Items.Add(rs.Fields(strCampo).Value & Space(1) & rs.Fields(strCampo2).Value)
                Else
                    N = objCombo.Items.Add(rs.Fields(strCampo).Value)
                End If
                objCombo.ItemData(N) = rs.Fields(0).Value
                objCombo.Tag = rs.Fields(0).Value

            End If
            rs.MoveNext()

        Loop

        chiudiConnessione()

    End Sub
    ''' <summary>
    ''' Apri connessione al database
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub apriConn()

        If cn Is Nothing OrElse cn.ConnectionString <> strConn Then
            cn = New Connection
            cn.ConnectionTimeout = 20
            cn.Mode = ConnectModeEnum.adModeReadWrite
        End If

        Try
            cn.Open(strConn)
        Catch ex As Exception
            If ex.Message = "Password non valida." Then
                MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbNewLine & "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Environment.Exit(0)
            Else
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Chiude la connessione al database
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub chiudiConn()

        If Not IsNothing(cn) Then
            If cn.State = ObjectStateEnum.adStateOpen Then
                cn.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Apre la connessione Rs per eseguire query sul database
    ''' </summary>
    ''' <param name="sql">query</param>
    ''' <param name="bRs2">tipo recordset</param>
    ''' <remarks></remarks>
    Public Sub apriConnessione(ByVal sql As String, Optional ByVal bRs2 As Boolean = False)
        If Not IsNothing(cn) Then
            If cn.State = ObjectStateEnum.adStateClosed Then
                Try
                    cn.Open(strConn)
                Catch ex As Exception
                    Select Case ex.Message
                        Case "Password non valida."
                            MessageBox.Show("Il database in uso non corrisponde alla versione del programma installato." & vbNewLine & "Il programma verrà terminato.", "DATABASE NON RICONOSCIUTO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Environment.Exit(0)
                        Case Else
                            MessageBox.Show(ex.Message)
                    End Select
                End Try
            End If
        Else
            apriConn()
        End If

        If Not bRs2 Then
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then
                chiudiConn()
                apriConn()
            End If
            'chiude prima di riaprire qualora sia possibile
            If Not IsNothing(rs) Then
                If rs.State = ObjectStateEnum.adStateOpen Then
                    rs.Close()
                End If
            End If

            'per qualche motivo in certi casi, la prima query che viene eseguita va in errore
            Try
                rs = New Recordset
                rs.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Catch ex As Exception
                rs = Nothing
                rs = New Recordset
                rs.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            End Try

        Else
            If Not IsStessaStrConnDB(cn.ConnectionString, strConn) Then
                chiudiConn()
                apriConn()
            End If
            'chiude prima di riaprire qualora sia possibile
            If Not IsNothing(rs2) Then
                If rs2.State = ObjectStateEnum.adStateOpen Then rs2.Close()
                rs2 = Nothing
            End If

            'per qualche motivo in certi casi, la prima query che viene eseguita va in errore

            Try
                rs2 = New Recordset
                rs2.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Catch ex1 As Exception
                rs2 = Nothing
                rs2 = New Recordset
                rs2.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Determina la chiusura del recordset RS2
    ''' </summary>
    ''' <param name="bRs2"></param>
    ''' <remarks>Se passato un valore TRUE il jolly bRs2 allora viene chiuso il recordset secondario</remarks>
    Public Sub chiudiConnessione(Optional ByVal bRs2 As Boolean = False)

        If Not bRs2 Then
            Try
                If (rs.State = ObjectStateEnum.adStateOpen) Then
                    rs.Close()
                    rs = Nothing
                End If
            Catch ex1 As Exception
                'per qualche motivo in certi casi, va in errore un close perchè il nuovo rs è stato inizializzato prima
                rs = New Recordset
                chiudiConnessione(bRs2)
            End Try

            Try
                If cn.State = ObjectStateEnum.adStateOpen Then
                    cn.Close()
                    cn = Nothing
                End If
            Catch ex2 As Exception
                cn = New Connection
                chiudiConnessione(bRs2)
            End Try
        Else
            Try
                rs2.Close()
                rs2 = Nothing
            Catch ex1 As Exception
                rs2 = Nothing
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Esegue una query
    ''' </summary>
    ''' <param name="sql">Query da eseguire</param>
    ''' <remarks></remarks>
    Public Sub eseguiQuery(ByVal sql As String)

        Dim bChiudiConn As Boolean

        If Not IsNothing(cn) Then
            If cn.State = ObjectStateEnum.adStateClosed Then
                cn.Open(strConn)
                bChiudiConn = True
            Else
                bChiudiConn = False
            End If
        Else
            apriConn()
            bChiudiConn = True
        End If

        Try
            cn.Execute(sql)
        Finally
            If bChiudiConn = True Then
                cn.Close()
                cn = Nothing
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Ritorna TRUE se l'insieme è vuoto
    ''' </summary>
    ''' <param name="sql">query da eseguire</param>
    ''' <param name="bRs2">variabile boolean per la scelta del tipo di recordset</param>
    ''' <returns>Ritorna True o False a seconda dei casi</returns>
    ''' <remarks></remarks>
    Public Function bRsEOF(ByVal sql As String, Optional ByVal bRs2 As Boolean = False) As Boolean

        If Not bRs2 Then
            apriConnessione(sql)

            If rs.EOF = True Then
                chiudiConnessione()
                Return True
            Else
                Return False
            End If
        Else
            apriConnessione(sql, True)

            If rs2.EOF = True Then
                chiudiConnessione(True)
                Return True
            Else
                Return False
            End If

        End If
    End Function
    ''' <summary>
    ''' Calcola in prezzo tariffa moltiplicato al tempo trascorso
    ''' </summary>
    ''' <param name="tempoTrascorso">tempo in ore e minuti</param>
    ''' <param name="prezzoOra">tariffa/prezzo orario</param>
    ''' <returns>Ritorna il Prezzo dell'orario applicato al tempo di utilizzo</returns>
    ''' <remarks></remarks>
    Public Function CalcolaPrezzoTariffaAllOra(ByVal tempoTrascorso As String, ByVal prezzoOra As String)

        Dim oreRiprod As String
        Dim prezzoMinuto As String
        Dim prezzoTariffa As String

        'calcola i minuti trascorsi
        oreRiprod = Val(Split(tempoTrascorso, ".")(0)) * 60 + Val(Split(tempoTrascorso, ".")(1))
        'calcola in prezzo per minuto
        prezzoMinuto = CDbl(prezzoOra) / 60
        'calcola il prezzo della tariffa proporzionale alla permanenza in minuti nella struttura
        prezzoTariffa = (CDbl(oreRiprod) * prezzoMinuto)
        'formattazione del prezzo tariffa
        Return FormattaInEuro(prezzoTariffa)

    End Function
    ''' <summary>
    ''' Formatta la stringa
    ''' </summary>
    ''' <param name="orario">Stringa</param>
    ''' <param name="bSecondi"></param>
    ''' <returns>Ritorna la stringa</returns>
    ''' <remarks></remarks>
    Public Function FormattaInOreMinuti(ByVal orario As String, Optional ByVal bSecondi As Object = Nothing) As String
        If String.IsNullOrEmpty(orario) Then Return String.Empty
        If Len(orario) < 3 Then
            orario = orario & ".00"
        End If
        If IsNothing(bSecondi) Then
            Return FormatDateTime(CDate(orario), DateFormat.ShortTime)
        Else
            Return FormatDateTime(CDate(orario), DateFormat.LongTime)
        End If
    End Function
    ''' <summary>
    ''' Permette l'inserimento di numeri e virgole nella casella di testo
    ''' </summary>
    ''' <param name="KeyAscii">Valore ascii del carattere digitato</param>
    ''' <param name="obj">Controllo sul quale applicare la formattazione del testo inserito</param>
    ''' <remarks></remarks>
    Public Sub ControllaInserimentoEuro(ByRef KeyAscii As Short, ByRef obj As Object)

        If KeyAscii = 46 Then
            KeyAscii = 44 'cambia il punto con la virgola
        ElseIf (KeyAscii < Keys.D0 Or KeyAscii > Keys.D9) And Not KeyAscii = 44 And Not KeyAscii = Keys.Back Then
            'controlla che inserisca o un numero o una virgola oppure il tasto backspace
            KeyAscii = 0
            Exit Sub
        End If
        'se nella casella di testo è già stata inserita una virgola e viene ridigitata allora annullo il carattere inserito
        If Not InStr(1, obj.Text, ",", vbTextCompare) = 0 Or Not InStr(1, obj.Text, ".", vbTextCompare) = 0 Then
            If KeyAscii = 44 Or KeyAscii = 46 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Controlla se il dato inserito nella CASELLA DI TESTO è SINTATTICAMENTE CORRETTO
    ''' </summary>
    ''' <param name="obj">Controllo sul quale applicare la formattazione del testo inserito.</param>
    ''' <returns>Ritorna TRUE se il prezzo inserito è corretto.</returns>
    ''' <remarks></remarks>
    Public Function ControllaEuroInserito(ByRef obj As Object) As Boolean
        If obj.Text <> "" Then  'il testo nella ref è diverso da vuoto
            'controlla che all'inzio e al termine della stringa non ci sia la virgola
            'se così fosse allora e in posizione errata quindi messaggio e ritorna 0
            If Left(obj.Text, 1) = "," Or Right(obj.Text, 1) = "," Then
                MessageBox.Show("Inserire correttamente un prezzo in Euro")
                Return False
            End If
            obj.Text = FormattaInEuro(obj.Text)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Ritorna il valore di un campo tramite la creazione di un recordset secondario non riciclato utilizzato solo per la restituzione singola di un campo.
    ''' </summary>
    ''' <param name="tbl">Tabella da interrogare.</param>
    ''' <param name="condizione">Condizione del recordset.</param>
    ''' <param name="campoVoluto">Campo da restituire.</param>
    ''' <param name="bConcatena">Parametro a scelta.</param>
    ''' <param name="strConnessione">Scelta di effettuare la connessione su un altro database.</param>
    ''' <returns>Restituisce il valore di ritorno del campo indicato dei parametri.</returns>
    ''' <remarks>Il record secondario viene chiuso, dopo l'utilizzo e il passaggio precedentemte descritto, dunque la funzione è autoalimentante</remarks>
    Public Function getCampoDaRs(ByVal tbl As String, ByVal condizione As String, ByVal campoVoluto As String, Optional ByVal bConcatena As Object = Nothing, Optional ByVal strConnessione As Object = Nothing) As String
        getCampoDaRs = ""
        If IsNothing(strConnessione) Then
            If Not bRsEOF("Select " & campoVoluto & " from " & tbl & " where " & condizione, True) Then
                getCampoDaRs = Nullo(rs2.Fields(0))
                If Not IsNothing(bConcatena) Then getCampoDaRs = getCampoDaRs & " " & Nullo(rs2.Fields(1))
                chiudiConnessione(True)
            End If
        Else
            cn2 = New Connection
            cn2.Open(CStr(strConnessione))
            'crea un recordset nuovo
            rs2 = New Recordset
            'controlla se è aperto
            If rs2.State = ObjectStateEnum.adStateOpen Then
                rs2.Close()
            End If
            rs2.Open("Select " & campoVoluto & " from " & tbl & " where " & condizione, cn2, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            'se recordeset non è EOF
            If Not rs2.EOF Then
                getCampoDaRs = Nullo(rs2.Fields(0))
                If Not IsNothing(bConcatena) Then getCampoDaRs = getCampoDaRs & " " & Nullo(rs2.Fields(1))
            End If
            'chiude il recordeset
            chiudiConnessione(True)
            'chiude la conessione
            cn2.Close()
            cn2 = Nothing
        End If
    End Function
    ''' <summary>
    ''' Conta i giorni intercorsi nel periodo inseiro fra DAL in e AL in
    ''' </summary>
    ''' <param name="limite1">Limite 1</param>
    ''' <param name="limite2">Limite 2</param>
    ''' <param name="dal">Dal</param>
    ''' <param name="al">Al</param>
    ''' <param name="somma">Somma</param>
    ''' <param name="bFine">Variabile</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function contaGiorni(ByVal limite1 As Field, ByVal limite2 As Field, ByVal dal As DateTime, ByVal al As DateTime, ByVal somma As Short, ByVal bFine As Boolean) As Object
        Dim s As Object = 0
        Dim i As Short
        Dim st As Short
        Dim l1 As DateTime
        Dim l2 As DateTime
        If Nullo(limite1) = "" Or Nullo(limite2) = "" Then bFine = False : GoTo OuttaHere
        l1 = CDate(limite1.Value)
        l2 = CDate(limite2.Value)
        'verifica che le date siano nello stesso anno
        If Year(dal) = Year(al) Then        'CASO 1:Dal e Al nello stesso anno
            'verifica che i limiti non stiano su un anno diverso rispetto a dal e al
            If Year(l1) <> Year(dal) Then   'L1 deve essere dello stesso anno di dal
                limite1.Value = DateAdd(DateInterval.Year, Year(dal) - Year(l1), limite1.Value)
                limite2.Value = DateAdd(DateInterval.Year, Year(al) - Year(l2), limite2.Value)
                l1 = CDate(limite1.Value)
                l2 = CDate(limite2.Value)
            End If
            If Month(dal) >= Month(l1) And Month(al) <= Month(l2) And dal >= l1 And al <= l2 Then
                'L1 <= Dal <= Al <= L2
                s = DateDiff(DateInterval.Day, dal, al) + 1
                bFine = True
                limite1.Value = limite1.OriginalValue
                limite2.Value = limite2.OriginalValue
                GoTo OuttaHere
            ElseIf Month(dal) >= Month(l1) And Month(al) >= Month(l2) And dal >= l1 And al >= l2 Then
                s = DateDiff(DateInterval.Day, dal, l2) + 1
            ElseIf Month(dal) <= Month(l1) And Month(al) <= Month(l2) And dal <= l1 And al <= l2 Then
                s = DateDiff(DateInterval.Day, l1, al) + 1
            ElseIf Month(dal) <= Month(l1) And Month(l2) <= Month(al) And dal <= l1 And l2 <= al Then
                s = DateDiff(DateInterval.Day, l1, l2) + 1
            End If
        Else
            'CASO 2:Dal e Al in anni diversi
            Dim ii As Short = 0
            st = contaGiorni(limite1, limite2, dal, New Date(Year(dal), 12, 31), somma, bFine)
            'trova il N° degli anni che intercorrono fra l'anno iniziale e quello finale
            ii = Year(al) - Year(dal)               'Differenza anni al-dal
            s = st
            For i = 1 To ii
                'fiso un anno per limiti in avanti
                limite1.Value = DateAdd(DateInterval.Year, 1, limite1.Value)
                limite2.Value = DateAdd(DateInterval.Year, 1, limite2.Value)
                If i = ii Then
                    st = contaGiorni(limite1, limite2, New Date(Year(al), 1, 1), al, somma, bFine)
                Else
                    st = contaGiorni(limite1, limite2, New Date(Year(limite1.Value), 1, 1), New Date(Year(limite1.Value), 12, 31), somma, bFine)
                End If
                s = s + st
            Next
        End If
        If s < 0 Then s = 0
        limite1.Value = limite1.OriginalValue
        limite2.Value = limite2.OriginalValue
        bFine = False
OuttaHere:
        Return s
    End Function
    ''' <summary>
    ''' Controlla che la connessione al database sia disponibile
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function bConnessioneOK() As Boolean

        Try
            Err.Clear()
            chiudiConn()
            cn = New Connection
            cn.ConnectionTimeout = 15
            cn.Open(strConn)
            cn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Visualizza elenco di un particolare database
    ''' </summary>
    ''' <param name="objLista">Oggetto lista</param>
    ''' <param name="strQuery">Stringa Query</param>
    ''' <param name="strCampo1">Campo 1</param>
    ''' <param name="strCampo2">Campo 2</param>
    ''' <param name="strCampo3">Campo 3</param>
    ''' <param name="strTag">Tag</param>
    ''' <param name="bConcatena">bConcatena</param>
    ''' <returns>Numero di item ObjLista</returns>
    ''' <remarks></remarks>
    Public Function VisualizzaElenco(ByRef objLista As ListView, ByVal strQuery As String, ByVal strCampo1 As String,
                                            Optional ByVal strCampo2 As String = "",
                                            Optional ByVal strCampo3 As String = "",
                                            Optional ByVal strTag As String = "",
                                            Optional ByVal bConcatena As Boolean = False) As Integer

        objLista.Items.Clear()
        objLista.ShowItemToolTips = True

        If bRsEOF(strQuery) = False Then
            Do While Not rs.EOF
                'dim î come item listview
                Dim i As New ListViewItem
                'valorizza î con il campo il rs
                i.Text = Nullo(rs.Fields(strCampo1))
                If bConcatena = False Then
                    'gestione errore: campi=nothing
                    On Error Resume Next
                    If strCampo2 <> "" Then i.SubItems.Add(Nullo(rs.Fields(strCampo2)))           'sottoitem 1
                    If strCampo3 <> "" Then i.SubItems.Add(Nullo(rs.Fields(strCampo3)))           'sottoitem 2
                Else
                    If bConcatena Then
                        i.Text &= " " & Nullo(rs.Fields(strCampo2))
                    End If
                End If
                'valorizza tag
                If strTag <> "" Then i.Tag = Nullo(rs.Fields(strTag))
                'mostra il suggerimento del testo come item
                i.ToolTipText = i.Text
                'aggiunge l'item î a objLista
                objLista.Items.Add(i)
                rs.MoveNext()           'passa al successivo record
                'esegue un evento ogni 300 iterazioni
                If objLista.Items.Count Mod 300 = 0 Then Application.DoEvents()
            Loop

            chiudiConnessione()
        End If

        Return objLista.Items.Count

    End Function
    ''' <summary>
    ''' Restituisce la parte della stringa che precede il separatore
    ''' </summary>
    ''' <param name="strIntera">Stringa composta</param>
    ''' <param name="strSeparatore">Separatore</param>
    ''' <returns>La descrizione</returns>
    ''' <remarks></remarks>
    Public Function getDescrizioneFromComposizione(ByVal strIntera As String, ByVal strSeparatore As String) As String
        Return strIntera.Substring(0, strIntera.IndexOf(strSeparatore) - 1)
    End Function
    ''' <summary>
    ''' Confronta due immagini pixel per pixel
    ''' </summary>
    ''' <param name="img1">Prima immagine</param>
    ''' <param name="img2">Seconda immagine</param>
    ''' <returns>Ritorna TRUE se le immagini sono identiche</returns>
    ''' <remarks></remarks>
    Public Function bImmaginiIdentiche(ByVal img1 As Image, ByVal img2 As Image) As Boolean
        Dim bIdentiche As Boolean
        Dim bmp1 As Bitmap = CType(img1, Bitmap)
        Dim bmp2 As Bitmap = CType(img2, Bitmap)

        If bmp1 Is Nothing Or bmp2 Is Nothing Then
            Return False
        End If

        Dim bmpDiff As Bitmap
        Dim colUguale As Color
        Dim altezza As Integer
        Dim colDiverso As Color
        Dim larghezza As Integer = Math.Min(bmp1.Width, bmp2.Width)
        altezza = Math.Min(bmp1.Height, bmp2.Height)
        bmpDiff = New Bitmap(larghezza, altezza)
        bIdentiche = True
        colUguale = Color.White
        colDiverso = Color.Red

        For x As Integer = 0 To larghezza - 1
            For y As Integer = 0 To altezza - 1
                If bmp1.GetPixel(x, y).Equals(bmp2.GetPixel(x, y)) Then
                    bmpDiff.SetPixel(x, y, colUguale)
                Else
                    bmpDiff.SetPixel(x, y, colDiverso)
                    bIdentiche = False
                End If
            Next
        Next

        If bmp1.Width <> bmp2.Width OrElse bmp1.Height <> bmp2.Height Then
            bIdentiche = False
        End If

        If bIdentiche Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Carica in una listview l'anteprima delle immagini contenute in una cartella
    ''' </summary>
    ''' <param name="lst">ListView di destinazione</param>
    ''' <param name="pathFileList">Cartella da cui leggere i file</param>
    ''' <param name="imgLst">ImageList delle anteprime</param>
    ''' <param name="sizeImg">Dimensione delle anteprime</param>
    ''' <param name="vistaInLst">Tipo di vista della listview</param>
    ''' <param name="pathImg">Percorso immagini</param>
    ''' <returns>La listview caricata</returns>
    ''' <remarks></remarks>
    Public Function CaricaAnteprimaFileInListView(ByRef lst As ListView, ByVal pathFileList As String, ByRef imgLst As ImageList, ByVal sizeImg As Size, ByVal vistaInLst As Short, ByVal pathImg As String) As ListView
        Dim fi As IO.FileInfo
        Dim sFile As String

        With lst
            .Items.Clear()
            .View = vistaInLst
            imgLst.Images.Clear()
            imgLst.ImageSize = sizeImg

            For Each sFile In IO.Directory.GetFiles(pathFileList)
                fi = My.Computer.FileSystem.GetFileInfo(sFile)
                If fi.Extension <> "" AndAlso (IMMAGINI_SUPPORTATE.ToLower() & ".").Contains(fi.Extension.ToLower() & ".") Then
                    Using img As Image = Image.FromFile(sFile)
                        imgLst.Images.Add(fi.Name, New Bitmap(img))
                    End Using
                    .Items.Add("", fi.Name, fi.Name)
                End If
            Next

            .LargeImageList = imgLst
            .SmallImageList = imgLst
        End With

        Return lst
    End Function
    ''' <summary>
    ''' Ritorna il percorso della cartella che contiene il file
    ''' </summary>
    ''' <param name="sFilename">Nome File</param>
    ''' <param name="bConSlashFinale">True se con la barra finale</param>
    ''' <returns>Il percorso</returns>
    ''' <remarks></remarks>
    Public Function GetPercorsoFile(ByVal sFilename As String, ByVal bConSlashFinale As Boolean) As String
        If sFilename.EndsWith("\") Then
            Return sFilename
        End If
        Return FileIO.FileSystem.GetParentPath(sFilename) & IIf(bConSlashFinale, "\", "")
    End Function
    ''' <summary>
    ''' Ordina la listview invertendo l'ordinamento corrente
    ''' </summary>
    ''' <param name="lst">Listview da ordinare</param>
    ''' <param name="colonna">Colonna</param>
    ''' <remarks></remarks>
    Public Sub OrdinaInLstView(ByVal lst As ListView, ByVal colonna As Short)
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
    ''' Formatta la stringa secondo il tipo indicato
    ''' </summary>
    ''' <param name="stringa">Stringa da formattare</param>
    ''' <param name="tipo">Tipo di formattazione (tipoFormat)</param>
    ''' <returns>La stringa formattata</returns>
    ''' <remarks></remarks>
    Public Function FormattaPersonale(ByVal stringa As String, ByVal tipo As Short) As String
        Select Case tipo
            Case tipoFormat.DATACOMPLETA_TO_DATARIDOTTA
                Return FormatDateTime(CDate(stringa), DateFormat.ShortDate)
            Case tipoFormat.DATACOMPLETA_TO_DATAINVERSA
                Return invertiData(FormatDateTime(CDate(stringa), DateFormat.ShortDate).Replace("/", ""))
            Case tipoFormat.DATARIDOTTA_TO_DATAINVERSA
                Return invertiData(Replace(stringa, "/", ""))
            Case tipoFormat.STRINGA_TO_DATARIDOTTA
                Return Left(stringa, 2) & "/" & Mid(stringa, 3, 2) & "/20" & Right(stringa, 2)
            Case Else
                Return stringa
        End Select
    End Function
    ''' <summary>
    ''' Inverte l'ordine di giorno, mese e anno della data
    ''' </summary>
    ''' <param name="data">Data senza separatori</param>
    ''' <returns>La data invertita</returns>
    ''' <remarks></remarks>
    Public Function invertiData(ByVal data As String) As String
        Return IIf(Len(data) = 8, Right(data, 4), Right(data, 2)) & Mid(data, 3, 2) & Left(data, 2)
    End Function
    ''' <summary>
    ''' Ritorna TRUE se le due connessioni puntano allo stesso database
    ''' </summary>
    ''' <param name="stringa1">Connessione 1</param>
    ''' <param name="stringa2">Connessione 2</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsStessaStrConnDB(ByVal stringa1 As String, ByVal stringa2 As String) As Boolean

        Return EstrapolaPathDB(stringa1) = EstrapolaPathDB(stringa2)

    End Function
    ''' <summary>
    ''' Ritorna il percorso
    ''' </summary>
    ''' <param name="stringa">Stringa ricevuta</param>
    ''' <returns>Ritorna la stringa</returns>
    ''' <remarks></remarks>
    Private Function EstrapolaPathDB(ByVal stringa As String) As String

        Dim i As Integer
        Dim strAppoggio As String

        i = InStr(stringa, "Data source", vbTextCompare)
        strAppoggio = Mid(stringa, i)
        i = InStr(strAppoggio, ";", vbTextCompare)
        strAppoggio = Mid(strAppoggio, 1, i)

        Return strAppoggio

    End Function
    ''' <summary>
    ''' Ritorna il nome del File ricevuto
    ''' </summary>
    ''' <param name="sFilename">Nome File</param>
    ''' <param name="bSenzaEstensione">True se senza est.</param>
    ''' <returns>Restituisce il nome file</returns>
    ''' <remarks></remarks>
    Public Function GetNomeFile(ByVal sFilename As String, Optional ByVal bSenzaEstensione As Boolean = False) As String

        If bSenzaEstensione Then
            GetNomeFile = IO.Path.GetFileNameWithoutExtension(FileIO.FileSystem.GetFileInfo(sFilename).Name)

        Else
            GetNomeFile = FileIO.FileSystem.GetFileInfo(sFilename).Name

        End If

    End Function
    ''' <summary>
    ''' Ritorna l'estensione dell'indicata dal nome ricevuto
    ''' </summary>
    ''' <param name="sFileName">Nome file</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEstensioneFile(ByVal sFileName As String) As String

        GetEstensioneFile = FileIO.FileSystem.GetFileInfo(sFileName).Extension

    End Function
    ''' <summary>
    ''' Metter donella stringa che gli passano il simbolo ' nella ricerca qual'ora esso debba essere compreso nella strina passata banalmente la funzione lo sostituisce con ''
    ''' </summary>
    ''' <param name="stringa">Stringa da interrogare</param>
    ''' <returns>Ritorna La stringa cosi come inserita ma con eventuali apici sostituiti da doppi apici.</returns>
    ''' <remarks></remarks>
    Public Function getStringaXSql(ByVal stringa As String) As String
        Return stringa.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Chekkiamo il listview nei suoi diretti componenti come Item
    ''' </summary>
    ''' <param name="bCheck">Tipo di richiesta di Boolean</param>
    ''' <param name="lstView">ListView da check</param>
    ''' <remarks></remarks>
    Public Sub ChekkaLstView(ByVal bCheck As Boolean, ByRef lstView As ListView)
        Dim myItem As ListViewItem

        For Each myItem In lstView.Items
            myItem.Checked = bCheck
        Next
    End Sub
    ''' <summary>
    ''' Compatta il DB corrente
    ''' </summary>
    ''' <param name="tmpStrConn">Stringa di connessione temporanea</param>
    ''' <param name="strTbl">Tabella da compattare</param>
    ''' <remarks></remarks>
    Public Sub CompattaDB(ByVal tmpStrConn As String, ByVal strTbl As String)

    End Sub
    ''' <summary> 
    ''' Restituisce la coordinata introdotta
    ''' </summary>
    ''' <param name="sContenitore">Contenitore</param>
    ''' <param name="sOggetto">Oggetto</param>
    ''' <returns>La coordinata centrale dell'oggeto nel contenitore</returns>
    ''' <remarks></remarks>
    Public Function getCoordinataCentrata(ByVal sContenitore As Integer, ByVal sOggetto As Integer) As Integer
        Return (sContenitore \ 2 - sOggetto \ 2)
    End Function
    ''' <summary>
    ''' Restiutisce il valore della prima lettera in maiuscolo
    ''' </summary>
    ''' <param name="testo">testo da formattare</param>
    ''' <returns>Ritorna la stringa formattata</returns>
    ''' <remarks></remarks>
    Public Function Capitalize(ByVal testo As String) As String

        Dim tin As TextInfo = New CultureInfo("it-IT", False).TextInfo
        Return tin.ToTitleCase(testo.ToLower)

    End Function
    ''' <summary>
    ''' Apre e visualizza in un panel una form
    ''' </summary>
    ''' <param name="frm">Form da aprire</param>
    ''' <param name="pan">Panel nel quale bisogna visualizzare il form</param>
    ''' <remarks></remarks>
    Public Sub IncapsulaForm(ByRef frm As Form, ByRef pan As Panel)

        With frm
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Parent = pan
            .Dock = DockStyle.Fill
        End With

    End Sub
    ''' <summary>
    ''' Carica un Recordset in una listview
    ''' </summary>
    ''' <param name="strQuery">Query dal quale partire per ricercare i valori</param>
    ''' <param name="lstView">ListView che conterrà i valori ricercati</param>
    ''' <param name="bEliminaVuote">Prarametro deprecated</param>
    ''' <param name="strTag">Tag da assegnare alle righe inserite nella ListView</param>
    ''' <remarks></remarks>
    Public Sub CaricaRecordsetInListView(ByVal strQuery As String, ByVal lstView As ListView, Optional ByVal bEliminaVuote As Boolean = False, Optional ByVal strTag As String = "")

        Dim lItem As ListViewItem
        Dim b As Integer

        With lstView
            .Items.Clear()
            .SuspendLayout()
            Application.DoEvents()

            If bRsEOF(strQuery) = False Then
                Do While rs.EOF = False

                    lItem = New ListViewItem
                    lItem.Text = Nullo(rs.Fields(0))

                    'Recupero i subitem da rs
                    For b = 1 To rs.Fields.Count - 1
                        If lItem.SubItems.Count > b Then
                            lItem.SubItems(b).Text = Nullo(rs.Fields(b))
                        Else
                            lItem.SubItems.Insert(b, New ListViewItem.ListViewSubItem(Nothing, Nullo(rs.Fields(b))))
                        End If
                    Next

                    If strTag <> "" Then lItem.Tag = rs.Fields(strTag).Value

                    .Items.Add(lItem)

                    rs.MoveNext()

                Loop
                chiudiConnessione()
            End If

            .ResumeLayout()

        End With
    End Sub
    ''' <summary>
    ''' Restituisce la stringa passata in ingresso con una cò numero di spazi desiderata
    ''' </summary>
    ''' <param name="stringa">Stringa in ingresso base</param>
    ''' <param name="totCaratteri">Numero totale di caratteri da inserire</param>
    ''' <returns>La stringa comune e ll'aggiunta di spazi finali</returns>
    ''' <remarks></remarks>
    Public Function getStringaConSpazi(ByVal stringa As String, ByVal totCaratteri As Integer) As String
        Return stringa & Space(totCaratteri)
    End Function

    ''' <summary>
    ''' Ricerca di un testo relativo alla descrizione nella lista
    ''' </summary>
    ''' <param name="lst">Listview di riferimento</param>
    ''' <param name="txtric">Valore da ricercare</param>
    ''' <remarks></remarks>
    Public Sub RicercaTestoInLstView(ByRef lst As ListView, ByRef txtric As String, Optional ByRef txtassociazione As Object = Nothing)

        Dim cViewTrovata As ListViewItem

        Try
            cViewTrovata = Nothing

            With lst

                If txtric <> "" Then
                    'trova la ricerca da effettuare
                    cViewTrovata = .FindItemWithText(txtric, True, 0, True)
                    'verifica il valore di ritorno da parte della ricerca
                    If Not cViewTrovata Is Nothing Then
                        'visualizza l'item in questione
                        cViewTrovata.EnsureVisible()
                        'seleziona l'item 
                        cViewTrovata.Selected = True
                    End If
                End If
                'verifica l'item 
                ImpostaLstItemTrovato(cViewTrovata, lst, txtassociazione)
                .FocusedItem = cViewTrovata

            End With

        Catch ex As Exception

            If Err.Number <> 0 Then
                MsgBox(Err.Number & Space(1) & Err.Description, MsgBoxStyle.Critical, "Errore")
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Imposta lo stile del listview per l'elemento trovato
    ''' </summary>
    ''' <param name="lst">Listview di riferimento</param>
    ''' <param name="associa">Controllo al quale associare il testo dell'elemento trovato</param>
    ''' <remarks></remarks>
    Private Sub ImpostaLstItemTrovato(ByRef lst As ListViewItem, ByVal lstView As ListView, Optional ByVal associa As Object = Nothing)
        Dim lItem As ListViewItem

        For Each lItem In lstView.Items
            If Not lst Is Nothing AndAlso lst.Text = lItem.Text Then
                lItem.Font = New Font(lItem.Font, FontStyle.Bold)
                lItem.ForeColor = Color.Red
            Else
                lItem.Font = New Font(lItem.Font, FontStyle.Regular)
                lItem.ForeColor = Color.Black
            End If
        Next

        If Not associa Is Nothing AndAlso Not lst Is Nothing Then associa.Text = lst.Text

    End Sub
End Module
