' Keeps per-user window preferences (last tab, toolbar and calendar flags) in the shared
' objConfigPersonali structure and persists them to a config.ini whose folder comes from
' mdlINI.INI.PercorsoIni. SalvaImpostazioniChiusura refreshes the tab fields, writes every field
' under a section named for the logged user, then calls INI.Salva; CaricaImpostazioniChiusura
' reads that section back, defaulting missing keys.
Imports System.IO

Module mdlImpostazioniUtente

    Public Structure ImpostazioniPersonaliFinestre
        Dim lastTab As Integer
        Dim lastStrTab As String
        Dim bToolMainVisible As Boolean
        Dim bToolCercaVisible As Boolean
        Dim bToolNotificheVisible As Boolean
        Dim bCalendarioAnnuale As Boolean
    End Structure
    Public objConfigPersonali As ImpostazioniPersonaliFinestre 'Le impostazioni personali sono salvate in memoria con questo oggetto

    ''' <summary>
    ''' Only the tab fields are refreshed here; the toolbar and calendar flags keep whatever other
    ''' code last set.
    ''' </summary>
    Public Sub SalvaImpostazioniInOggettoPersonale()
        With objConfigPersonali
            .lastTab = nTabSelezionato
            .lastStrTab = strTabSelezionato
        End With
    End Sub

    Public Sub SalvaImpostazioniChiusura()
        Dim strPercorsoIniConfig As String = GetPercorsoFile(mdlINI.INI.PercorsoIni, True) + "config.ini"
        ' Everything after Then belongs to the single-line If, so the file is created, its handle
        ' closed, and existence re-checked only when it was missing; if it still isn't there,
        ' nothing is saved.
        If Not FileExists(strPercorsoIniConfig) Then File.Create(strPercorsoIniConfig).Close() : If Not FileExists(strPercorsoIniConfig) Then Exit Sub
        SalvaImpostazioniInOggettoPersonale()
        ' The load builds the same section name, so each user keeps separate values.
        Dim strSezione As String = "CONFIG UTENTE " + strIDUtenteLoggato
        With objConfigPersonali
            SalvaImpostazione(strSezione, "lastTab", .lastTab)
            SalvaImpostazione(strSezione, "lastStrTab", .lastStrTab)
            SalvaImpostazione(strSezione, "bToolMainVisible", .bToolMainVisible)
            SalvaImpostazione(strSezione, "bToolCercaVisible", .bToolCercaVisible)
            SalvaImpostazione(strSezione, "bToolNotificheVisible", .bToolNotificheVisible)
            SalvaImpostazione(strSezione, "bCalendarioAnnuale", .bCalendarioAnnuale)
        End With
        INI.Salva()
    End Sub

    Public Sub CaricaImpostazioniChiusura()
        Dim strPercorsoIniConfig As String = GetPercorsoFile(mdlINI.INI.PercorsoIni, True) + "config.ini"
        ' With no file, the structure keeps its current values.
        If Not FileExists(strPercorsoIniConfig) Then Exit Sub
        Dim strSezione As String = "CONFIG UTENTE " + strIDUtenteLoggato
        Dim s As String = ""
        With objConfigPersonali
            .lastTab = VuotoNumero(mdlINI.CaricaImpostazione(strSezione, "lastTab"))
            .lastStrTab = mdlINI.CaricaImpostazione(strSezione, "lastStrTab")
            s = mdlINI.CaricaImpostazione(strSezione, "bToolMainVisible")
            .bToolMainVisible = IIf(s = "", True, s)
            s = mdlINI.CaricaImpostazione(strSezione, "bToolCercaVisible")
            .bToolCercaVisible = IIf(s = "", True, s)
            s = mdlINI.CaricaImpostazione(strSezione, "bToolNotificheVisible")
            .bToolNotificheVisible = IIf(s = "", True, s)
            s = mdlINI.CaricaImpostazione(strSezione, "bCalendarioAnnuale")
            .bCalendarioAnnuale = IIf(s = "", False, s)
        End With
    End Sub

End Module
