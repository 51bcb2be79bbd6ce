' Keeps per-user window and filter choices in the shared objConfigPersonali structure between
' sessions. Keys go into a section named after the logged-in user's id, so each user gets separate
' values, and strIDUtenteLoggato must be set before either routine runs. SalvaImpostazioniChiusura
' creates config.ini if needed, writes all twelve fields, then calls INI.Salva.
' CaricaImpostazioniChiusura reads them back and applies defaults for missing keys. It returns
' early without touching the structure when config.ini is absent.
Imports GEST_MOV.mdlGenericFunction
Imports GEST_MOV.mdlParametriConnessioni
Imports GEST_MOV.mdlImpostazioniINI
Imports GEST_MOV.mdlImpostazioniUtente

Module mdlImpostazioniUtente

    ''' <summary>
    ''' Until a load succeeds, its fields hold the structure defaults: Nothing for strings, 0 for
    ''' numbers, False for flags.
    ''' </summary>
    Public objConfigPersonali As ImpostazioniPersonaliFinestre

    Public Structure ImpostazioniPersonaliFinestre

        Dim idcli As String
        ''' <summary>
        ''' dDal and dAl keep dates as text in the current culture's short date format, not as Date
        ''' values.
        ''' </summary>
        Dim dDal As String
        Dim dAl As String
        Dim lstTab As String
        Dim nMov As Integer
        Dim nStato As Integer
        Dim nPagam As Integer
        Dim nIngresso As Integer
        Dim nOrdine As Integer
        Dim nTempo As Integer
        Dim bVistaGenerale As Boolean
        Dim bMostraCredito As Boolean

    End Structure


    Public Sub SalvaImpostazioniChiusura()

        Dim strFile As String
        Dim strCnf As String

        ' The result is joined directly to config.ini, so this path must already end with a
        ' separator.
        Dim strPath = GetPercorsoFile(INI.PercorsoIni, True)
        strFile = strPath & "config.ini"

        'Verifica che il file di configurazione esista  
        If Not FileExists(strFile) Then

            'Crea il file di configurazione
            System.IO.File.Create(strFile).Close()

            'Se non non è stato creato esce 
            If Not FileExists(strFile) Then Exit Sub

        End If

        ' For example, user 7 reads and writes the section CONFIG MOV UTENTE 7, keeping each
        ' user's settings apart.
        strCnf = "CONFIG MOV UTENTE " & strIDUtenteLoggato

        SalvaImpostazione(strCnf, "idcli", objConfigPersonali.idcli)
        SalvaImpostazione(strCnf, "dDal", objConfigPersonali.dDal)
        SalvaImpostazione(strCnf, "dAl", objConfigPersonali.dAl)
        SalvaImpostazione(strCnf, "lstTab", objConfigPersonali.lstTab)
        SalvaImpostazione(strCnf, "nMov", objConfigPersonali.nMov)
        SalvaImpostazione(strCnf, "nStato", objConfigPersonali.nStato)
        SalvaImpostazione(strCnf, "nPagam", objConfigPersonali.nPagam)
        SalvaImpostazione(strCnf, "nIngresso", objConfigPersonali.nIngresso)
        SalvaImpostazione(strCnf, "nOrdine", objConfigPersonali.nOrdine)
        SalvaImpostazione(strCnf, "nTempo", objConfigPersonali.nTempo)
        SalvaImpostazione(strCnf, "bVistaGenerale", objConfigPersonali.bVistaGenerale)
        SalvaImpostazione(strCnf, "bMostraCredito", objConfigPersonali.bMostraCredito)

        Call INI.Salva()

    End Sub
    ''' <summary>
    ''' Defaults for missing keys are today's date for both range ends, 1 for nStato, False for both
    ''' flags, and whatever VuotoNumero returns for the other numbers.
    ''' </summary>
    Public Sub CaricaImpostazioniChiusura()

        Dim strFile As String
        Dim strVal As String
        Dim strCnf As String

        Dim strPath = GetPercorsoFile(INI.PercorsoIni, True)

        strFile = strPath & "config.ini"

        'Verifica che il file di configurazione esista 
        If Not FileExists(strFile) Then

            'Altrimenti esce 
            Exit Sub

        End If

        'Setaggio Impostazioni

        strCnf = "CONFIG MOV UTENTE " & strIDUtenteLoggato

        'Recupero le impostazioni necessarie
        objConfigPersonali.idcli = VuotoNumero(CaricaImpostazione(strCnf, "idcli"))

        'Recupero le impostazioni necessarie
        strVal = CaricaImpostazione(strCnf, "dDal")
        ' IIf evaluates both branches, so today's date is always computed, but it is used only
        ' when nothing was stored.
        objConfigPersonali.dDal = IIf(strVal = "", Date.Now.ToShortDateString, strVal)

        'Recupero le impostazioni necessarie
        strVal = CaricaImpostazione(strCnf, "dAl")
        objConfigPersonali.dAl = IIf(strVal = "", Date.Now.ToShortDateString, strVal)

        objConfigPersonali.lstTab = CaricaImpostazione(strCnf, "lstTab")
        objConfigPersonali.nMov = VuotoNumero(CaricaImpostazione(strCnf, "nMov"))

        'Recupero le impostazioni necessarie
        strVal = CaricaImpostazione(strCnf, "nStato")
        ' A stored value arrives as text and is converted to Integer implicitly, so non-numeric
        ' text throws here.
        objConfigPersonali.nStato = IIf(strVal = "", 1, strVal)
        objConfigPersonali.nPagam = VuotoNumero(CaricaImpostazione(strCnf, "nPagam"))
        objConfigPersonali.nIngresso = VuotoNumero(CaricaImpostazione(strCnf, "nIngresso"))
        objConfigPersonali.nOrdine = VuotoNumero(CaricaImpostazione(strCnf, "nOrdine"))
        objConfigPersonali.nTempo = VuotoNumero(CaricaImpostazione(strCnf, "nTempo"))

        'Recupero le impostazioni necessarie
        strVal = CaricaImpostazione(strCnf, "bVistaGenerale")
        ' Stored text such as True converts back to Boolean implicitly; a missing key means False.
        objConfigPersonali.bVistaGenerale = IIf(strVal = "", False, strVal)

        'Recupero le impostazioni necessarie
        strVal = CaricaImpostazione(strCnf, "bMostraCredito")
        objConfigPersonali.bMostraCredito = IIf(strVal = "", False, strVal)

    End Sub

End Module
