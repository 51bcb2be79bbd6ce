''' <summary>
''' Holds the application's location settings in the global ImpostazioniINI structure, loaded
''' through CaricaImpostazione and saved through SalvaImpostazione. Only the installation path and
''' the local flag are stored; the database and image paths are derived from the installation path
''' on each load. Loading must run before anything reads ImpostazioniINI, such as
''' getPercorsoCondivisione.
''' </summary>
Module mdlImpostazioniINI

#Region "Public Type"
    Public Structure AppSetting
        Public strPathInstallazione As String
        Public bInstallazioneLocale As Boolean
        'Database
        Public strPathDatabase As String
        Public strPathImmagini As String
    End Structure
#End Region

    Public ImpostazioniINI As AppSetting

    Public Sub CaricaImpostazioniSalvate()
        CaricaImpostazioniDatabase()
    End Sub

#Region "Caricamento e salvataggio impostazioni"

    Public Sub CaricaImpostazioniDatabase()
        ' Defaults are reset first, so a missing key leaves empty paths and a local installation
        ' instead of earlier values.
        ImpostazioniINI.strPathDatabase = String.Empty
        ImpostazioniINI.strPathImmagini = String.Empty
        ImpostazioniINI.strPathInstallazione = String.Empty
        ImpostazioniINI.bInstallazioneLocale = True

        'Carica il path di installzione dell'applicazione
        Dim tempPath As String = CaricaImpostazione("DATABASE", "Installazione")
        If Not String.IsNullOrEmpty(tempPath) Then
            ' e.g. "C:\App" gives "C:\App\Data\DB" and "C:\App\Data\IMG".
            ImpostazioniINI.strPathDatabase = tempPath & "\Data\DB"
            ImpostazioniINI.strPathImmagini = tempPath & "\Data\IMG"
            ImpostazioniINI.strPathInstallazione = tempPath
        End If


        'Carica se siamo in una rete o in locale
        tempPath = CaricaImpostazione("DATABASE", "Locale")
        ' CBool reads back the "True" or "False" that CStr writes when saving; other text throws.
        If Not String.IsNullOrEmpty(tempPath) Then ImpostazioniINI.bInstallazioneLocale = CBool(tempPath)

    End Sub

    Public Sub SalvaNuoveImpostazioniDatabase()
        'salviamo il path del db
        SalvaImpostazione("DATABASE", "Installazione", ImpostazioniINI.strPathInstallazione)
        SalvaImpostazione("DATABASE", "Locale", CStr(ImpostazioniINI.bInstallazioneLocale))
    End Sub

#End Region

End Module
