''' <summary>
''' Loads camera image settings into the shared objConfigurazione from config.ini under the user's
''' ApplicationData\Calrara folder, pointing the ini helpers there before any setting is read.
''' Section "path" holds key "immagini" for the images path and key "predefinito" for the
''' default-path flag; setPathImmagini writes that key, then saves the ini.
''' </summary>
Module mdlTelleLix

#Region "Definizione Classi"
    Public objConfigurazione As CfgCam
#End Region


#Region "Costanti"
    Private Const FOLDER_DEFAULT_INI = "CALRARA"
    Private Const FOLDER_DEFAULT_IMG = "CALRARA\DATA\IMG\CAM"
    Private Const IMG_DEFAULT = "Immagine.bmp"
#End Region

#Region "Definizione Strutture"
    Public Structure CfgCam
        Dim pathImmagini As String
        Dim pathPredefinito As String
        Dim bPathPredefinito As Boolean
    End Structure
#End Region

#Region "Procedure"
    Public Sub caricaConfigurazione()
        SetIniPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Calrara\", "config.ini")
        ' This is rebuilt from the constants on every load and never read from the ini, for
        ' example ApplicationData\CALRARA\DATA\IMG\CAM\Immagine.bmp.
        objConfigurazione.pathPredefinito = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & FOLDER_DEFAULT_IMG & "\" & IMG_DEFAULT
        objConfigurazione.pathImmagini = getPathImmagini()
        Dim isDeft As String = isPathPredefinito()
        ' An empty value counts as True, so the default path is used unless the ini sets the flag.
        If isDeft = "" Then
            objConfigurazione.bPathPredefinito = True
        Else
            ' CBool accepts "True", "False" or numeric text, and any other text throws
            ' InvalidCastException.
            objConfigurazione.bPathPredefinito = CBool(isDeft)
        End If
    End Sub

    Public Function getPathImmagini() As String
        Return CaricaImpostazione("path", "immagini")
    End Function

    Public Sub setPathImmagini(value As String)
        Call SalvaImpostazione("path", "immagini", value)
        INI.Salva()
    End Sub

    Public Function isPathPredefinito() As String
        Return CaricaImpostazione("path", "predefinito")
    End Function

    Public Function GetPercorsoFile(sFilename As String) As String

        Dim lPosition As Integer

        ' This finds the 1-based position of the last backslash: "C:\img\a.bmp" gives 7, so the
        ' result is "C:\img\" with its trailing backslash, while a bare "a.bmp" comes back
        ' unchanged.
        lPosition = InStrRev(sFilename, "\", , vbBinaryCompare)
        If (lPosition > 0) Then
            ' il nome del file specificato contiene \, estrai il path
            If lPosition <= Len(sFilename) Then
                GetPercorsoFile = Mid$(sFilename, 1, lPosition)
            Else
                GetPercorsoFile = ""
            End If
        Else
            GetPercorsoFile = sFilename
        End If

    End Function

    Public Function FileExists(FileName As String) As Boolean
        Return My.Computer.FileSystem.FileExists(FileName)
    End Function

#End Region


End Module
