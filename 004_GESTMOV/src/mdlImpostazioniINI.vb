' Keeps the application's install, database and image paths in the shared ImpostazioniINI
' structure, loaded from and saved to the DATABASE settings section. CaricaImpostazioniDatabase
' resets every field before reading, so a reload never keeps stale values; saving writes only the
' install path and the local flag, because the other two paths are rebuilt from the install path.
Imports GEST_MOV.mdlINI
Imports GEST_MOV.mdlGenericFunction
Imports GEST_MOV.mdlParametriConnessioni
Imports System.Data.OleDb

Module mdlImpostazioniINI

    Public Structure AppSetting

        Dim strPathInstallazione As String
        Dim bInstallazioneLocale As Boolean

        Dim strPathDatabase As String
        Dim strPathImmagini As String

    End Structure

    Public ImpostazioniINI As AppSetting

    Public Sub CaricaImpostazioniSalvate()

        CaricaImpostazioniDatabase()

    End Sub
    Public Sub CaricaImpostazioniDatabase()
        ImpostazioniINI.strPathDatabase = String.Empty
        ImpostazioniINI.strPathImmagini = String.Empty
        ImpostazioniINI.strPathInstallazione = String.Empty
        ImpostazioniINI.bInstallazioneLocale = True

        Dim strPath As String = CaricaImpostazione("DATABASE", "Installazione")
        If Not String.IsNullOrEmpty(strPath) Then
            ' With Installazione set to C:\App, the database path becomes C:\App\Data\DB and
            ' images C:\App\Data\IMG; with no value, all three paths stay empty.
            ImpostazioniINI.strPathDatabase = strPath & "\Data\DB"
            ImpostazioniINI.strPathImmagini = strPath & "\Data\IMG"
            ImpostazioniINI.strPathInstallazione = strPath
        End If

        strPath = CaricaImpostazione("DATABASE", "Locale")
        If Not String.IsNullOrEmpty(strPath) Then
            ' CBool accepts True/False text or numbers, where 0 is False; other text raises an
            ' exception here.
            ImpostazioniINI.bInstallazioneLocale = CBool(strPath)
        End If

    End Sub

    Public Sub SalvaNuoveImpostazioniDatabase()
        SalvaImpostazione("DATABASE", "Installazione", ImpostazioniINI.strPathInstallazione)
        SalvaImpostazione("DATABASE", "Locale", ImpostazioniINI.bInstallazioneLocale)
    End Sub

End Module
