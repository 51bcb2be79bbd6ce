''' <summary>
''' Gathers the shared enumerations, structures and string constants for connections, wait states,
''' company details, memberships, entry counters, movements, bookings, notifications, privileges and
''' entry-check filters. Everything is Public inside a Module, so the types can be used by simple
''' name anywhere in the project. The types carry no behaviour and no shared state. They only fix
''' the numeric codes and text labels that other code compares and stores. Several enums set
''' explicit starting values, so not every code begins at zero.
''' </summary>
Module mdlStruttureEnumerazioni

    Public Enum tipoConnessione
        Clienti = 1
        Dipendenti = 2
    End Enum

    ''' <summary>
    ''' There is no initializer, so Caricamento is 0 and Altro is 5.
    ''' </summary>
    Public Enum tipoAttesa
        Caricamento
        Salvataggio
        Aggiornamento
        VerificaConnessione
        Ricerca
        Altro
    End Enum

    Public Structure datiAzienda
        Public nome As String
        Public indirizzo As String
        Public citta As String
        Public tel As String
        Public fax As String
        Public piva As String
        Public logo As String
    End Structure

    Public Enum RinnovoIscrizione
        MAI
        MENSILE
        DATA_STABILITA
    End Enum

    ''' <summary>
    ''' The codes run from NESSUNO = 0 to ANNO = 8.
    ''' </summary>
    Public Enum TipoAzzeramentoIngressi
        NESSUNO
        GIORNO
        SETTIMANA
        MESE
        BIMESTRE
        TRIMESTRE
        QUADRIMESTRE
        SEMESTRE
        ANNO
    End Enum

    ''' <summary>
    ''' Later members count on from 10: NOLEGGIO is 11, INGRESSO is 12 and ISCRIZIONE_ATTIVITA is
    ''' 13.
    ''' </summary>
    Public Enum tipoMovimenti
        PRENOTAZIONE = 10
        NOLEGGIO
        INGRESSO
        ISCRIZIONE_ATTIVITA
    End Enum

    ''' <summary>
    ''' CASSA is 1, TESSERA is 2 and IMPRONTA is 3, so zero has no name.
    ''' </summary>
    Public Enum tipoIngresso
        CASSA = 1
        TESSERA
        IMPRONTA
    End Enum

    ''' <summary>
    ''' The codes run from REGISTRAZIONE = 1 to USCITA_FORZATA = 7.
    ''' </summary>
    Public Enum tipoNotifica
        REGISTRAZIONE = 1
        CANCELLAZIONE
        INGRESSO
        USCITA
        MODIFICA
        INGRESSO_FORZATO
        USCITA_FORZATA
    End Enum

    ''' <summary>
    ''' Dim fields in a Structure are Public. A fresh instance holds zero codes, Nothing in
    ''' strArticolo and the default Date in both date fields.
    ''' </summary>
    Public Structure FiltriPrenotazione
        Dim nMov As Short
        Dim nPagam As Short
        Dim nTempo As Short
        Dim nTipoMov As Short
        Dim codCliente As Long
        Dim dataDa As Date
        Dim dataA As Date
        Dim strArticolo As String
        Dim bOmaggio As Boolean
        Dim nTipoPren As Short
    End Structure

    ''' <summary>
    ''' Starting at -1 makes OFFERTA 0 and PRENOTAZIONE 1, which keeps TUTTE apart from both.
    ''' </summary>
    Public Enum tipoPrenotazione
        TUTTE = -1
        OFFERTA
        PRENOTAZIONE
    End Enum

    Public Enum periodoPrenotazione
        GIORNALIERO
        SETTIMANALE
        MENSILE
        STAGIONE_IN_CORSO
        INTERA_STAGIONE
        ALTRO_PERIODO
    End Enum

    ''' <summary>
    ''' Being nested in the module, this is a different type from the top-level tipoAccessori, even
    ''' though the members and values are the same.
    ''' </summary>
    Public Enum tipoAccessori
        PASSAGGIO = -1
        BAR_CASSA = -2
        VUOTO = -3
        NUMERAZIONE = -4
        ALTRO = 0
    End Enum

    ''' <summary>
    ''' The underlying type is Integer: CLIENTE is 0, DIPENDENTE is 1 and AMMINISTRATORE is 2.
    ''' </summary>
    Public Enum Privilegi As Integer
        CLIENTE = 0
        DIPENDENTE
        AMMINISTRATORE
    End Enum

    ''' <summary>
    ''' The Const messages are shared and are read through the type name. buff is the instance field
    ''' that a Visual Basic structure must declare.
    ''' </summary>
    Public Structure StatoControlliIngresso
        Dim buff As Boolean
        Const strBloccatoCassa As String = "Bloccato dalla cassa;"
        Const strFuoriOrario As String = "Nessun ingresso prenotato all'orario corrente;"
        Const strFuoriOrarioAttivita As String = "Ingresso fuori dall'orario dell'attività;"
        Const strIscrizioneScaduta As String = "Iscrizione scaduta;"
        Const strCertificatoScaduto As String = "Certificato scaduto;"
        Const strIngressiTerminati As String = "Numero di ingressi esauriti"
    End Structure

    ''' <summary>
    ''' The date and time of a communication are kept as String fields, not as Date.
    ''' </summary>
    Public Structure ComunicazioneCliente
        Dim idcliente As String
        Dim idimpronta As String
        Dim comunicazione As String
        Dim bComunicata As Boolean
        Dim dataCom As String
        Dim oraCom As String
        Dim bAudio As Boolean
        Dim bVideo As Boolean
        Dim bPositiva As Boolean
        Dim bIngresso As Boolean
        Dim bUscita As Boolean
        Dim bSoloMessaggio As Boolean 'indaca se entrambi gli appositi toggle button sono spenti
        Dim bPrivato As Boolean 'visualizzabile solo ad alcuni utenti
    End Structure

    ''' <summary>
    ''' The codes 1 to 11 pair one-to-one with the same-named constants in
    ''' StringConstFiltriIngresso, so a member's ToString() returns its matching string.
    ''' </summary>
    Public Enum EnumConstFiltriIngresso
        ORARIO_ATTIVITA = 1
        SALDO_CONTI
        SALUTO_IN
        SALUTO_OUT
        COM_SERVIZIO
        SALDO_GESTIONE
        DATI_PROFILO
        ISCRIZ_SCADENZA
        CERT_SCADENZA
        MARGINE_ORARIO
        PASS_LIBERO
    End Enum

    Public Structure StringConstFiltriIngresso
        Dim dummyConst As Boolean 'qui non si possono inserire valori ma non posso lasciare la struttura vuota
        Const ORARIO_ATTIVITA As String = "ORARIO_ATTIVITA"
        Const SALDO_CONTI As String = "SALDO_CONTI"
        Const SALUTO_IN As String = "SALUTO_IN"
        Const SALUTO_OUT As String = "SALUTO_OUT"
        Const COM_SERVIZIO As String = "COM_SERVIZIO"
        Const SALDO_GESTIONE As String = "SALDO_GESTIONE"
        Const DATI_PROFILO As String = "DATI_PROFILO"
        Const ISCRIZ_SCADENZA As String = "ISCRIZ_SCADENZA"
        Const CERT_SCADENZA As String = "CERT_SCADENZA"
        Const MARGINE_ORARIO As String = "MARGINE_ORARIO"
        Const PASS_LIBERO As String = "PASS_LIBERO"
    End Structure

End Module
