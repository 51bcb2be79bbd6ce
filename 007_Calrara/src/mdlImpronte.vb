''' <summary>
''' Exchanges notifications with other hosts through tblNotifiche, turns fingerprint and card events
''' into entry and exit records, and decides whether a customer may enter by running configurable
''' entry rules. setNomePC must run first, because mioNome names this host in every query.
''' ControllaNotificheSuServer loads or creates the host row in tblHost, then forwards newer foreign
''' notifications to each configured FIM. ControllaNotificheImpronte loads pending rows into
''' dsNotifiche and sets rigaDsNotifica before each handler, and the handlers read that row.
''' AggiornaIngressi rebuilds the day's permissions in tblIngressiGiornalieri through
''' ControllaPermessiIngresso, ControllaFiltriIngresso and AggiungiEntratiAiGiornalieri.
''' </summary>
Module mdlImpronte
    Public Const ID_IMPRONTA_INGRESSO_MANUALE As Short = 9999
    ''' <summary>
    ''' Pending notification rows loaded by ControllaNotificheImpronte. The salva* handlers and
    ''' salvaStatoNotifica address the row at index rigaDsNotifica, so that index must point into
    ''' this set before ElaboraNotificaImpronta runs. The set is cleared after each batch.
    ''' </summary>
    Public dsNotifiche As New DataSet
    ''' <summary>
    ''' Receives the risultato text of the registration notification that salvaRegistrazione
    ''' processed most recently; salvaRegistrazione's return value depends on it being non-empty.
    ''' </summary>
    Public id_segnalato As String
    ''' <summary>
    ''' Index of the row in dsNotifiche that the handlers are working on. ControllaNotificheImpronte
    ''' sets it on every loop pass, and the handlers never change it.
    ''' </summary>
    Public rigaDsNotifica As Integer = 0
    ''' <summary>
    ''' Recomputed on every call to getUltimaNotifica or ControllaNotificheImpronte: it is True only
    ''' when the caller passes prog exactly equal to "GEST_CD".
    ''' </summary>
    Private bGestCD As Boolean
    ''' <summary>
    ''' Machine name of this workstation. It is the fonte of every notification this host inserts
    ''' and the idhost key in tblHost, so setNomePC must run before any other routine here.
    ''' </summary>
    Public mioNome As String
    ''' <summary>
    ''' Highest idnotifica already forwarded by this host. The value 0 makes
    ''' ControllaNotificheSuServer reload or create the tblHost row before it searches.
    ''' </summary>
    Public ultimoIDnotifica As Integer
    Private ctrlIngresso As StatoControlliIngresso
    ''' <summary>
    ''' Filled by getStringaNota for each rule, completed with customer and fingerprint ids in
    ''' ControllaFiltriIngresso, then passed to InserisciComunicazione. Every rule reuses this same
    ''' instance.
    ''' </summary>
    Private objComunicazione As ComunicazioneCliente
    ''' <summary>
    ''' Semicolon-separated reasons that block or warn about an entry. ControllaFiltriIngresso
    ''' resets it on entry and appends to it, and getCountAnomalie counts its non-empty segments.
    ''' </summary>
    Public strMotiviBloccoIngresso As String = ""

#Region "Funzioni e procedure"
    'Funzioni e procedure: inizio ********************************************************************************************
    Public Function getEnumFiltroIngresso(ByVal strFiltro As String) As EnumConstFiltriIngresso
        ' Maps the funz_controllo code stored in tblRegole to the filter enum. A code not listed
        ' here leaves the Select without a Return, so the function yields the enum's default zero
        ' value.
        Select Case strFiltro
            Case "ORARIO_ATTIVITA"
                Return EnumConstFiltriIngresso.ORARIO_ATTIVITA
            Case "SALDO_CONTI"
                Return EnumConstFiltriIngresso.SALDO_CONTI
            Case "SALUTO_IN"
                Return EnumConstFiltriIngresso.SALUTO_IN
            Case "SALUTO_OUT"
                Return EnumConstFiltriIngresso.SALUTO_OUT
            Case "COM_SERVIZIO"
                Return EnumConstFiltriIngresso.COM_SERVIZIO
            Case "SALDO_GESTIONE"
                Return EnumConstFiltriIngresso.SALDO_GESTIONE
            Case "DATI_PROFILO"
                Return EnumConstFiltriIngresso.DATI_PROFILO
            Case "ISCRIZ_SCADENZA"
                Return EnumConstFiltriIngresso.ISCRIZ_SCADENZA
            Case "CERT_SCADENZA"
                Return EnumConstFiltriIngresso.CERT_SCADENZA
            Case "MARGINE_ORARIO"
                Return EnumConstFiltriIngresso.MARGINE_ORARIO
            Case "PASS_LIBERO"
                Return EnumConstFiltriIngresso.PASS_LIBERO
        End Select
    End Function
    ''' <summary>
    ''' Display label for the same filter codes, with an empty string for any code not listed.
    ''' </summary>
    Public Function getStringaFiltroIngresso(ByVal strFiltro As String) As String
        Select Case strFiltro
            Case "ORARIO_ATTIVITA"
                Return "Orario apertura"
            Case "SALDO_CONTI"
                Return "Saldo conti"
            Case "SALUTO_IN"
                Return "Saluto ingresso"
            Case "SALUTO_OUT"
                Return "Saluto uscita"
            Case "COM_SERVIZIO"
                Return "Comunicazione servizio"
            Case "SALDO_GESTIONE"
                Return "Saldo gestione"
            Case "DATI_PROFILO"
                Return "Dati profilo"
            Case "ISCRIZ_SCADENZA"
                Return "Scadenza iscrizione"
            Case "CERT_SCADENZA"
                Return "Scadenza certificato"
            Case "MARGINE_ORARIO"
                Return "Margine orario"
            Case "PASS_LIBERO"
                Return "Passaggio libero"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Also resets ultimoIDnotifica to 0, so the next ControllaNotificheSuServer reloads the stored
    ''' last id for this machine from tblHost.
    ''' </summary>
    Public Sub setNomePC()
        mioNome = Environment.MachineName
        ultimoIDnotifica = 0
    End Sub
    ''' <summary>
    ''' Loads this host's last forwarded notification id from tblHost, or inserts the host row
    ''' starting at 0 when none exists yet.
    ''' </summary>
    Private Sub CreaHostSuServer()
        Dim strRicerca As String
        Dim rsTmp As New DataSet

        strRicerca = "Select * from tblHost where idhost='" & mioNome & "'"
        If bNotDatasetEof(rsTmp, strRicerca, strConn, Nothing) Then
            ' The column text is converted implicitly to Integer, and forwarding resumes after
            ' this id.
            ultimoIDnotifica = rsTmp.Tables(0).Rows(0)("ultimoIDnotifica").ToString
        Else
            'Inserisci il record
            strRicerca = "INSERT INTO tblHost (idhost,ultimoIDnotifica) VALUES ('" & mioNome & "',0)"
            EseguiQueryDataset(strRicerca, False, strConn)
            ultimoIDnotifica = 0
        End If

    End Sub
    ''' <summary>
    ''' Persists ultimoIDnotifica so that a restart does not forward the same notifications again;
    ''' ControllaNuoveNotificheServer calls it once per non-empty batch.
    ''' </summary>
    Private Sub AggiornaNotificaHostSuServer()
        Dim strAggiorna As String
        strAggiorna = "UPDATE tblHost SET ultimoIDnotifica=" & ultimoIDnotifica & " WHERE idhost='" & mioNome & "'"
        EseguiQueryDataset(strAggiorna, False, strConn)
    End Sub
    ''' <summary>
    ''' Forwards notifications written by other hosts since ultimoIDnotifica: each row becomes one
    ''' new request per FIM listed in tblImpostazioni, inserted through InviaRichiestaNotifica. The
    ''' last id reached is then saved to tblHost.
    ''' </summary>
    Public Sub ControllaNuoveNotificheServer()
        Dim strRicerca As String
        Dim objRs As New DataSet
        Dim objRsFim As New DataSet
        Dim vtFim() As String, strFIM As String
        Dim iConta As Integer, iCont1 As Integer
        Dim strDato As String

        ' Ascending order on idnotifica guarantees that ultimoIDnotifica ends the loop at the
        ' highest id seen in the batch.
        strRicerca = "Select * from tblNotifiche where " _
         & " fonte<>'" & mioNome & "' and idnotifica>" & ultimoIDnotifica _
         & " order by idnotifica"
        If bNotDatasetEof(objRs, strRicerca, strConn, Nothing) Then

            ' Every idfim row is joined with a trailing comma, and the result is passed to
            ' getStringaSenzaFinale with 1 before splitting. Two rows A and B produce "A,B,"
            ' before that step.
            strRicerca = "Select idfim from tblImpostazioni"
            strFIM = ""
            If bNotDatasetEof(objRsFim, strRicerca, strConn, Nothing) Then
                For iConta = 0 To objRsFim.Tables(0).Rows.Count - 1
                    strFIM = strFIM & objRsFim.Tables(0).Rows(iConta)("idfim").ToString & ","
                Next
                If Not String.IsNullOrEmpty(strFIM) Then
                    strFIM = getStringaSenzaFinale(strFIM, 1)
                End If
            End If
            ' With no FIM rows strFIM stays empty, and Split then returns one empty element, so
            ' the inner loop still runs once with an empty destination.
            vtFim = Split(strFIM, ",")
            strDato = ""
            For iConta = 0 To objRs.Tables(0).Rows.Count - 1
                ' The id advances before the operation check, so rows with skipped operations also
                ' count as handled and are not fetched again.
                ultimoIDnotifica = objRs.Tables(0).Rows(iConta)("idnotifica").ToString
                'Cicla fra tutti i FIM attivi e inoltra la notifica
                Select Case objRs.Tables(0).Rows(iConta)("operazione").ToString
                    ' The operazione text is compared numerically with these literals; codes 3 and
                    ' 4 are never forwarded.
                    Case 3, 4
                        Continue For
                    Case Else
                        For iCont1 = 0 To UBound(vtFim)
                            ' Chooses the payload for each forward. When risultato is empty or
                            ' only an outcome flag "0" or "1", dato is sent; otherwise risultato
                            ' itself carries the data. Example: risultato "1" with dato "57" sends
                            ' "57", and risultato "42" sends "42".
                            strDato = objRs.Tables(0).Rows(iConta)("risultato").ToString
                            If strDato = "" Or strDato = "1" Or strDato = "0" Then
                                strDato = objRs.Tables(0).Rows(iConta)("dato").ToString
                            Else
                                'Utilizzo il dato dell'operazione presente nel risultato
                                strDato = strDato
                            End If
                            ' One insert per FIM, with that FIM as destinazione. Three
                            ' notifications and two FIMs give six new rows, all with this host as
                            ' fonte.
                            InviaRichiestaNotifica(objRs.Tables(0).Rows(iConta)("operazione").ToString, strDato, vtFim(iCont1))
                        Next
                End Select
            Next
            ' Saved only once, after the whole batch, and only when the search found at least one
            ' row.
            AggiornaNotificaHostSuServer()
            objRs.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Public polling entry. While ultimoIDnotifica is 0 it first loads or creates the host row, so
    ''' that the search starts from the stored id rather than from the beginning.
    ''' </summary>
    Public Sub ControllaNotificheSuServer()
        If ultimoIDnotifica = 0 Then
            CreaHostSuServer()
        End If
        ControllaNuoveNotificheServer()
    End Sub
    ''' <summary>
    ''' Compares the fonte column with the machine name case-insensitively; every request or
    ''' response test in the handlers depends on this check.
    ''' </summary>
    Private Function isQuestaFonte(ByVal strFonte As String) As Boolean
        If UCase(strFonte) = UCase(mioNome) Then
            isQuestaFonte = True
        Else
            isQuestaFonte = False
        End If
    End Function
    ''' <summary>
    ''' Text for a notification type; getUltimaNotifica passes the operazione column as text, which
    ''' is converted to tipoNotifica. Unknown types give an empty string.
    ''' </summary>
    Public Function getStringaNotifica(ByVal tipo As tipoNotifica) As String
        Select Case tipo
            Case tipoNotifica.REGISTRAZIONE
                getStringaNotifica = "Registrazione"
            Case tipoNotifica.CANCELLAZIONE
                getStringaNotifica = "Cancellazione"
            Case tipoNotifica.INGRESSO
                getStringaNotifica = "Ingresso"
            Case tipoNotifica.USCITA
                getStringaNotifica = "Uscita"
            Case tipoNotifica.MODIFICA
                getStringaNotifica = "Modifica"
            Case tipoNotifica.INGRESSO_FORZATO
                getStringaNotifica = "Ingresso forzato"
            Case tipoNotifica.USCITA_FORZATA
                getStringaNotifica = "Uscita forzata"
            Case Else
                getStringaNotifica = ""
        End Select
    End Function
    ''' <summary>
    ''' Only "0" and "1" have a label; any other text gives an empty string.
    ''' </summary>
    Public Function getStringaRisultato(ByVal stringa As String) As String
        Select Case stringa
            Case "0"
                getStringaRisultato = "Operazione fallita"
            Case "1"
                getStringaRisultato = "Operazione autorizzata"
            Case Else
                getStringaRisultato = ""
        End Select
    End Function
    ''' <summary>
    ''' Builds a one-line status for the newest processed notification dated today: date, time,
    ''' operation, the customer name when the id matches a template, and the outcome. idcliente is
    ''' written only when a customer is found; otherwise it keeps the caller's value.
    ''' </summary>
    Public Function getUltimaNotifica(ByRef idcliente As Long, Optional ByVal nTipoApertura As Integer = 0, Optional ByVal prog As String = "") As String
        Dim strquery As String
        Dim rsUltimo As New DataSet
        Dim strMessaggio As String
        Dim strStatoRichiesta As String
        Dim strCliente As String
        Dim strIDImpronta As String, strCodCliente As String

        bGestCD = (prog = "GEST_CD")

        strMessaggio = ""
        ' TOP 1 with descending idnotifica picks the newest processed notification of the current
        ' day. If there is none, the result is an empty string.
        strquery = "SELECT TOP 1 * FROM tblNotifiche " _
        & "WHERE  bElaborato=true " _
        & " and data=#" & getFormatoData(Now, True) & "# " _
        & "order by idnotifica desc"

        If bNotDatasetEof(rsUltimo, strquery, strConn, Nothing) Then
            ' Example result so far: "<short date> <short time>: Ingresso", with the time taken
            ' from the separate ora column.
            strMessaggio = ConvertiDataOra(rsUltimo.Tables(0).Rows(0)("data")).ToShortDateString & Space(1) & ConvertiDataOra(rsUltimo.Tables(0).Rows(0)("ora")).ToShortTimeString & ": " & getStringaNotifica(rsUltimo.Tables(0).Rows(0)("operazione").ToString)

            ' The value searched as idtemplate is dato when it is present and otherwise risultato,
            ' because responses may carry the fingerprint id in either column.
            If rsUltimo.Tables(0).Rows(0)("dato").ToString = "" Then
                strStatoRichiesta = rsUltimo.Tables(0).Rows(0)("risultato").ToString
            Else
                strStatoRichiesta = IIf(rsUltimo.Tables(0).Rows(0)("dato").ToString = "", rsUltimo.Tables(0).Rows(0)("risultato").ToString, rsUltimo.Tables(0).Rows(0)("dato").ToString)
            End If


            ' The name lookup and the cod_cli lookup use the same idtemplate condition, so
            ' idcliente always belongs to the name just appended.
            strCliente = getCampoDaRs("tblClienti", "idtemplate='" & getStringaXSql(strStatoRichiesta) & "'", "nome,cognome", True, Nothing)
            If strCliente <> "" Then
                strMessaggio = strMessaggio & " - " & UCase(strCliente)
                idcliente = getCampoDaRs("tblClienti", "idtemplate='" & getStringaXSql(strStatoRichiesta) & "'", "cod_cli", Nothing, Nothing)
            End If


            ' The risultato text is converted to Boolean by IIf: "0" maps to "Operazione fallita",
            ' and "1" or any other nonzero number maps to "Operazione autorizzata".
            If rsUltimo.Tables(0).Rows(0)("risultato").ToString <> "" Then
                strMessaggio = strMessaggio & " - " & getStringaRisultato(IIf(rsUltimo.Tables(0).Rows(0)("risultato").ToString, "1", "0"))
            End If

            rsUltimo.Clear()
        End If

        getUltimaNotifica = strMessaggio

    End Function
    ''' <summary>
    ''' Removes this host's own requests that have been read, answered and processed and that carry
    ''' neither data nor result, so that plain acknowledgements do not pile up in tblNotifiche.
    ''' </summary>
    Private Sub PulisciRichieste()
        Dim strQuery As String

        strQuery = "DELETE FROM tblNotifiche " _
        & " WHERE fonte='" & mioNome & "' " _
        & " AND bLetto=true " _
        & " AND bResponso=true " _
        & " AND bElaborato=true " _
        & " AND (dato is null OR dato='') " _
        & " AND (risultato is null OR risultato='') "
        EseguiQueryDataset(strQuery, False, strConn)
    End Sub
    ''' <summary>
    ''' Main polling step. It first clears finished acknowledgements, then handles responses to this
    ''' host's requests and requests from other hosts, and finally marks the responses as processed
    ''' in batches.
    ''' </summary>
    Public Sub ControllaNotificheImpronte(Optional ByVal nTipoApertura As Integer = 0, Optional ByVal prog As String = "")
        Dim strquery As String
        Dim iConta As Integer
        Dim id As String

        bGestCD = (prog = "GEST_CD")

        'Pulisci le richieste che sono state lette, processate e soddisfatte
        PulisciRichieste()
        ' Selects two kinds of unprocessed rows: this host's requests that another host has
        ' answered (responses), and other hosts' requests not yet answered (work to do here).
        strquery = "SELECT * FROM tblNotifiche " _
            & "WHERE ( (fonte='" & mioNome & "' and bresponso=true) or " _
            & " (fonte<>'" & mioNome & "' and bresponso=false) ) and bElaborato=false "
        If bNotDatasetEof(dsNotifiche, strquery, strConn, Nothing) Then
            strquery = ""
            id = ""
            'giro tutte le notifiche, se è rivolta a me la elaboro altrimenti no
            'aggiorno la tabella delle richieste, visto che se è rivolta a me l'eleborato subito
            'per gli altri aggiorno logicamente la tabella quando mi risponderà il progetto che ne 'deve occupare
            For iConta = 0 To dsNotifiche.Tables(0).Rows.Count - 1
                id = dsNotifiche.Tables(0).Rows(iConta)("idnotifica").ToString
                ' Must be set before ElaboraNotificaImpronta, because every handler reads the
                ' current row through this index.
                rigaDsNotifica = iConta
                ' A response is handled only when it is both read and answered, and only then is
                ' its id queued to be marked bElaborato. Foreign requests are not queued; their
                ' handlers call salvaStatoNotifica, which sets bresponso, and that removes them
                ' from the next poll's filter.
                If isQuestaFonte(dsNotifiche.Tables(0).Rows(iConta)("fonte").ToString) Then
                    'Gestisci le risposte
                    If dsNotifiche.Tables(0).Rows(iConta)("bLetto") And dsNotifiche.Tables(0).Rows(iConta)("bResponso") Then
                        ElaboraNotificaImpronta()
                        strquery = strquery & " idnotifica=" & dsNotifiche.Tables(0).Rows(iConta)("idnotifica").ToString & " or "
                    End If
                Else
                    'Gestisci la richiesta
                    ElaboraNotificaImpronta()
                End If
                ' The queued ids are flushed whenever iConta is a multiple of 10, which bounds the
                ' size of the OR list. With 25 rows, flushes happen at rows 0, 10 and 20, and the
                ' rest after the loop.
                If (iConta Mod 10) = 0 Then
                    'aggiorno il db le impronte elaborate
                    If strquery <> "" Then
                        strquery = "UPDATE tblNotifiche SET bElaborato=true WHERE " & strquery
                        ' Passing 4 to getStringaSenzaFinale matches the length of the trailing "
                        ' or " left by the last queued id.
                        EseguiQueryDataset(getStringaSenzaFinale(strquery, 4), False, strConn)
                        ' Reset so that the next batch does not repeat ids already marked.
                        strquery = ""
                    End If
                End If
            Next
            ' Final flush for ids queued after the last multiple of ten.
            If strquery <> "" Then
                strquery = "UPDATE tblNotifiche SET bElaborato=true WHERE " & strquery
                EseguiQueryDataset(getStringaSenzaFinale(strquery, 4), False, strConn)
            End If
            ' Clearing the set lets the next poll fill it from empty and leaves no stale row
            ' behind for rigaDsNotifica.
            dsNotifiche.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Dispatches the current row on its numeric operazione. Both INGRESSO and USCITA go to
    ''' salvaIngresso, which decides entry or exit from open records. MODIFICA and the forced types
    ''' do nothing here, so their rows are never acknowledged by this handler.
    ''' </summary>
    Private Sub ElaboraNotificaImpronta()
        Select Case CInt(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("operazione").ToString)
            Case tipoNotifica.REGISTRAZIONE
                salvaRegistrazione()
            Case tipoNotifica.CANCELLAZIONE
                salvaCancellazione()
            Case tipoNotifica.INGRESSO, tipoNotifica.USCITA
                salvaIngresso()
            Case tipoNotifica.MODIFICA
            Case tipoNotifica.INGRESSO_FORZATO
            Case tipoNotifica.USCITA_FORZATA
        End Select
    End Sub
    Private Function salvaRegistrazione() As Boolean
        ' Keeps the returned risultato text in id_segnalato for other code to read.
        id_segnalato = IIf(IsDBNull(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString), 0, dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString)
        ' Only a foreign request gets an acknowledgement, with bRisultato False, so the risultato
        ' column written by the reader is left untouched.
        If Not isQuestaFonte(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("fonte").ToString) Then
            salvaStatoNotifica(True, False)
        End If
        ' Success means a non-empty id came back.
        salvaRegistrazione = IIf(id_segnalato = "", False, True)
    End Function
    ''' <summary>
    ''' Turns an authorised fingerprint or card event into an entry or an exit. It resolves the
    ''' customer, writes the outcome into the notification, then either closes the open ingress
    ''' record of today or creates a new one, updating the booking's remaining entries.
    ''' </summary>
    Private Function salvaIngresso() As Boolean
        Dim strquery As String, cod_cli As String
        Dim id_impronta As String
        Dim rsIng As New DataSet, idingresso As Integer
        Dim strWhere, strFonte As String
        Dim bOK As Boolean

        Try
            ' This host's own unanswered request is skipped. Any exception while reading the row,
            ' for example a null bresponso, also ends with False.
            If isQuestaFonte(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("fonte").ToString) And Not dsNotifiche.Tables(0).Rows(rigaDsNotifica)("bresponso") Then
                'Se è questa fonte non inoltrare la notifica
                salvaIngresso = False
                Exit Function
            End If
        Catch ex As Exception
            salvaIngresso = False
            Exit Function
        End Try

        strFonte = dsNotifiche.Tables(0).Rows(rigaDsNotifica)("fonte").ToString
        ' The outcome is the value VuotoNumero returns for risultato, converted to Boolean: zero
        ' means refused and any nonzero value means authorised.
        bOK = IIf(IsDBNull(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString), False, VuotoNumero(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString))

        ' For this host's requests the reader returns the id in risultato; for foreign requests it
        ' travels in dato.
        id_impronta = IIf(strFonte = mioNome, IIf(IsDBNull(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString), String.Empty, dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString), dsNotifiche.Tables(0).Rows(rigaDsNotifica)("dato").ToString)
        ' No id means nothing to record; 0 converts to False.
        If id_impronta = "" Then
            salvaIngresso = 0
            Exit Function
        End If

        ' A fonte containing "softcard" in any letter case is treated as a card source: the card
        ' id serves as cod_cli and is matched on idtessera. Any other source gives a fingerprint
        ' template, which is resolved to cod_cli through tblClienti.
        If Not strFonte.ToLower.Contains("softcard") Then
            cod_cli = getCampoDaRs("tblClienti", "idtemplate='" & getStringaXSql(id_impronta) & "'", "cod_cli", Nothing, Nothing)
            If cod_cli = "" Then
                'non ha trovato la corrispondenza con l'idtemplate, quindi non è presente
                Try
                    ' An unknown template deletes the notification so that it is not polled again.
                    ' Errors from the delete are swallowed, and the function returns without
                    ' acknowledging.
                    EseguiQueryImpronte("DELETE FROM tblNotifiche WHERE idnotifica=" & dsNotifiche.Tables(0).Rows(rigaDsNotifica)("idnotifica").ToString)
                Catch err As Exception

                End Try
                Exit Function
            End If
            ' strWhere selects this customer's row for the current workstation in the next
            ' daily-permission lookup.
            strWhere = " cod_cliente=" & cod_cli
        Else
            cod_cli = id_impronta
            strWhere = " idtessera='" & getStringaXSql(id_impronta) & "'"
        End If

        ' The outcome is written into the notification (read, answered, risultato "1" or "0")
        ' before any ingress record changes.
        salvaStatoNotifica(bOK, True)

        If bOK Then
            Dim str_template As String

            str_template = ""
            ' Reads the booking id and the real cod_cliente from the daily permission rows of the
            ' logged-in workstation. For cards this replaces the card id held in cod_cli.
            strquery = "Select idpren,cod_cliente from tblIngressiGiornalieri " _
            & " WHERE idingresso=" & strIDUtenteLoggato _
            & " AND " & strWhere
            If bNotDatasetEof(rsIng, strquery, objConnessioni.strConnGenerale, Nothing) Then
                str_template = rsIng.Tables(0).Rows(0)("idpren").ToString
                cod_cli = rsIng.Tables(0).Rows(0)("cod_cliente").ToString
                rsIng.Clear()
            End If

            Dim nCodCli As Long
            ' Stops when cod_cli is not numeric, because the next query inserts it unquoted; a
            ' card without a daily permission row ends here.
            If Not Long.TryParse(cod_cli, nCodCli) Then
                Exit Function
            End If

            ' An ingress of the same customer, on the notification's date, still without oraOut
            ' and on the current tab, means this event is the exit.
            strquery = "Select * from tblIngressi " _
            & " where cod_cli=" & cod_cli _
            & " and data = #" & getFormatoData(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("data").ToString, True) & "#" _
            & " and oraOut is null " _
            & " and nTab=" & nTabSelezionato
            If bNotDatasetEof(rsIng, strquery, objConnessioni.strConnGenerale, Nothing) Then
                'è un'uscita, prendo l'idingresso
                idingresso = rsIng.Tables(0).Rows(0)("idingresso").ToString
                rsIng.Clear()
                ' Closes the open record with the notification's own time and date, not the
                ' current clock.
                salvaUscita(idingresso, dsNotifiche.Tables(0).Rows(rigaDsNotifica)("ora").ToString, cod_cli, getFormatoData(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("data").ToString, Nothing))
                ' After an exit, a booking with no remaining entries left has its daily permission
                ' row deleted, so the customer no longer appears as allowed. A remaining count of
                ' 0 deletes the row; a count of 3 keeps it.
                If str_template <> "" Then
                    strquery = "Select nIngressiRimanenti from tblPrenotazioni " _
                        & "where idpren=" & str_template
                    If bNotDatasetEof(rsIng, strquery, objConnessioni.strConnGenerale, Nothing) Then
                        'Se nIngressiRimanenti 
                        If Not bControlloIngressiRimanenti(rsIng.Tables(0).Rows(0)("nIngressiRimanenti")) Then
                            strquery = "Delete from tblIngressiGiornalieri " _
                            & " where idpren=" & str_template & " and cod_cliente=" & cod_cli
                            eseguiQuery(strquery)
                        End If
                    End If
                End If
            Else
                'è l'ingresso, lo salvo in archivio
                idingresso = salvaInArchivioIngressi(cod_cli, id_impronta, strFonte)
                If str_template <> "" Then
                    DecrementaIngressoLimitato(str_template, "tblPrenotazioni", "idpren")
                End If
            End If
        Else
            'Ciao non sei abilitato ad entrare
        End If

    End Function
    ''' <summary>
    ''' Inserts an open ingress (oraOut null) for the current notification's date and time, with
    ''' price 0, marked paid, flagged as card rather than fingerprint, and with the id in nID and
    ''' the source in idfim. It returns UltimoIDInserito read right after the insert.
    ''' </summary>
    Private Function salvaInArchivioIngressi(ByVal cod_cliente As String, str_template As String, ByVal strFonte As String) As Integer
        Dim strquery As String

        strquery = "INSERT INTO tblIngressi (cod_cli,data,oraIn,oraOut,prezzo,saldato,[note],nTab,bImpronta,bTessera,nID,ndoc,idingressofisico,idfim)" _
                & " VALUES (" & cod_cliente & ",'" & getFormatoData(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("data").ToString, Nothing) _
                        & "','" & ConvertiDataOra(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("ora").ToString).ToLongTimeString _
                        & "',null" _
                        & ",0,true" _
                        & ",''," & nTabSelezionato _
                        & ",false,true,'" & getStringaXSql(str_template) _
                        & "',''," & strIDUtenteLoggato _
                        & ",'" & getStringaXSql(strFonte) & "')"
        ' The True argument differs from the other calls in this module, which pass False.
        EseguiQueryDataset(strquery, True, strConn)
        Return UltimoIDInserito()

    End Function
    ''' <summary>
    ''' Compares the current hours and minutes with the opening window in row idapplicazione - 1 of
    ''' vtOrariApplicazioni. It returns False inside the window and True outside it; idapplicazione
    ''' is 1-based.
    ''' </summary>
    Private Function ControllaOrarioApertura(ByVal idapplicazione As Integer) As Boolean
        Dim dtOraCorrente As Date
        Dim semaforo_verde As Boolean

        dtOraCorrente = FormattaInOreMinuti(Now, Nothing)


        If vtOrariApplicazioni(idapplicazione - 1, 0) <= dtOraCorrente And _
            vtOrariApplicazioni(idapplicazione - 1, 1) >= dtOraCorrente Then
            'Rientra nell'orario di apertura
            'SALUTA
            semaforo_verde = False
        Else
            'Siamo fuori dall'orario di apertura
            'Notifica di entrata fuori orario di apertura
            'ritorna falso se è fuori orario
            'fuori orario
            semaforo_verde = True
        End If

        ControllaOrarioApertura = semaforo_verde
    End Function
    ''' <summary>
    ''' Checks today's bookings of a customer against their time bands. A booking without bOra
    ''' counts as inside; the first banded booking outside its band returns True at once; no
    ''' bookings at all also returns True. Example: one booking inside its band and a second outside
    ''' gives True.
    ''' </summary>
    Private Function ControllaOrarioPrenotazione(ByVal strCodice As String) As Boolean
        Dim strString As String
        Dim objRs As New DataSet
        Dim dtOraCorrente As Date

        strString = "Select * from tblPrenotazioni where " _
                    & " cod_cli=" & strCodice _
                    & " and dal <= #" & getFormatoData(Now, True) & "#" _
                    & " and al >= #" & getFormatoData(Now, True) & "#"

        If bNotDatasetEof(objRs, strString, strConn, Nothing) Then
            dtOraCorrente = FormattaInOreMinuti(Now, Nothing)
            'verifica se esistono fasce orarie
            For i As Integer = 0 To objRs.Tables(0).Rows.Count - 1
                If objRs.Tables(0).Rows(i)("bOra") Then
                    If CDate(FormattaInOreMinuti(objRs.Tables(0).Rows(i)("ora_da").ToString, Nothing)) <= dtOraCorrente And CDate(FormattaInOreMinuti(objRs.Tables(0).Rows(i)("ora_a").ToString, Nothing)) >= dtOraCorrente Then
                        ControllaOrarioPrenotazione = False
                    Else
                        ControllaOrarioPrenotazione = True
                        Exit Function
                    End If
                Else
                    ControllaOrarioPrenotazione = False
                End If
            Next
        Else
            'non esistono fasce orarie
            ControllaOrarioPrenotazione = True
        End If

    End Function
    ''' <summary>
    ''' Returns the customer's idtemplate, or an empty string when the customer or the template is
    ''' missing.
    ''' </summary>
    Public Function getIdImprontaFromCliente(ByVal cod_cliente As String) As String
        Dim strsql As String
        Dim rs As New DataSet, srtRicerca As String

        strsql = "Select idtemplate from tblClienti where cod_cli=" & cod_cliente
        srtRicerca = ""
        If bNotDatasetEof(rs, strsql, strConn, Nothing) Then
            If Not String.IsNullOrEmpty(rs.Tables(0).Rows(0)("idtemplate").ToString) Then
                srtRicerca = rs.Tables(0).Rows(0)("idtemplate").ToString
            End If
            rs.Clear()
        End If

        getIdImprontaFromCliente = srtRicerca
    End Function
    ''' <summary>
    ''' Returns "nome cognome" only when nome is filled; a customer with only a surname gives an
    ''' empty string.
    ''' </summary>
    Public Function getNomeCliente(ByVal cod_cliente As String) As String
        Dim strsql As String
        Dim rs As New DataSet, strRicerca As String

        strsql = "Select nome,cognome from tblClienti where cod_cli=" & cod_cliente
        strRicerca = ""
        If bNotDatasetEof(rs, strsql, strConn, Nothing) Then
            If Not String.IsNullOrEmpty(rs.Tables(0).Rows(0)("nome").ToString) Then
                strRicerca = rs.Tables(0).Rows(0)("nome").ToString & Space(1) & rs.Tables(0).Rows(0)("cognome").ToString
            End If
            rs.Clear()
        End If

        getNomeCliente = strRicerca

    End Function
    ''' <summary>
    ''' Returns the first column of the chosen query, formatted by getFormatoData: the enrolment
    ''' date for ISCRIZ_SCADENZA or the certificate expiry for CERT_SCADENZA. An empty string means
    ''' no row.
    ''' </summary>
    Public Function getDataIscrizione(ByVal cod_cliente As String, ByVal strFiltro As String) As String
        Dim strsql As String
        Dim rs As DataSet
        Dim sRicerca As String, strCampo As String

        sRicerca = ""
        strCampo = ""
        Select Case strFiltro
            Case "ISCRIZ_SCADENZA"
                strCampo = "Select dataiscrizione from tblClienti where cod_cli=" & cod_cliente
            Case "CERT_SCADENZA"
                strCampo = "Select scadenza_certificato from tblCertificati where cod_cli=" & cod_cliente
        End Select
        rs = New DataSet
        If bNotDatasetEof(rs, strCampo, strConn, Nothing) Then
            sRicerca = getFormatoData(rs.Tables(0).Rows(0)(0).ToString, Nothing)
            rs.Clear()
        End If
        getDataIscrizione = sRicerca

    End Function
    ''' <summary>
    ''' Returns the days left until expiry as text, negative once expired. For enrolment, the expiry
    ''' is the enrolment date plus the configured period; for a certificate the stored date is
    ''' already the expiry. Settings are tried in the order daily, monthly, yearly, and the first
    ''' non-empty one wins. Example: enrolled 10 days ago with g_scadenza_giornaliera 30 gives "20".
    ''' </summary>
    Public Function getScadenzaIscrizione(ByVal cod_cliente As String, ByVal strFiltro As String) As String
        Dim strsql As String, strCampo As String
        Dim rs As DataSet, dDataIscrizione As Date, dt1 As DateTime
        Dim strScadenza As String, strImpostazione As String, bAggiungiProxVal As Boolean = False, strScadenzaRitorno As String

        strsql = "" : strCampo = "" : strScadenzaRitorno = ""
        Select Case getEnumFiltroIngresso(strFiltro)
            Case EnumConstFiltriIngresso.ISCRIZ_SCADENZA
                strCampo = "Select dataiscrizione from tblClienti where cod_cli=" & cod_cliente
                bAggiungiProxVal = True
            Case EnumConstFiltriIngresso.CERT_SCADENZA
                strCampo = "Select scadenza_certificato from tblCertificati where cod_cli=" & cod_cliente
        End Select
        rs = New DataSet

        If bNotDatasetEof(rs, strCampo, strConn, Nothing) Then
            dDataIscrizione = CDate(getFormatoData(rs.Tables(0).Rows(0)(0).ToString, Nothing))
            ' Today is passed through getFormatoData, which drops the time of day, so DateDiff
            ' counts whole calendar days.
            dt1 = CDate(getFormatoData(Date.Now, Nothing))
            'Controllo lo scadenzario
            strImpostazione = CaricaImpostazione(strFiltro, "g_scadenza_giornaliera")
            If strImpostazione <> "" Then
                ' The period applies only when bAggiungiProxVal is True; for certificates the
                ' configured value only selects which branch returns.
                strScadenzaRitorno = DateDiff(DateInterval.Day, dt1, IIf(bAggiungiProxVal, DateAdd(DateInterval.Day, CDbl(strImpostazione), dDataIscrizione), dDataIscrizione))
                Return strScadenzaRitorno
            End If

            strImpostazione = CaricaImpostazione(strFiltro, "g_scadenza_mensile")
            If strImpostazione <> "" Then
                strScadenzaRitorno = DateDiff(DateInterval.Day, dt1, IIf(bAggiungiProxVal, DateAdd(DateInterval.Month, CDbl(strImpostazione), dDataIscrizione), dDataIscrizione))
                Return strScadenzaRitorno
            End If
            strImpostazione = CaricaImpostazione(strFiltro, "g_scadenza_annuale")
            If strImpostazione <> "" Then
                strScadenzaRitorno = DateDiff(DateInterval.Day, dt1, IIf(bAggiungiProxVal, DateAdd(DateInterval.Year, CDbl(strImpostazione), dDataIscrizione), dDataIscrizione))
                Return strScadenzaRitorno
            End If
        End If
        ' An empty string here means no row or no period configured, and FiltroIscrizione treats
        ' that as a pass.
        Return strScadenzaRitorno
    End Function
    ''' <summary>
    ''' Fills the grid with customers whose enrolment or certificate is expired (bScaduti True) or
    ''' still valid within valoreLimite days. It writes the frequency and period into objText and
    ''' returns the frequency name. With no period configured it returns an empty string before the
    ''' grid or label is touched.
    ''' </summary>
    Public Function getListaScadenzeIscrizione(ByRef grid As DataGridView, ByVal strFiltro As String, ByVal valoreLimite As Integer, ByVal bScaduti As Boolean, ByRef objText As Object, ByVal idcliente As String) As String
        Dim strquery As String, strscelta As String
        Dim rs As DataSet, dDataIscrizione As Date, dDataElab As Date
        Dim strGiorni As String, scolore As Color, bAggiungiNumeroScadenza As Boolean = False, strFrequenza As String, strFreqValore As String


        strquery = "" : strscelta = ""

        Select Case getEnumFiltroIngresso(strFiltro)
            Case EnumConstFiltriIngresso.ISCRIZ_SCADENZA
                ' The column order, date first, matters because the loop reads the date by index 0
                ' for both queries.
                strquery = "Select dataiscrizione,cod_cli,nome + ' ' + cognome as nominativo from tblClienti where cancellato=false"
                bAggiungiNumeroScadenza = True
            Case EnumConstFiltriIngresso.CERT_SCADENZA
                strquery = "SELECT tblCertificati.scadenza_certificato, tblClienti.cod_cli, nome + ' ' + cognome as nominativo FROM tblCertificati INNER JOIN tblClienti ON tblCertificati.cod_cli = tblClienti.cod_cli WHERE cancellato=false"
        End Select
        If idcliente <> "" Then
            ' The qualified tblClienti.cod_cli works in both queries, since the certificate query
            ' joins tblClienti.
            strquery = strquery & " AND tblClienti.cod_cli=" & idcliente
        End If

        strGiorni = ""
        strFrequenza = ""
        ' Same priority as getScadenzaIscrizione: daily, then monthly, then yearly.
        strFreqValore = CaricaImpostazione(strFiltro, "g_scadenza_giornaliera")
        If strFreqValore <> "" Then
            strFrequenza = "Giornaliera"
        Else
            strFreqValore = CaricaImpostazione(strFiltro, "g_scadenza_mensile")
            If strFreqValore <> "" Then
                strFrequenza = "Mensile"
            Else
                strFreqValore = CaricaImpostazione(strFiltro, "g_scadenza_annuale")
                If strFreqValore <> "" Then
                    strFrequenza = "Annuale"
                End If
            End If
        End If
        If String.IsNullOrEmpty(strFreqValore) Then
            Return strFrequenza
        End If

        ' objText is late-bound, so any object with a Text property is accepted.
        objText.Text = "Scadenza " & strFrequenza & " - " & strFreqValore

        grid.Rows.Clear()

        rs = New DataSet
        If bNotDatasetEof(rs, strquery, strConn, Nothing) Then
            Dim dDataSoloElab As Date, dDataIscrizioneWithDate As Date
            ' Today at midnight, so DateDiff compares whole days.
            Dim dtOggi As Date = CDate(DateAndTime.Now.ToShortDateString)
            ' The period text becomes a Double once, before strFreqValore is reused below for
            ' display text.
            Dim strValoreFreq As Double = strFreqValore

            For i As Integer = 0 To rs.Tables(0).Rows.Count - 1
                    dDataIscrizione = CDate(getFormatoData(rs.Tables(0).Rows(i)(0).ToString, Nothing))
                Select Case strFrequenza
                    Case "Giornaliera"
                        dDataElab = CDate(IIf(bAggiungiNumeroScadenza, DateAdd(DateInterval.Day, strValoreFreq, dDataIscrizione), dDataIscrizione))
                    Case "Mensile"
                        dDataElab = CDate(IIf(bAggiungiNumeroScadenza, DateAdd(DateInterval.Month, strValoreFreq, dDataIscrizione), dDataIscrizione))
                    Case "Annuale"
                        dDataElab = CDate(IIf(bAggiungiNumeroScadenza, DateAdd(DateInterval.Year, strValoreFreq, dDataIscrizione), dDataIscrizione))
                    Case Else
                        'Non dovrebbe essere possibile raggiungere questo caso
                        dDataElab = dDataIscrizione
                End Select

                ' Negative days mean already expired; 0 means it expires today.
                strGiorni = DateDiff(DateInterval.Day, dtOggi, dDataElab, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                ' In expired mode only negative rows are added, in red. An expiry 3 days ago gives
                ' -3 and "Scaduto da 3 giorni".
                If IsNumeric(strGiorni) AndAlso CInt(strGiorni) < 0 Then
                    'scaduta iscrizione
                    If bScaduti Then
                        scolore = Color.LightCoral
                        strFreqValore = "Scaduto da " & Math.Abs(CInt(strGiorni)) & " giorni"
                        grid.Rows.Add(rs.Tables(0).Rows(i)("cod_cli").ToString, rs.Tables(0).Rows(i)("nominativo").ToString, CDate(dDataElab) & " - " & strFreqValore)
                        ' The Tag keeps cod_cli so the caller can identify the customer from a
                        ' row.
                        grid.Rows(grid.RowCount - 1).Tag = rs.Tables(0).Rows(i)("cod_cli").ToString
                        grid.Rows(grid.RowCount - 1).DefaultCellStyle.BackColor = scolore
                    End If
                Else
                    ' In valid mode a row is listed when 0 ≤ days < valoreLimite, or for any
                    ' non-negative count when valoreLimite is 0. With limit 7, 6 days is listed as
                    ' "Tra 6 giorni" and 7 days is not.
                    If Not bScaduti Then
                        scolore = Color.LightGreen
                        Select Case strGiorni
                            Case 0
                                strFreqValore = "Oggi"
                            Case 1
                                strFreqValore = "Domani"
                            Case Else
                                strFreqValore = "Tra " & strGiorni & " giorni"
                        End Select
                        If (CDbl(strGiorni) >= 0 And CDbl(strGiorni) < valoreLimite) Or (CDbl(strGiorni) >= 0 And valoreLimite = 0) Then
                            grid.Rows.Add(rs.Tables(0).Rows(i)("cod_cli").ToString, rs.Tables(0).Rows(i)("nominativo").ToString, CDate(dDataElab) & " - " & strFreqValore)
                            grid.Rows(grid.RowCount - 1).Tag = rs.Tables(0).Rows(i)("cod_cli").ToString
                            grid.Rows(grid.RowCount - 1).DefaultCellStyle.BackColor = scolore
                        End If
                    End If
                End If
            Next

        End If
        ' Clears the grid's selection after filling.
        grid.ClearSelection()
        Return strFrequenza
    End Function
    ''' <summary>
    ''' Loads the active note for a rule and outcome into objComunicazione. The Boolean is placed in
    ''' the query as its text form. With no active note every flag is cleared and the text emptied,
    ''' so ControllaFiltriIngresso stores no communication for that rule.
    ''' </summary>
    Private Sub getStringaNota(ByVal bOK As Boolean, ByVal idregola As String)
        Dim strquery2 As String
        Dim strscelta As String
        Dim rsNote As DataSet

        strquery2 = ""
        strscelta = "Select * from tblRegoleNote where idregola=[IDREGOLA] and bPositivo=[POSITIVO] and bAttiva=true"
        strquery2 = Replace(strscelta, "[IDREGOLA]", idregola).Replace("[POSITIVO]", bOK)
        rsNote = New DataSet
        If bNotDatasetEof(rsNote, strquery2, strConn, Nothing) Then
            With objComunicazione
                .bAudio = rsNote.Tables(0).Rows(0)("bAudio")
                .bComunicata = False
                .bIngresso = rsNote.Tables(0).Rows(0)("bIngresso").ToString
                .bPositiva = rsNote.Tables(0).Rows(0)("bPositivo").ToString
                .bPrivato = rsNote.Tables(0).Rows(0)("bPrivato").ToString
                .bSoloMessaggio = rsNote.Tables(0).Rows(0)("bSoloMessaggio").ToString
                .bUscita = rsNote.Tables(0).Rows(0)("bUscita").ToString
                .bVideo = rsNote.Tables(0).Rows(0)("bVideo").ToString
                .comunicazione = rsNote.Tables(0).Rows(0)("descrizione").ToString
            End With
            rsNote.Clear()
        Else
            With objComunicazione
                .bAudio = False
                .bComunicata = False
                .bIngresso = False
                .bPositiva = False
                .bPrivato = False
                .bSoloMessaggio = False
                .bUscita = False
                .bVideo = False
                .comunicazione = ""
            End With
        End If

    End Sub
    ''' <summary>
    ''' Passes when the current hh:mm falls inside the opening window of any application listed in
    ''' stringaApplicazioniInstallate. Empty list entries and ids beyond the bounds of
    ''' vtOrariApplicazioni are skipped. Example: "1;3;" checks rows 0 and 2.
    ''' </summary>
    Private Function FiltroOrarioAttivita() As Boolean
        Dim vtApps() As String
        Dim strAppCorrente As String

        vtApps = Split(stringaApplicazioniInstallate, ";")
        strAppCorrente = FormattaInOreMinuti(Now, Nothing)
        For gg As Integer = 0 To UBound(vtApps)
            If vtApps(gg) <> "" Then
                If vtOrariApplicazioni.GetUpperBound(0) >= vtApps(gg) - 1 Then
                    If vtOrariApplicazioni(vtApps(gg) - 1, 0) <= strAppCorrente And strAppCorrente <= vtOrariApplicazioni(vtApps(gg) - 1, 1) Then
                        FiltroOrarioAttivita = True
                        Exit Function
                    End If
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Passes only when getSaldoTotaleCliente reports exactly 0 to return through nDaRestituire;
    ''' its string result and the other outputs are ignored.
    ''' </summary>
    Private Function FiltroSaldoConti(ByVal cod_cliente As String) As Boolean
        Dim nSaldo As Double, nInGuardaroba As Double, nDaRestituire As Double, strSaldo As String

        strSaldo = getSaldoTotaleCliente(cod_cliente, 1, nSaldo, nInGuardaroba, nDaRestituire)
        If nDaRestituire = 0 Then 'il valore da restituire è 0, quindi può entrare
            FiltroSaldoConti = True
        Else
            FiltroSaldoConti = False
        End If

    End Function
    ''' <summary>
    ''' The greeting and service rules always pass. Their rules exist to select a note through
    ''' getStringaNota.
    ''' </summary>
    Private Function FiltroSalutoIngresso() As Boolean
        Return True
    End Function
    Private Function FiltroSalutoUscita() As Boolean
        Return True
    End Function
    Private Function FiltroComunicazioneServizio() As Boolean
        'Non facciamo nulla qui!
        Return True
    End Function
    ''' <summary>
    ''' Same test as FiltroSaldoConti, but on the balance from getSaldoGestioniCliente.
    ''' </summary>
    Private Function FiltroSaldoGestione(ByVal cod_cliente As String) As Boolean
        Dim nSaldo As Double, nInGuardaroba As Double, nDaRestituire As Double, strSaldo As String

        strSaldo = getSaldoGestioniCliente(cod_cliente, 1, nSaldo, nInGuardaroba, nDaRestituire)
        If nDaRestituire = 0 Then 'il valore da restituire è 0, quindi può entrare
            FiltroSaldoGestione = True
        Else
            FiltroSaldoGestione = False
        End If

    End Function
    ''' <summary>
    ''' Fails at the first empty column among those listed, separated by "|", in the DATI_PROFILO
    ''' setting "campi"; each listed name is mapped to a column by getStrCampoDaUtente. A customer
    ''' not found passes.
    ''' </summary>
    Private Function FiltroDatiProfilo(ByVal cod_cliente As String) As Boolean
        Dim strCampi As String, vtCampi() As String, strSQL As String, rcCliente As DataSet

        strCampi = CaricaImpostazione("DATI_PROFILO", "campi")
        vtCampi = Split(strCampi, "|")
        strSQL = "Select * from tblClienti where cod_cli=" & cod_cliente
        rcCliente = New DataSet
        If bNotDatasetEof(rcCliente, strSQL, strConn, Nothing) Then
            For nCampo As Int16 = 0 To CShort(UBound(vtCampi))
                If String.IsNullOrEmpty(rcCliente.Tables(0).Rows(0)(getStrCampoDaUtente(vtCampi(nCampo))).ToString) Then
                    rcCliente.Clear()
                    Return False
                End If
            Next
            rcCliente.Clear()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reports the state through valore: -1 expired (fails), 0 inside the warning window g_avviso
    ''' (passes), 1 fine. Example: 5 days left with g_avviso 7 gives 0; -2 gives -1; no expiry
    ''' configured gives 1 and a pass. The day count must fit a Short.
    ''' </summary>
    Private Function FiltroIscrizione(ByVal cod_cliente As String, ByRef valore As Int16, ByVal strFiltro As String) As Boolean
        Dim strScadenza As String
        Dim nScadenza As Int16, nAvviso As Int16

        valore = 1
        strScadenza = getScadenzaIscrizione(cod_cliente, strFiltro)
        If String.IsNullOrEmpty(strScadenza) Then Return True
        nScadenza = CShort(strScadenza)
        nAvviso = 0
        strScadenza = CaricaImpostazione(strFiltro, "g_avviso")
        If IsNumeric(strScadenza) Then
            nAvviso = CShort(strScadenza)
        End If
        If nScadenza < 0 Then
            'scaduta
            valore = -1
            Return False
        Else
            valore = IIf(nScadenza <= nAvviso, 0, 1)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Always passes; the MARGINE_ORARIO rule only selects a note.
    ''' </summary>
    Private Function FiltroOrarioMargine(ByVal cod_cliente As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Evaluates the till block, the optional daily booking check and every enabled rule for the
    ''' logged-in user. It records reasons in strMotiviBloccoIngresso and communications in
    ''' tblComunicazioniCliente. It returns True only when the combined outcome passes and
    ''' bControlloLimitazioneIngresso allows the entry.
    ''' </summary>
    Public Function ControllaFiltriIngresso(ByRef bBloccato As Boolean, ByVal cod_cliente As String, ByVal idimpronta As String, Optional ByVal bTutti As Boolean = False, Optional bFermaSuPrenotazioniBloccate As Boolean = False, Optional ByVal nIngressi As Integer = 0, Optional ByVal nIngressiRimanenti As Integer = 0 _
                                           , Optional ByVal nAzzeramento As Integer = 0, Optional ByVal cod_cli As Integer = 0, Optional ByVal idpren As Integer = 0) As Boolean
        Dim bRitorno As Boolean = True
        Dim strFiltroBloccati As String = ""
        Dim rsRegole As DataSet
        Dim strQuery As String, strIDRegola As String
        Dim bUltimoValore As Int16
        Dim bScadenzaIscrizioneScaduta As Boolean = False
        Dim bScadenzaCertificatoScaduto As Boolean = False, bScadenzaCertificatoInScadenza As Boolean = False
        Dim bScadenzaIscrizioneInScadenza As Boolean = False
        Dim strMsgScadenze As String = ""
        Dim bPermessoPassaggioLibero As Boolean = False
        Dim bBlocca As Boolean

        strMotiviBloccoIngresso = ""
        Dim bPrenotazioneFatta As Boolean = False
        Dim bMotivoManuale As String = ""

        If cod_cliente <> "" Then
            ' ControllaPrenotazioniBloccate returns False when a blocked booking covers today, and
            ' fills bMotivoManuale with its notes.
            bPrenotazioneFatta = ControllaPrenotazioniBloccate(cod_cliente, getFormatoData(Now, Nothing), bMotivoManuale)
            ' When the caller asks to stop on a block, the function leaves here with its default
            ' False result, before any rule or communication runs.
            If bFermaSuPrenotazioniBloccate And bPrenotazioneFatta = False Then
                Exit Function
            End If
            If bPrenotazioneFatta = False Then
                strMotiviBloccoIngresso = strMotiviBloccoIngresso & "Bloccato dalla cassa;Motivo blocco cassa"
                If bMotivoManuale <> "" Then
                    strMotiviBloccoIngresso = strMotiviBloccoIngresso & ": " & bMotivoManuale & ";"
                Else
                    strMotiviBloccoIngresso = strMotiviBloccoIngresso & " non specificato;"
                End If
                ' A blocked customer is reported to the caller through bBloccato and a reason, but
                ' bPrenotazioneFatta is reset to True below, so the block alone does not make the
                ' result fail.
                bBloccato = True
            End If
            bPrenotazioneFatta = True
        End If

        If bTutti Then
            ' In full mode the customer must also hold a daily permission valid at the current
            ' time. A failure adds a reason and leaves bRitorno False from the start.
            bPrenotazioneFatta = isPermessoIngresso(cod_cliente, FormattaInOreMinuti(Now, Nothing), False)
            If bPrenotazioneFatta = False Then
                strMotiviBloccoIngresso = strMotiviBloccoIngresso & "Nessun ingresso prenotato all'orario corrente;"
            End If
        End If
        ' From here bTutti is True, so the loop never exits early: every rule runs and records its
        ' communication.
        bTutti = True


        bRitorno = bPrenotazioneFatta
        ' Rules enabled for the logged-in user, in idregola order; the order decides which note
        ' text is built last.
        strQuery = "SELECT tblRegole.*, tblRegoleUtenti.*  FROM tblRegole INNER JOIN tblRegoleUtenti ON tblRegole.idregola = tblRegoleUtenti.idregola  WHERE idutente=" & strIDUtenteLoggato & " AND bAbilitato=true ORDER BY tblRegole.idregola"
        strIDRegola = "" : bUltimoValore = 0
        rsRegole = New DataSet
        If bNotDatasetEof(rsRegole, strQuery, strConn, Nothing) Then
            For iCont1 As Integer = 0 To rsRegole.Tables(0).Rows.Count() - 1
                ' The joined tables share idregola, so the column is read by its qualified name.
                strIDRegola = rsRegole.Tables(0).Rows(iCont1)("tblRegole.idregola").ToString
                Select Case getEnumFiltroIngresso(rsRegole.Tables(0).Rows(iCont1)("funz_controllo").ToString)
                    Case EnumConstFiltriIngresso.ORARIO_ATTIVITA
                        bPrenotazioneFatta = FiltroOrarioAttivita()
                    Case EnumConstFiltriIngresso.SALDO_CONTI
                        bPrenotazioneFatta = FiltroSaldoConti(cod_cliente)
                    Case EnumConstFiltriIngresso.SALUTO_IN
                        bPrenotazioneFatta = FiltroSalutoIngresso()
                    Case EnumConstFiltriIngresso.SALUTO_OUT
                        bPrenotazioneFatta = FiltroSalutoUscita()
                    Case EnumConstFiltriIngresso.COM_SERVIZIO
                        bPrenotazioneFatta = FiltroComunicazioneServizio()
                    Case EnumConstFiltriIngresso.SALDO_GESTIONE
                        bPrenotazioneFatta = FiltroSaldoGestione(cod_cliente)
                    Case EnumConstFiltriIngresso.DATI_PROFILO
                        bPrenotazioneFatta = FiltroDatiProfilo(cod_cliente)
                    Case EnumConstFiltriIngresso.ISCRIZ_SCADENZA
                        ' A warning (valore 0) first turns the outcome negative so that
                        ' getStringaNota picks the negative note, then the
                        ' bScadenzaIscrizioneInScadenza flag restores a pass further down.
                        bPrenotazioneFatta = FiltroIscrizione(cod_cliente, bUltimoValore, rsRegole.Tables(0).Rows(iCont1)("funz_controllo").ToString)
                        Select Case bUltimoValore
                            Case -1
                                bScadenzaIscrizioneScaduta = True
                                strMsgScadenze = "Iscrizione scaduta;"
                            Case 0
                                bPrenotazioneFatta = False
                                bScadenzaIscrizioneInScadenza = True
                            Case 1
                                'nessuna scadenza
                        End Select
                    Case EnumConstFiltriIngresso.CERT_SCADENZA
                        ' Certificates reuse the enrolment flags, so an expired certificate also
                        ' sets bScadenzaIscrizioneScaduta and only its message differs.
                        bPrenotazioneFatta = FiltroIscrizione(cod_cliente, bUltimoValore, rsRegole.Tables(0).Rows(iCont1)("funz_controllo").ToString)
                        Select Case bUltimoValore
                            Case -1
                                bScadenzaIscrizioneScaduta = True
                                strMsgScadenze = "Certificato scaduto;"
                            Case 0
                                bPrenotazioneFatta = False
                                bScadenzaIscrizioneInScadenza = True
                            Case 1
                                'nessuna scadenza
                        End Select

                    Case EnumConstFiltriIngresso.MARGINE_ORARIO
                        bPrenotazioneFatta = FiltroOrarioMargine(cod_cliente)

                    Case EnumConstFiltriIngresso.PASS_LIBERO
                        ' Free passage forces the overall result to pass, and the flag keeps every
                        ' later rule passing as well.
                        bPrenotazioneFatta = True
                        bRitorno = True
                        bPermessoPassaggioLibero = True
                    Case Else

                End Select

                ' The note is chosen from the rule's raw outcome, before the non-blocking override
                ' below.
                getStringaNota(bPrenotazioneFatta, strIDRegola)
                If bPrenotazioneFatta = False Then
                    ' A rule with bBloccaSeNegativo false is reported with its negative note but
                    ' does not make the entry fail.
                    If Not rsRegole.Tables(0).Rows(iCont1)("bBloccaSeNegativo") Then
                        bPrenotazioneFatta = True
                    End If
                End If
                If bPermessoPassaggioLibero Then
                    bPrenotazioneFatta = True
                End If

                With objComunicazione
                    .idcliente = cod_cliente
                    .idimpronta = idimpronta
                    ' An expired enrolment or certificate replaces the note text with the expiry
                    ' message, and both markers are reset for the next rule.
                    If bScadenzaIscrizioneScaduta = True Then .comunicazione = strMsgScadenze : bScadenzaIscrizioneScaduta = False : strMsgScadenze = ""
                    .comunicazione = getStringaXSql(SostituisciTagNotaVocale(.comunicazione, cod_cliente))
                    If bScadenzaIscrizioneInScadenza = True Then
                        ' A warning is stored as a positive communication, and the rule counts as
                        ' passed.
                        .bPositiva = True : bPrenotazioneFatta = True : bScadenzaIscrizioneInScadenza = False
                    End If
                    ' Every note that is not message-only adds a reason, even an empty one;
                    ' getCountAnomalie ignores the empty segments.
                    If .bSoloMessaggio = False Then
                        strMotiviBloccoIngresso = strMotiviBloccoIngresso & .comunicazione & ";"
                    End If
                    ' A communication is stored only when there is text; InserisciComunicazione
                    ' skips it when the same unsent text already exists for the customer.
                    If .comunicazione <> "" Then InserisciComunicazione(objComunicazione)
                End With

                If bPrenotazioneFatta Then
                    If bRitorno Then
                        'Filtro passato, prosegui con la elaborazione dei nuovi filtri
                    End If
                Else
                    ' Any failing rule keeps the result False, unless a later PASS_LIBERO rule
                    ' sets it back.
                    bRitorno = False
                End If

                If bPrenotazioneFatta = False Then
                    bRitorno = bPrenotazioneFatta
                End If

                If bPrenotazioneFatta = False And bTutti = False Then
                    ControllaFiltriIngresso = bPrenotazioneFatta
                    Exit Function
                End If

            Next
        End If
        'calcolo degli ingressi limitati
        Dim bControllo As Boolean = False
        ' bTutti is always True at this point, so the result comes only from the next check.
        If bTutti = False Then
            If bPrenotazioneFatta Then
                bControllo = bControlloLimitazioneIngresso(nIngressi, nIngressiRimanenti, nAzzeramento, cod_cli, idpren)
            Else
                bControllo = False
            End If
        End If
        ' The entry limit is checked only when every rule passed; otherwise the result is False.
        If bRitorno Then
            bControllo = bControlloLimitazioneIngresso(nIngressi, nIngressiRimanenti, nAzzeramento, cod_cli, idpren)
        Else
            bControllo = False
        End If

        ControllaFiltriIngresso = bControllo
    End Function
    ''' <summary>
    ''' Stores a communication unless the customer already has an unsent one with the same text. The
    ''' text goes into the query as given, and ControllaFiltriIngresso has already passed it through
    ''' getStringaXSql.
    ''' </summary>
    Public Sub InserisciComunicazione(ByVal obj As ComunicazioneCliente)
        Dim strSql As String
        Dim rsVerificaComunicazione As New DataSet

        strSql = "Select * from tblComunicazioniCliente " _
        & " where cod_cliente=" & obj.idcliente _
        & " and comunicazione='" & obj.comunicazione & "'" _
        & " and bComunicata=false"

        If bNotDatasetEof(rsVerificaComunicazione, strSql, strConn, Nothing) Then
        Else
            strSql = "INSERT INTO tblComunicazioniCliente (" _
            & "cod_cliente,comunicazione,idimpronta,bAudio,bVideo,bPositiva,bIngresso,bUscita,bSoloMessaggio,bPrivato" _
            & ") VALUES (" _
            & obj.idcliente & "," _
            & "'" & obj.comunicazione & "'," _
            & "'" & getStringaXSql(obj.idimpronta) & "'," _
            & obj.bAudio & "," _
            & obj.bVideo & "," _
            & obj.bPositiva & "," _
            & obj.bIngresso & "," _
            & obj.bUscita & "," _
            & obj.bSoloMessaggio & "," _
            & obj.bPrivato & ");"
            EseguiQueryImpronte(strSql)
        End If
    End Sub
    ''' <summary>
    ''' Returns False when any booking marked bBloccata covers the date and matches
    ''' getQueryDateSelezionateIDEsterno. It appends every blocking note to strMotivazione without
    ''' separators. Returns True when nothing blocks.
    ''' </summary>
    Private Function ControllaPrenotazioniBloccate(ByVal cod_cliente As String, ByVal data As String, ByRef strMotivazione As String) As Boolean
        Dim strSql As String, vtRitorno() As Boolean, i As Integer
        Dim rsPrenotazioniBloccate As New DataSet

        strSql = "Select noteBlocco from tblPrenotazioni where " _
                    & " cod_cli=" & cod_cliente _
                    & " and dal <= #" & getFormatoData(data, True) & "#" _
                    & " and al >= #" & getFormatoData(data, True) & "#" _
                    & " and bBloccata=true" _
                    & " and " & getQueryDateSelezionateIDEsterno(getFormatoData(data, Nothing), getFormatoData(data, Nothing))
        If bNotDatasetEof(rsPrenotazioniBloccate, strSql, strConn, Nothing) Then
            For i = 0 To rsPrenotazioniBloccate.Tables(0).Rows.Count - 1
                strMotivazione = strMotivazione & rsPrenotazioniBloccate.Tables(0).Rows(i)("noteBlocco").ToString
            Next
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the entry and exit margins in minutes from the first row of tblFiltriIngresso. An
    ''' empty table leaves the caller's values unchanged, and both callers start them at 0.
    ''' </summary>
    Private Sub getMargineInOut(ByRef margine_in As Int16, ByRef margine_out As Int16)
        Dim strsql As String, rs As New DataSet

        strsql = "Select * from tblFiltriIngresso"
        If bNotDatasetEof(rs, strsql, strConn, Nothing) Then
            margine_in = VuotoNumero(rs.Tables(0).Rows(0)("margine_in").ToString)
            margine_out = VuotoNumero(rs.Tables(0).Rows(0)("margine_out").ToString)
            rs.Clear()
        End If
    End Sub
    ''' <summary>
    ''' True when any of the customer's daily permission rows for this workstation covers
    ''' oraCorrente. Already entered: from dalle to alle + margine_out, and never when alle is
    ''' empty. Not entered: from dalle - margine_in to alle, or open-ended when alle is empty.
    ''' Example: 18:00 to 19:00 with margine_in 15 allows 17:45 to 19:00.
    ''' </summary>
    Private Function isPermessoIngresso(ByVal cod_cliente As String, ByVal oraCorrente As String, Optional bImpronta As Boolean = False) As Boolean
        Dim cod_num As String
        Dim strsql As String, rs As DataSet, i As Integer
        Dim dtOraCorrente As Date
        Dim dtDalle As Date, dtAlle As Date
        Dim margine_in As Int16, margine_out As Int16
        Dim bRitorno As Boolean

        ' With bImpronta the value is matched as a quoted idimpronta instead of the numeric
        ' cod_cliente.
        If bImpronta Then
            cod_num = " where idimpronta = '" & cod_cliente & "'"
        Else
            cod_num = " where cod_cliente = " & cod_cliente
        End If

        rs = New DataSet
        strsql = "Select * from tblIngressiGiornalieri " & cod_num & " AND idingresso=" & strIDUtenteLoggato
        If bNotDatasetEof(rs, strsql, strConn, Nothing) Then
            margine_in = 0 : margine_out = 0
            dtOraCorrente = CDate(oraCorrente)
            getMargineInOut(margine_in, margine_out)
            bRitorno = False
            With rs.Tables(0)
                For i = 0 To .Rows.Count - 1
                    With .Rows(i)
                        If .Item("bEntrato") Then
                            If .Item("alle").ToString <> "" Then
                                If CDate(FormattaInOreMinuti(.Item("dalle").ToString, Nothing)) <= dtOraCorrente And dtOraCorrente <= CDate(DateAdd("n", margine_out, FormattaInOreMinuti(.Item("alle").ToString, Nothing))) Then
                                    bRitorno = True
                                End If
                            End If
                        Else
                            If .Item("alle").ToString <> "" Then
                                If (CDate(DateAdd("n", -margine_in, ConvertiDataOra(FormattaInOreMinuti(.Item("dalle").ToString, Nothing)))) <= dtOraCorrente And dtOraCorrente <= ConvertiDataOra(FormattaInOreMinuti(.Item("alle").ToString, Nothing))) Then
                                    bRitorno = True
                                End If
                            Else
                                If CDate(DateAdd("n", -margine_in, ConvertiDataOra(FormattaInOreMinuti(.Item("dalle").ToString, Nothing)))) <= dtOraCorrente Then
                                    bRitorno = True
                                End If
                            End If
                        End If
                    End With

                Next
            End With
            isPermessoIngresso = bRitorno
        Else
            isPermessoIngresso = False
        End If
    End Function
    ''' <summary>
    ''' Removes a fingerprint from its customer and acknowledges the deletion request. An unknown
    ''' template is answered with risultato "0".
    ''' </summary>
    Private Function salvaCancellazione() As Boolean
        Dim cod_cli As String
        Dim id_impronta As String

        If isQuestaFonte(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("fonte").ToString) And Not dsNotifiche.Tables(0).Rows(rigaDsNotifica)("bresponso") Then
            'Se è questa fonte non inoltrare la notifica
            salvaCancellazione = False
        Else
            'dato è idtemplate
            id_impronta = IIf(dsNotifiche.Tables(0).Rows(rigaDsNotifica)("fonte").ToString = mioNome, dsNotifiche.Tables(0).Rows(rigaDsNotifica)("risultato").ToString, dsNotifiche.Tables(0).Rows(rigaDsNotifica)("dato").ToString)
            cod_cli = getCampoDaRs("tblClienti", "idtemplate='" & getStringaXSql(id_impronta) & "'", "cod_cli", Nothing, Nothing)
            If cod_cli = "" Then
                salvaStatoNotifica(False, True)
            Else
                ' idimpronta must be cleared first: the next statement empties idtemplate, and
                ' after that the same condition would no longer match the customer.
                eseguiQuery("UPDATE tblClienti SET idimpronta=0 WHERE idtemplate='" & getStringaXSql(id_impronta) & "'")
                eseguiQuery("UPDATE tblClienti SET idtemplate='' WHERE idtemplate='" & getStringaXSql(id_impronta) & "'")
                salvaStatoNotifica(True, True)

            End If
        End If
    End Function
    ''' <summary>
    ''' Queues a request in tblNotifiche with this host as fonte, the current date and time as text,
    ''' and escaped dato and destinazione. The read, answered and processed flags are left to the
    ''' table.
    ''' </summary>
    Public Sub InviaRichiestaNotifica(ByVal tipo As tipoNotifica, Optional ByVal dato As String = "", Optional ByVal destinazione As String = "")
        Dim strSql As String

        strSql = "INSERT INTO tblNotifiche (fonte,operazione,data,ora,dato,destinazione) " _
        & "VALUES ('" & mioNome & "', " _
        & tipo & ", " _
        & "'" & FormatDateTime(Now, DateFormat.ShortDate) & "'," _
        & "'" & FormatDateTime(Now, DateFormat.LongTime) & "','" & getStringaXSql(dato) & "','" & getStringaXSql(destinazione) & "')"

        EseguiQueryDataset(strSql, False, strConn)

    End Sub
    ''' <summary>
    ''' Marks the current dsNotifiche row as read and answered, and writes risultato "1" or "0" only
    ''' when bRisultato is True.
    ''' </summary>
    Private Sub salvaStatoNotifica(ByVal bOK As Boolean, Optional ByVal bRisultato As Boolean = True)
        Dim strSql As String

        strSql = "UPDATE tblNotifiche SET bletto=true, bresponso=true"
        If bRisultato Then
            strSql = strSql & ",risultato='" & IIf(bOK, "1", "0") & "'"
        End If
        strSql = strSql & " WHERE idnotifica=" & dsNotifiche.Tables(0).Rows(rigaDsNotifica)("idnotifica").ToString
        EseguiQueryDataset(strSql, False, strConn)

    End Sub
    ''' <summary>
    ''' Builds today's booking query through getQueryOccupazioni, ordered by customer and start time
    ''' over the installed applications. The unblocked branch adds bBloccata=false to
    ''' filtroPersonale; the blocked branch passes its pieces in different argument positions with
    ''' no bBloccata condition. bTab adds nTab, and campoPersonale appends extra columns.
    ''' </summary>
    Public Function getQueryIngressiGiornalieri(Optional ByVal bBloccati As Boolean = False, Optional bTab As Boolean = False, Optional ByVal filtroPersonale As String = "", Optional ByVal campoPersonale As String = "") As String
        Dim data1, data2 As DateTime, strTabella As String, strCondizione As String, strCampo As String

        If bBloccati = False Then
            data1 = Now : data2 = Now : strTabella = "" : strCondizione = ""
            strCondizione = "tblPrenotazioni.bBloccata=false" & filtroPersonale : strCampo = ",tblPrenotazioni.cod_cli,tblPrenotazioni.bBloccata, tblPrenotazioni.noteBlocco" & IIf(bTab, ",tblPrenotazioni.nTab", "") & campoPersonale
            getQueryIngressiGiornalieri = getQueryOccupazioni(data1, data2, strTabella, "", strCondizione, strCampo, True, "tblPrenotazioni.cod_cli, tblPrenotazioniArticoli.dalle", stringaApplicazioniInstallate, ";")
        Else
            data2 = Now : data1 = Now : strCampo = "" : strCondizione = "" : strTabella = ",tblPrenotazioni.cod_cli,tblPrenotazioni.bBloccata,tblPrenotazioni.noteBlocco" & IIf(bTab, ",tblPrenotazioni.nTab", "") & campoPersonale
            getQueryIngressiGiornalieri = getQueryOccupazioni(data2, data1, strCampo, strCondizione, filtroPersonale, strTabella, True, "tblPrenotazioni.cod_cli, tblPrenotazioniArticoli.dalle", stringaApplicazioniInstallate, ";")
        End If

    End Function
    ''' <summary>
    ''' Rebuilds today's permissions: clears unsent non-personal communications and this
    ''' workstation's and yesterday's daily rows, evaluates both installations, then marks customers
    ''' who have already entered. nTabSelezionato is saved and restored around the work.
    ''' </summary>
    Public Sub AggiornaIngressi()
        Dim contIngressi As Integer, strQueryBloccati As String, strID As String, strQueryInsert As String
        Dim bRitorno As Boolean, strBloccati As String
        Dim nCorrenteOriginale As Short

        'Inizializzazione
        VisualizzaFormAttesa(tipoAttesa.Aggiornamento, "")
        EseguiQueryDataset("DELETE FROM tblComunicazioniCliente " _
                        & "WHERE bComunicazionePersonale=false " _
                        & "AND bComunicata=false", False, strConn)
        EseguiQueryDataset("DELETE FROM tblIngressiGiornalieri " _
                       & " WHERE idingresso=" & strIDUtenteLoggato _
                       & " OR data=#" & getFormatoData(Now.AddDays(-1), True) & "#" _
                       , False, strConn)

        nCorrenteOriginale = nTabSelezionato

        ' contIngressi starts at -1 so the first increment in ControllaPermessiIngresso gives
        ' index 0; the counter and the blocked list are shared by both installations.
        contIngressi = -1 : strQueryBloccati = ""
        For Each i As Integer In {EnumInstallazioni.CALRARA, EnumInstallazioni.ATTIVITA}
            strQueryBloccati = strQueryBloccati & ControllaPermessiIngresso(i, contIngressi)
        Next
        AggiungiEntratiAiGiornalieri(strQueryBloccati, String.Empty)
        nTabSelezionato = nCorrenteOriginale
        ChiudiFormAttesa()

    End Sub
    ''' <summary>
    ''' For each booking (CALRARA) or enrolment (ATTIVITA) valid today, runs ControllaFiltriIngresso
    ''' and writes permitted time windows into tblIngressiGiornalieri. It returns the customers that
    ''' failed as a semicolon-separated list. idprenotazione narrows the search to one booking or
    ''' enrolment.
    ''' </summary>
    Public Function ControllaPermessiIngresso(ByVal nProg As EnumInstallazioni, ByRef contIngressi As Integer, Optional idcliente As String = "", Optional idprenotazione As String = "") As String
        Dim strSql As String, ritorno As Boolean
        Dim dtOraCorrente As Date, strDalleSql As String, strBloccati As String, strID As String, strDallePren As String, strAllePren As String
        Dim bRitorno As Boolean, strBlocco As String, vtBloccati() As String, strIDMain As String, strAppoCliente As String
        Dim strQueryInsert As String
        Dim rsStatus As DataSet, i As Integer
        Dim strWhereID As String = String.Empty


        strBloccati = ""
        strDalleSql = "" : strDallePren = "" : strAllePren = "" : ReDim vtBloccati(0)
        strQueryInsert = "" : bRitorno = False : strBlocco = "" : strIDMain = "" : strAppoCliente = ""
        strID = String.Empty
        Dim varData1, varData2 As Date
        Dim bNotModif As Boolean = False
        Dim strPersonale As String = String.Empty

        Select Case nProg
            Case EnumInstallazioni.CALRARA
                If Not String.IsNullOrEmpty(idprenotazione) Then
                    strPersonale = " tblPrenotazioni.idpren=" & idprenotazione
                End If

                ' The extra columns supply the entry limit fields that ControllaFiltriIngresso
                ' reads from each row.
                strSql = getQueryIngressiGiornalieri(True, True, strPersonale, ", tblPrenotazioni.nIngressi, tblPrenotazioni.nIngressiRimanenti, tblPrenotazioni.nAzzeramento, tblPrenotazioni.bGiorniSelezionati, tblPrenotazioni.nGiorni")
            Case EnumInstallazioni.ATTIVITA
                If Not String.IsNullOrEmpty(idprenotazione) Then
                    strPersonale = " and id=" & idprenotazione
                End If
                varData1 = CDate(Now.ToShortDateString)
                varData2 = CDate(Now.ToShortDateString)
                ' Enrolments valid today, ordered by cod_cli so that each customer's rows are
                ' consecutive.
                strSql = "Select * from tblIscrizioni " & getQueryDate(varData1, varData2) & strPersonale & " order by cod_cli"
        End Select


        rsStatus = New DataSet
        If bNotDatasetEof(rsStatus, strSql, strConn, Nothing) Then
            For i = 0 To rsStatus.Tables(0).Rows.Count - 1
                ' Rules run once per run of consecutive rows of the same customer, and later rows
                ' reuse bRitorno and bNotModif. Rows for 5, 5, 7 evaluate customers 5 and 7 once
                ' each.
                If strAppoCliente = "" Or strAppoCliente <> rsStatus.Tables(0).Rows(i)("cod_cli").ToString Then 'if 1
                    strAppoCliente = rsStatus.Tables(0).Rows(i)("cod_cli").ToString
                    strID = getCampoDaRs("tblClienti", "cod_cli=" & strAppoCliente, "idtemplate", Nothing, Nothing)
                    strMotiviBloccoIngresso = "" : bNotModif = False
                    Dim intPren As Integer

                    Select Case nProg
                        Case EnumInstallazioni.CALRARA
                            intPren = rsStatus.Tables(0).Rows(i)("idpren")

                        Case EnumInstallazioni.ATTIVITA
                            intPren = rsStatus.Tables(0).Rows(i)("id")
                    End Select

                    ' bNotModif receives the till-block flag and ends up in the bBloccato column
                    ' of the inserted rows.
                    bRitorno = ControllaFiltriIngresso(bNotModif, strAppoCliente, strID, False, False, rsStatus.Tables(0).Rows(i)("nIngressi"), rsStatus.Tables(0).Rows(i)("nIngressiRimanenti"), rsStatus.Tables(0).Rows(i)("nAzzeramento"), rsStatus.Tables(0).Rows(i)("cod_cli"), intPren)
                End If

                If bRitorno Then
                    'quindi è presente.. valuta se si trova in aperto (dalle = vuoto) oppure nell'intervallo fra dalle e alle

                    Select Case nProg
                        Case EnumInstallazioni.CALRARA
                            contIngressi = contIngressi + 1
                            ReDim Preserve vtBloccati(contIngressi)

                            strDalleSql = rsStatus.Tables(0).Rows(i)("dalle").ToString
                            strAllePren = rsStatus.Tables(0).Rows(i)("alle").ToString
                            ' A booking without a start or end time takes the opening hours of its
                            ' tab, row nTab - 1 of vtOrariApplicazioni.
                            If strDalleSql = "" Then
                                'Chi ha orario aperto, prendere dalla tabella Impostazioni l'orario della tab corrispondente
                                strDalleSql = vtOrariApplicazioni(rsStatus.Tables(0).Rows(i)("nTab") - 1, 0)
                            End If
                            If strAllePren = "" Then
                                strAllePren = vtOrariApplicazioni(rsStatus.Tables(0).Rows(i)("nTab") - 1, 1)
                            End If
                            ' The value order must match the columns from
                            ' getQueryInsertIngressoGiornaliero(False, nProg): cod_cliente, dalle,
                            ' alle, idingresso, idpren, idimpronta, noteBlocco, bBloccato,
                            ' idinstallazione when nProg is nonzero, tipopren, data.
                            vtBloccati(contIngressi) = strAppoCliente & ",'" & strDalleSql & "','" & strAllePren & "'," & strIDUtenteLoggato & "," & rsStatus.Tables(0).Rows(i)("idpren").ToString & ",'" & getStringaXSql(strID) & "','" & getStringaXSql(rsStatus.Tables(0).Rows(i)("noteBlocco").ToString) & "'," & bNotModif & "," & nProg & "," & tipoMovimenti.PRENOTAZIONE & ",#" & getFormatoData(Now.ToShortDateString, True) & "#"

                            strQueryInsert = getQueryInsertIngressoGiornaliero(False, nProg)
                            eseguiQuery(strQueryInsert & "(" & vtBloccati(contIngressi) & ")")

                        Case EnumInstallazioni.ATTIVITA
                            strDalleSql = "" : strAllePren = ""
                            Dim rsOrariAttivita As New DataSet, strDataCorrente As String

                            strDataCorrente = getFormatoData(Now, True)
                            Dim vtAttivita() As String
                            ' Activity ids are stripped of dashes and split on ";"; empty entries
                            ' and 0 are skipped.
                            vtAttivita = rsStatus.Tables(0).Rows(i)("idattivita").ToString.Replace("-", "").Split(";")
                            For attivita = 0 To UBound(vtAttivita)
                                If vtAttivita(attivita) <> "" Then
                                    If vtAttivita(attivita) <> 0 Then
                                        ' Calendar slots of the activity for today's weekday,
                                        ' counted from Monday as 1, in a validity period covering
                                        ' today. DISTINCT avoids duplicate slots from overlapping
                                        ' periods.
                                        strSql = "SELECT DISTINCT tblCalendarioAttivita.daora, tblCalendarioAttivita.aora, tblAttivita.id " _
                                                & "FROM tblAttivita INNER JOIN (tblCalendarioValidita INNER JOIN tblCalendarioAttivita ON tblCalendarioValidita.idcalendario = tblCalendarioAttivita.idcalendario) ON tblAttivita.id = tblCalendarioAttivita.idattivita " _
                                                & "WHERE tblCalendarioAttivita.giorno = " & Weekday(Now, vbMonday) _
                                                & " AND tblCalendarioValidita.dal <= #" & strDataCorrente & "# " _
                                                & "AND tblCalendarioValidita.al >= #" & strDataCorrente & "# " _
                                                & "AND tblAttivita.id = " & vtAttivita(attivita)
                                        If bNotDatasetEof(rsOrariAttivita, strSql, strConn, Nothing) Then
                                            For op = 0 To rsOrariAttivita.Tables(0).Rows.Count - 1
                                                contIngressi = contIngressi + 1
                                                ReDim Preserve vtBloccati(contIngressi)
                                                strDalleSql = rsOrariAttivita.Tables(0).Rows(op)("daora").ToString
                                                strAllePren = rsOrariAttivita.Tables(0).Rows(op)("aora").ToString
                                                ' One permission row per slot, with no block notes,
                                                ' written with the literal tipopren 13.
                                                vtBloccati(contIngressi) = strAppoCliente & ",'" & strDalleSql & "','" & strAllePren & "'," & strIDUtenteLoggato & "," & rsStatus.Tables(0).Rows(i)("id").ToString & ",'" & getStringaXSql(strID) & "',''," & bNotModif & "," & nProg & "," & 13 & ",#" & getFormatoData(Now.ToShortDateString, True) & "#"

                                                strQueryInsert = getQueryInsertIngressoGiornaliero(False, nProg)
                                                eseguiQuery(strQueryInsert & "(" & vtBloccati(contIngressi) & ")")

                                            Next
                                        End If
                                    End If
                                End If
                            Next

                            'cerco le autorizzazioni come operatore. Non esiste. L'arruolamento come operatore non comporta l'ingresso in palestra
                    End Select

                Else
                    ' A failing customer is added once per row, so duplicates can occur;
                    ' AggiungiEntratiAiGiornalieri only tests whether a code is in the list.
                    strBloccati = strBloccati & strAppoCliente & ";"
                End If
            Next
        End If
        ControllaPermessiIngresso = strBloccati
        Exit Function

    End Function
    ''' <summary>
    ''' Allows the entry when there is no customer or booking, or when entries are unlimited. With a
    ''' reset period, if the customer has not entered yet in the current period, the remaining
    ''' entries are refilled to nIngressi and the entry is allowed; otherwise at least one remaining
    ''' entry is needed. Example: weekly, 3 entries, 0 remaining, no entry yet this week gives a
    ''' refill to 3 and True.
    ''' </summary>
    Public Function bControlloLimitazioneIngresso(ByVal nIngressi As Integer, ByVal nIngressiRimanenti As Integer, ByVal nAzzeramento As Integer, ByVal cod_cli As Integer, ByVal idpren As Integer) As Boolean
        If cod_cli = 0 Or idpren = 0 Then Return True
        If Not isIngressoLimitato(nIngressi) Then Return True
        If bPrevistoAzzeramento(nAzzeramento) Then
            If bAzzeraIngressiOggi(nAzzeramento, cod_cli) Then
                eseguiQuery("UPDATE tblPrenotazioni " _
                            & "SET nIngressiRimanenti=nIngressi " _
                            & "WHERE idpren=" & idpren & " AND nTab=" & nTabSelezionato)
                Return True
            Else
                Return bControlloIngressiRimanenti(nIngressiRimanenti)
            End If
        Else
            Return bControlloIngressiRimanenti(nIngressiRimanenti)
        End If
    End Function
    Public Function isIngressoLimitato(ByVal nIngressi As Integer) As Boolean
        ' Zero or a negative value means no limit.
        Return nIngressi > 0
    End Function
    Public Function bPrevistoAzzeramento(ByVal nAzzeramento As TipoAzzeramentoIngressi) As Boolean
        ' Zero means the reset type is NESSUNO.
        Return nAzzeramento <> 0
    End Function
    ''' <summary>
    ''' Computes the current reset period and asks bGiaEntratoPerAzzeramento whether the customer
    ''' has no entry inside it. Weeks run Monday to Sunday; on a Wednesday that is two days back to
    ''' four days ahead. NESSUNO returns False without querying.
    ''' </summary>
    Public Function bAzzeraIngressiOggi(ByVal nAzzeramento As TipoAzzeramentoIngressi, ByVal cod_cli As Integer) As Boolean
        Dim dataOGGI As Date, dataDA As Date, dataA As Date
        dataOGGI = Today.Date

        Select Case nAzzeramento
            Case TipoAzzeramentoIngressi.NESSUNO
                Return False
            Case TipoAzzeramentoIngressi.GIORNO
                dataDA = dataOGGI
                dataA = dataOGGI
            Case TipoAzzeramentoIngressi.SETTIMANA
                Select Case dataOGGI.DayOfWeek
                    Case DayOfWeek.Monday
                        dataDA = dataOGGI
                        dataA = dataOGGI.AddDays(6)
                    Case DayOfWeek.Tuesday
                        dataDA = dataOGGI.AddDays(-1)
                        dataA = dataOGGI.AddDays(5)
                    Case DayOfWeek.Wednesday
                        dataDA = dataOGGI.AddDays(-2)
                        dataA = dataOGGI.AddDays(4)
                    Case DayOfWeek.Thursday
                        dataDA = dataOGGI.AddDays(-3)
                        dataA = dataOGGI.AddDays(3)
                    Case DayOfWeek.Friday
                        dataDA = dataOGGI.AddDays(-4)
                        dataA = dataOGGI.AddDays(2)
                    Case DayOfWeek.Saturday
                        dataDA = dataOGGI.AddDays(-5)
                        dataA = dataOGGI.AddDays(1)
                    Case DayOfWeek.Sunday
                        dataDA = dataOGGI.AddDays(-6)
                        dataA = dataOGGI
                End Select
            Case TipoAzzeramentoIngressi.MESE
                ' Month and multi-month bounds are built as day/month/year text and converted to
                ' Date.
                dataDA = "01/" & dataOGGI.Month & "/" & dataOGGI.Year
                dataA = Date.DaysInMonth(dataOGGI.Year, dataOGGI.Month) & "/" & dataOGGI.Month & "/" & dataOGGI.Year
            Case TipoAzzeramentoIngressi.BIMESTRE
                ' Two-month blocks pair January-February, March-April, and so on. April, an even
                ' month, gives the 1st of March to the end of April; an odd month gives its own
                ' 1st to the end of the next month, and the largest odd month is 11, so the month
                ' never reaches 13.
                If dataOGGI.Month Mod 2 = 0 Then
                    dataDA = "01/" & dataOGGI.Month - 1 & "/" & dataOGGI.Year
                    dataA = Date.DaysInMonth(dataOGGI.Year, dataOGGI.Month) & "/" & dataOGGI.Month & "/" & dataOGGI.Year
                Else
                    dataDA = "01/" & dataOGGI.Month & "/" & dataOGGI.Year
                    dataA = Date.DaysInMonth(dataOGGI.Year, dataOGGI.Month + 1) & "/" & dataOGGI.Month + 1 & "/" & dataOGGI.Year
                End If
            Case TipoAzzeramentoIngressi.TRIMESTRE
                Select Case dataOGGI.Month
                    Case 1 To 3
                        dataDA = "01/01/" & dataOGGI.Year
                        dataA = "31/03/" & dataOGGI.Year
                    Case 4 To 6
                        dataDA = "01/04/" & dataOGGI.Year
                        dataA = "30/06/" & dataOGGI.Year
                    Case 7 To 9
                        dataDA = "01/07/" & dataOGGI.Year
                        dataA = "30/09/" & dataOGGI.Year
                    Case 10 To 12
                        dataDA = "01/10/" & dataOGGI.Year
                        dataA = "31/12/" & dataOGGI.Year
                End Select
            Case TipoAzzeramentoIngressi.QUADRIMESTRE
                Select Case dataOGGI.Month
                    Case 1 To 4
                        dataDA = "01/01/" & dataOGGI.Year
                        dataA = "30/04/" & dataOGGI.Year
                    Case 5 To 8
                        dataDA = "01/05/" & dataOGGI.Year
                        dataA = "31/08/" & dataOGGI.Year
                    Case 9 To 12
                        dataDA = "01/09/" & dataOGGI.Year
                        dataA = "31/12/" & dataOGGI.Year
                End Select
            Case TipoAzzeramentoIngressi.SEMESTRE
                Select Case dataOGGI.Month
                    Case 1 To 6
                        dataDA = "01/01/" & dataOGGI.Year
                        dataA = "30/06/" & dataOGGI.Year
                    Case 7 To 12
                        dataDA = "01/07/" & dataOGGI.Year
                        dataA = "31/12/" & dataOGGI.Year
                End Select
            Case TipoAzzeramentoIngressi.ANNO
                dataDA = "01/01/" & dataOGGI.Year
                dataA = "31/12/" & dataOGGI.Year
        End Select
        Return bGiaEntratoPerAzzeramento(dataDA, dataA, cod_cli)
    End Function
    ''' <summary>
    ''' Returns True when the customer has no ingress on the current tab between the two dates
    ''' inclusive, which lets the caller refill the entries. When a record exists it calls
    ''' chiudiConnessione(True) and returns False.
    ''' </summary>
    Public Function bGiaEntratoPerAzzeramento(ByVal dInizio As Date, ByVal dFine As Date, ByVal cod_cli As Integer) As Boolean
        'Controllare che il cliente non sia già entrato nell'intervallo specificato
        Dim strQuery As String, rsControllo As DataSet

        strQuery = "Select * from tblIngressi where " _
                    & " data BETWEEN #" & getFormatoData(dInizio, True) & "# AND #" & getFormatoData(dFine, True) & "# and cod_cli=" & CStr(cod_cli) _
                    & " and nTab=" & nTabSelezionato
        rsControllo = New DataSet
        If bNotDatasetEof(rsControllo, strQuery, strConn, Nothing) Then
            'Già presente. Qui esci
            chiudiConnessione(True)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Lowers the remaining count by one for the given key on the current tab; this statement has
    ''' no floor at zero.
    ''' </summary>
    Public Sub DecrementaIngressoLimitato(ByVal idpren As Integer, ByVal tbl As String, ByVal campo As String)
        eseguiQuery("UPDATE " & tbl & " SET nIngressiRimanenti=nIngressiRimanenti-1 " _
                    & "WHERE " & campo & "=" & idpren & " AND nTab=" & nTabSelezionato)
    End Sub
    Public Function bControlloIngressiRimanenti(ByVal nIngressi As Integer) As Boolean
        If nIngressi > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the column list that the caller's value tuple must follow; the optional columns sit
    ''' between bBloccato and tipopren. With (True, nonzero) the list ends
    ''' ",bBloccato,bEntrato,idinstallazione,tipopren,data".
    ''' </summary>
    Public Function getQueryInsertIngressoGiornaliero(Optional ByVal bEntrato As Boolean = False, Optional ByVal installazione As Integer = 0) As String
        Return "INSERT INTO tblIngressiGiornalieri (cod_cliente,dalle,alle,idingresso,idpren,idimpronta,noteBlocco,bBloccato" & IIf(bEntrato = True, ",bEntrato", "") & IIf(installazione <> 0, ",idinstallazione", "") & ",tipopren,data ) VALUES "
    End Function
    Public Sub EseguiQueryImpronte(ByVal strQuery As String)
        EseguiQueryDataset(strQuery, False, strConn)
    End Sub
    ''' <summary>
    ''' Inserts a daily permission row already marked as entered: empty notes, bBloccato 0, bEntrato
    ''' 1, and today's date. When no id is given, the fingerprint is taken from the customer's
    ''' idtemplate, and an empty alle is stored as Null.
    ''' </summary>
    Public Sub salvaInArchivioIngressiGiornalieri(ByVal cod_cliente As String, ByVal dalle As String, ByVal alle As String, ByVal idingresso As String, ByVal idimpronta As String, ByVal idpren As String, ByVal idinstallazione As Integer, ByVal tipoPren As tipoMovimenti)
        Dim strSql As String, strImpronta As String
        strSql = getQueryInsertIngressoGiornaliero(True, idinstallazione)

        strImpronta = idimpronta
        If strImpronta = "" Then strImpronta = getCampoDaRs("tblClienti", "cod_cli=" & cod_cliente, "idtemplate", Nothing, Nothing)
        strSql = strSql & "(" & cod_cliente & ",'" & dalle & "'," & IIf(alle = "", "Null", "'" & alle & "'") & "," & strIDUtenteLoggato & "," & idpren & ",'" & getStringaXSql(strImpronta) & "','',0,1," & idinstallazione & "," & tipoPren & ",#" & getFormatoData(Now.ToShortDateString, True) & "#)"
        EseguiQueryImpronte(strSql)

    End Sub
    ''' <summary>
    ''' Sets the entered and exited flags on all of a customer's daily rows with this tipopren,
    ''' without any date condition.
    ''' </summary>
    Public Sub salvaStatoIngressoUscitaCliente(ByVal cod_cliente As String, ByVal bEntrato As Boolean, ByVal bUscito As Boolean, ByVal tipoPren As tipoMovimenti)
        Dim strSql As String
        strSql = "UPDATE tblIngressiGiornalieri " _
                & "SET bEntrato=" & bEntrato & ",bUscito=" & bUscito _
                & " WHERE cod_cliente=" & cod_cliente _
                & " AND tipopren=" & tipoPren
        eseguiQuery(strSql)
    End Sub

    ''' <summary>
    ''' First marks daily permission rows as entered, and exited where it applies, using today's
    ''' actual ingress records. It then adds an entered row for customers who are inside but have no
    ''' permission row, unless they appear in strBloccati. idcliente narrows both phases to one
    ''' customer.
    ''' </summary>
    Public Sub AggiungiEntratiAiGiornalieri(ByVal strBloccati As String, ByVal idcliente As String)
        Dim strQuery As String, margine_in As Integer = 0, margine_out As Integer = 0
        'Controlla sulla tblIngressi se è entrato qualche ora prima.
        'se è entrato in tal caso setta tutti i record che rientrano (dalle-altrotempo > oraingresso  o  alle+altrotempo<oraingresso )
        strQuery = "SELECT * FROM tblIngressi" _
                & " WHERE tblIngressi.data=#" & getFormatoData(Now, True) & "#"
        If Not String.IsNullOrEmpty(idcliente) Then
            strQuery = strQuery & " AND cod_cli=" & idcliente
        End If
        Dim rsEntrati As DataSet

        getMargineInOut(margine_in, margine_out)
        rsEntrati = New DataSet
        If bNotDatasetEof(rsEntrati, strQuery, strConn, Nothing) Then
            'rsEntrati adesso contiene solo i record che corrispondono al cliente in quell'orario
            For iCont As Integer = 0 To rsEntrati.Tables(0).Rows.Count - 1
                With rsEntrati.Tables(0).Rows(iCont)
                    strQuery = "UPDATE tblIngressiGiornalieri " _
                    & "SET bEntrato=true "

                    ' An ingress with oraOut also marks the permission rows as exited.
                    If Not String.IsNullOrEmpty(.Item("oraOut").ToString) Then
                        strQuery = strQuery & ",bUscito=true"
                    End If
                    If Not String.IsNullOrEmpty(.Item("idfim").ToString) Then
                        strQuery = strQuery & ",idfim='" & getStringaXSql(.Item("idfim").ToString) & "'"
                    End If

                    If Not String.IsNullOrEmpty(.Item("nID").ToString) Then
                        ' The physical id goes to idtessera for card ingresses and to idimpronta
                        ' for fingerprint ingresses.
                        If .Item("bTessera") Then
                            strQuery = strQuery & ",idtessera='" & getStringaXSql(.Item("nID").ToString) & "'"
                        ElseIf .Item("bImpronta") Then
                            strQuery = strQuery & ",idimpronta='" & getStringaXSql(.Item("nID").ToString) & "'"
                        End If
                    End If

                    Dim dtOraIngresso As Date, strSqlIngresso As String
                    ' Only windows that contain the real times are updated: dalle must not be
                    ' later than oraIn minus margine_in, and for an exit alle must reach oraOut
                    ' plus margine_out. Example: oraIn 18:10 with a 15-minute margin matches rows
                    ' with dalle up to 17:55.
                    dtOraIngresso = ConvertiDataOra(.Item("oraIn").ToString).AddMinutes(-margine_in)
                    strSqlIngresso = " AND dalle<=#" & dtOraIngresso.ToShortTimeString & "#"
                    If Not String.IsNullOrEmpty(.Item("oraOut").ToString) Then
                        Dim dataOraUscita As Date
                        dataOraUscita = ConvertiDataOra(.Item("oraOut").ToString).AddMinutes(margine_out)
                        strSqlIngresso = strSqlIngresso & " AND alle>=#" & dataOraUscita.ToShortTimeString & "#"
                    End If

                    EseguiQueryDataset(strQuery & " WHERE cod_cliente=" & .Item("cod_cli").ToString _
                    & " AND data=#" & getFormatoData(Now.ToShortDateString, True) & "#" _
                    & Space(1) & strSqlIngresso, False, strConn)

                End With
            Next
            rsEntrati.Clear()
        End If

        ' Customers still inside today (no oraOut) who have no daily permission row at all on any
        ' day.
        strQuery = "SELECT * from tblIngressi" _
            & " WHERE tblIngressi.data=#" & getFormatoData(Now, True) & "#" _
            & " AND (tblIngressi.oraOut Is Null)" _
            & " AND cod_cli not IN (SELECT DISTINCT cod_cliente FROM tblIngressiGiornalieri)"
        If Not String.IsNullOrEmpty(idcliente) Then
            strQuery = strQuery & " AND cod_cli=" & idcliente
        End If
        Dim strSplit() As String, cont As Integer, bTrovato As Boolean

        strSplit = Split(strBloccati, ";")
        cont = 0 : bTrovato = False
        If bNotDatasetEof(rsEntrati, strQuery, strConn, Nothing) Then
            For iCont As Integer = 0 To rsEntrati.Tables(0).Rows.Count - 1
                bTrovato = False
                ' A linear scan of the blocked list; empty segments from the trailing ";" are
                ' ignored.
                For cont = 0 To UBound(strSplit)
                    If strSplit(cont) <> "" Then
                        If rsEntrati.Tables(0).Rows(iCont)("cod_cli").ToString = strSplit(cont) Then
                            bTrovato = True
                            Exit For
                        End If
                    End If
                Next
                If bTrovato = False Then
                    ' The row starts at oraIn with an open end. idsala "0" is recorded as CALRARA
                    ' and any other value as ATTIVITA.
                    salvaInArchivioIngressiGiornalieri(rsEntrati.Tables(0).Rows(iCont)("cod_cli").ToString, rsEntrati.Tables(0).Rows(iCont)("oraIn").ToString, "", rsEntrati.Tables(0).Rows(iCont)("idingressofisico").ToString, rsEntrati.Tables(0).Rows(iCont)("nID").ToString, rsEntrati.Tables(0).Rows(iCont)("idingresso").ToString, IIf(rsEntrati.Tables(0).Rows(iCont)("idsala").ToString = "0", EnumInstallazioni.CALRARA, EnumInstallazioni.ATTIVITA), tipoMovimenti.INGRESSO)
                    ' Flags the customer's ingress rows as entered and not exited; it updates
                    ' every such row of the customer, not only the new one.
                    salvaStatoIngressoUscitaCliente(rsEntrati.Tables(0).Rows(iCont)("cod_cli").ToString, True, False, tipoMovimenti.INGRESSO)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Opens frmLettori to pick a reader and a direction, then queues a forced entry or exit
    ''' notification with the fingerprint id as dato and the reader as destinazione. An empty choice
    ''' cancels without a message, and without the IMPRONTE installation only an error is shown.
    ''' </summary>
    Public Sub AttivaIngressoUscitaManuale(ByVal idimpronta As String)
        'Apre il lettore di controllo e abilita all'ingresso del cliente selezionato
        If mdlParametriDaMain.objInstallazioni.IMPRONTE Then
            Dim bIngresso As Boolean = False
            Dim frmEntrata As New frmLettori
            Dim strRisultato As String

            strRisultato = frmEntrata.visualizza(bIngresso)
            If String.IsNullOrEmpty(strRisultato) Then Exit Sub
            If bIngresso Then
                InviaRichiestaNotifica(tipoNotifica.INGRESSO_FORZATO, idimpronta, strRisultato)
            Else
                InviaRichiestaNotifica(tipoNotifica.USCITA_FORZATA, idimpronta, strRisultato)
            End If
            Dim strMessaggio As String = "Segnale di apertura inviato correttamente!"
            MessageBox.Show(strMessaggio, "OPERAZIONE ESEGUITA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim strMessaggio As String = "Il modulo di gestione dell'ingresso non risulta installato." & vbCrLf & "Verificare l'installazione e riprovare."
            MessageBox.Show(strMessaggio, "ERRORE!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The number of messages for the customer card: pending positive communications plus current
    ''' anomalies. The communication count is read first, so communications inserted by the anomaly
    ''' check are not included in this call.
    ''' </summary>
    Public Function getCountMessaggiSchedaCliente(ByVal idcliente As String) As Short
        Dim idimpronta As String
        If idcliente = "" Then Return 0
        idimpronta = getCampoDaRs("tblClienti", "cod_cli=" & idcliente, "idtemplate", Nothing, Nothing)
        getCountMessaggiSchedaCliente = getCountComunicazioni(idcliente) + getCountAnomalie(idcliente, idimpronta)
    End Function
    Public Function getCountComunicazioni(ByVal idcliente As String) As Short
        Dim strSql As String, rs As DataSet, nCont As Short

        nCont = 0
        strSql = "Select Count(*) from tblComunicazioniCliente " _
                & " where cod_cliente=" & idcliente _
                & " and bPositiva=true " _
                & " and bComunicata=false "

        rs = New DataSet
        If bNotDatasetEof(rs, strSql, strConn, Nothing) Then
            ' Count(*) always returns one row; its value is converted to Short.
            nCont = rs.Tables(0).Rows(0)(0)
        End If
        getCountComunicazioni = nCont
    End Function
    ''' <summary>
    ''' Runs ControllaFiltriIngresso in full mode, which also stores communications as a side
    ''' effect, and counts the non-empty reasons. Example: "Bloccato dalla cassa;Motivo blocco cassa
    ''' non specificato;" gives 2.
    ''' </summary>
    Public Function getCountAnomalie(ByVal idcliente As String, ByVal idimpronta As String) As Short
        Dim vtDoubleCheck() As String, nnCont As Short, bUsciPerBloccatoManualmente As Boolean

        strMotiviBloccoIngresso = ""
        ' When rs is set and open, the limit fields of its current row feed the check; otherwise
        ' zeros are passed, and zeros make the limit check pass.
        If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            bUsciPerBloccatoManualmente = False
            ControllaFiltriIngresso(bUsciPerBloccatoManualmente, idcliente, idimpronta, True, False, CInt(rs.Fields("nIngressi").Value), CInt(rs.Fields("nIngressiRimanenti").Value), CInt(rs.Fields("nAzzeramento").Value), CInt(rs.Fields("cod_cli").Value), CInt(rs.Fields("idpren").Value))
        Else
            bUsciPerBloccatoManualmente = False
            ControllaFiltriIngresso(bUsciPerBloccatoManualmente, idcliente, idimpronta, True, False, 0, 0, 0, 0, 0)
        End If
        vtDoubleCheck = Split(strMotiviBloccoIngresso, ";")
        getCountAnomalie = 0
        nnCont = 0
        For nCont As Integer = 0 To UBound(vtDoubleCheck)
            If vtDoubleCheck(nCont) <> "" Then
                getCountAnomalie = getCountAnomalie + 1
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns False when the room's current presence count from queryPresenze has reached the nmax
    ''' of the activity scheduled now. It returns True when either figure is missing.
    ''' </summary>
    Public Function ControllaNumeroIngressi(ByVal idsala As Integer) As Boolean
        Dim strQuery As String, strOrario As String, presenze As Integer
        Dim rsPresenze As DataSet
        Dim bAMax As Boolean, strSqlOra As String

        bAMax = True
        strQuery = "Select * from queryPresenze where idsala=" & idsala
        rsPresenze = New DataSet
        If bNotDatasetEof(rsPresenze, strQuery, strConn, Nothing) Then
            presenze = rsPresenze.Tables(0).Rows(0)("presenze").ToString
            rsPresenze.Clear()
            ' The current time loses its separator and becomes a number such as 1830 for 18 hours
            ' 30 minutes, compared with daora and aora formatted the same way.
            strOrario = Replace(FormattaInOreMinuti(TimeOfDay, Nothing), SEPARATORE_ORARIO, "")
            strSqlOra = " AND format(daora,'hhmm')<=" & strOrario & " AND format(aora,'hhmm')>=" & strOrario
            strQuery = getQueryAttivitaCorrente(idsala, Today, strSqlOra)
            If bNotDatasetEof(rsPresenze, strQuery, strConn, Nothing) Then
                If presenze >= CInt(rsPresenze.Tables(0).Rows(0)("nmax").ToString) Then
                    bAMax = False
                End If
                rsPresenze.Clear()
            End If

        End If
        Return bAMax

    End Function
#End Region
    'Funzioni e procedure: fine ********************************************************************************************

End Module
