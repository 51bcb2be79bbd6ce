''' <summary>
''' Opens the Windows shell folder picker through shell32 and returns the chosen file-system path,
''' or an empty string on cancel. GetFolderName fills a BrowseInfo and calls SHBrowseForFolder. It
''' then turns the returned item ID list into a path and frees both the title buffer and the ID
''' list.
''' </summary>
Module mdlBrowseFolder
    Private Declare Function SHBrowseForFolder Lib "shell32" (ByRef lpBI As BrowseInfo) As Integer

    Private Declare Function SHGetPathFromIDList Lib "shell32" ( _
       ByVal pidList As Integer, _
       ByVal lpBuffer As String) As Integer

    Private Declare Function lstrcat Lib "kernel32" _
          Alias "lstrcatA" (ByVal lpString1 As String, _
       ByVal lpString2 As String) As Integer


    ''' <summary>
    ''' Mirrors the shell's BROWSEINFO layout, with every handle and pointer held as a 32-bit
    ''' Integer.
    ''' </summary>
    Private Structure BrowseInfo
        Dim hWndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As Integer
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    Private Const BIF_RETURNONLYFSDIRS As Short = 1
    Private Const MAX_PATH As Short = 260
    Private Const BIF_DONTGOBELOWDOMAIN As Short = 2

    Public Function GetFolderName(ByRef titolo As String, ByRef frm As Form) As String

        Dim lpIDList As Integer = 0
        Dim sPath As String = ""
        Dim tmp1 As String = ""

        tmp1 = titolo

        Dim udtBI As BrowseInfo
        Dim pTitle As IntPtr = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(tmp1)
        With udtBI
            .hWndOwner = frm.Handle.ToInt32
            ' The title is copied into an unmanaged buffer whose address is stored
            ' as the title pointer.
            .lpszTitle = pTitle.ToInt32
            ' Combined (value 3), the flags limit the choice to file-system folders and do not go
            ' below domain level.
            .ulFlags = BIF_DONTGOBELOWDOMAIN + BIF_RETURNONLYFSDIRS
        End With


        lpIDList = SHBrowseForFolder(udtBI)
        System.Runtime.InteropServices.Marshal.FreeHGlobal(pTitle)


        If lpIDList Then

            ' SHGetPathFromIDList writes a null-terminated path into this preallocated MAX_PATH
            ' buffer; only the text before the first null is kept.
            sPath = Space(MAX_PATH)

            SHGetPathFromIDList(lpIDList, sPath)
            System.Runtime.InteropServices.Marshal.FreeCoTaskMem(New IntPtr(lpIDList))

            sPath = Left(sPath, InStr(sPath, vbNullChar) - 1)

        End If

        GetFolderName = sPath

    End Function

End Module
