''' <summary>
''' Declares the data shapes and numeric codes shared by the program: two plain structures for
''' company details and booking filters, and several enums, with no methods or state of their own.
''' </summary>
Module mdlStruttureEnumerazioni
    Public Structure datiAzienda
        Dim nome, indirizzo, citta, tel, fax, piva, logo As String
    End Structure

    ''' <summary>
    ''' Being a Structure, a new FiltriPrenotazione starts with zero numbers, Nothing for
    ''' strArticolo, False for bOmaggio and the minimum Date.
    ''' </summary>
    Public Structure FiltriPrenotazione
        Dim nMov, nPagam, nTempo, nTipoMov As Short
        Dim codCliente As Long
        Dim dataDa, dataA As Date
        Dim strArticolo As String
        Dim bOmaggio As Boolean
        Dim nTipoPren As Short
    End Structure

    ''' <summary>
    ''' Numbering starts at 1, so a default 0 matches no member.
    ''' </summary>
    Public Enum tipoConnessione As Integer
        Clienti = 1
        Dipendenti = 2
    End Enum

    Public Enum tipoAttesa As Integer
        Caricamento
        Salvataggio
        Aggiornamento
        VerificaConnessione
        Ricerca
        Altro
    End Enum

    ''' <summary>
    ''' CLIENTE is 0, so an unset Privilegi value reads as CLIENTE.
    ''' </summary>
    Public Enum Privilegi As Integer
        CLIENTE
        DIPENDENTE
        AMMINISTRATORE
    End Enum

    ''' <summary>
    ''' Only REGISTRAZIONE is fixed at 1; the rest follow, ending with USCITA_FORZATA at 7.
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

    Public Enum tipoIngresso As Integer
        CASSA = 1
        TESSERA = 2
        IMPRONTA = 3
    End Enum

    ''' <summary>
    ''' Values start at 10, so NOLEGGIO is 11, INGRESSO is 12 and ISCRIZIONE_ATTIVITA is 13.
    ''' </summary>
    Public Enum tipoMovimenti As Integer
        PRENOTAZIONE = 10
        NOLEGGIO
        INGRESSO
        ISCRIZIONE_ATTIVITA
        ''' <summary>
        ''' Each group restarts at 10, so names at the same position share a value, e.g. INGRESSO,
        ''' PRENOTAZIONE_INGRESSI and attMovIngressi are all 12.
        ''' </summary>
        PRENOTAZIONE_CALRARA = 10
        PRENOTAZIONE_NOLEGGI
        PRENOTAZIONE_INGRESSI
        PRENOTAZIONE_ATTIVITA
        attMovPrenotazione = 10
        attMovNoleggio
        attMovIngressi
        attMovIscrizioni
    End Enum

    ''' <summary>
    ''' The special entries are negative so that none of them can equal ALTRO, which is 0.
    ''' </summary>
    Public Enum tipoAccessori As Integer
        PASSAGGIO = -1
        BAR_CASSA = -2
        VUOTO = -3
        NUMERAZIONE = -4
        ALTRO = 0
    End Enum

    Public Enum periodoPrenotazione As Integer
        GIORNALIERO
        SETTIMANALE
        MENSILE
        STAGIONE_IN_CORSO
        INTERA_STAGIONE
        ALTRO_PERIODO
    End Enum

    ''' <summary>
    ''' Members count up from NESSUNO at 0 to ANNO at 8.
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
    ''' TUTTE is -1, which leaves OFFERTA at 0 and PRENOTAZIONE at 1.
    ''' </summary>
    Public Enum tipoPrenotazione As Integer
        TUTTE = -1
        OFFERTA
        PRENOTAZIONE
    End Enum
End Module
