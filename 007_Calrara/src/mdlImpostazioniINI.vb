Module mdlImpostazioniINI
    Structure AppSetting 'Qui troverete le impostazioni INI gestite dall'applicazione
        Dim strPathInstallazione As String 'Dove è installato il database e le immagini
        Dim bInstallazioneLocale As Boolean 'Se è sul PC, oppure in rete
        Dim strPathDatabase As String 'Percorso completo al database con il quale lavoreremo
        Dim strPathImmagini As String 'Percorso completo al database immagini che vogliamo usare
    End Structure
    Public ImpostazioniINI As AppSetting

    Sub CaricaImpostazioniSalvate()
        CaricaImpostazioniDatabase()
    End Sub

    Sub CaricaImpostazioniDatabase()
        With ImpostazioniINI
            ' Reset first, so a missing key leaves empty paths and a local installation.
            .strPathDatabase = String.Empty : .strPathImmagini = String.Empty : .strPathInstallazione = String.Empty
            .bInstallazioneLocale = True
            Dim strValore As String = mdlINI.CaricaImpostazione("DATABASE", "Installazione")
            If Not String.IsNullOrEmpty(strValore) Then
                ' The database and image paths are derived from the installation root, e.g.
                ' "D:\App" gives "D:\App\Data\DB" and "D:\App\Data\IMG".
                .strPathDatabase = strValore + "\Data\DB"
                .strPathImmagini = strValore + "\Data\IMG"
                .strPathInstallazione = strValore
            End If
            strValore = mdlINI.CaricaImpostazione("DATABASE", "Locale")
            ' The text is converted implicitly to Boolean, so the key must hold "True" or "False".
            If Not String.IsNullOrEmpty(strValore) Then .bInstallazioneLocale = strValore
        End With
    End Sub

    Public Sub SalvaNuoveImpostazioniDatabase()
        mdlINI.SalvaImpostazione("DATABASE", "Installazione", ImpostazioniINI.strPathInstallazione)
        mdlINI.SalvaImpostazione("DATABASE", "Locale", ImpostazioniINI.bInstallazioneLocale)
    End Sub

End Module
