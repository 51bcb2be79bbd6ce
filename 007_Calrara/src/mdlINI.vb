''' <summary>
''' The settings file (config.ini) that every part reads and writes: one file, chosen by SetIniPath,
''' kept in memory by section and key and written back by INI.Salva (SalvaImpostazione writes through).
''' Linked into each part that uses it, so each assembly has its own copy.
''' </summary>
Public Module mdlINI

    Public Class INI
        Private Shared ReadOnly sezioni As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly ordine As New List(Of String)

        ''' <summary>Full path of the settings file.</summary>
        Public Shared PercorsoIni As String = ""

        Friend Shared Sub Carica()
            sezioni.Clear()
            ordine.Clear()
            If Not IO.File.Exists(PercorsoIni) Then Exit Sub
            Dim sezione As String = ""
            For Each riga As String In IO.File.ReadAllLines(PercorsoIni)
                riga = riga.Trim()
                If riga.StartsWith("[") AndAlso riga.EndsWith("]") Then
                    sezione = riga.Substring(1, riga.Length - 2)
                ElseIf riga.Contains("=") AndAlso Not riga.StartsWith(";") Then
                    Dim pos As Integer = riga.IndexOf("="c)
                    Imposta(sezione, riga.Substring(0, pos).Trim(), riga.Substring(pos + 1).Trim())
                End If
            Next
        End Sub

        Friend Shared Function Leggi(sezione As String, chiave As String) As String
            Dim valori As Dictionary(Of String, String) = Nothing
            Dim valore As String = Nothing
            If sezioni.TryGetValue(sezione, valori) AndAlso valori.TryGetValue(chiave, valore) Then Return valore
            Return ""
        End Function

        Friend Shared Sub Imposta(sezione As String, chiave As String, valore As String)
            If Not sezioni.ContainsKey(sezione) Then
                sezioni(sezione) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                ordine.Add(sezione)
            End If
            sezioni(sezione)(chiave) = valore
        End Sub

        ''' <summary>Writes every section and key back to the settings file.</summary>
        Public Shared Sub Salva()
            If PercorsoIni = "" Then Exit Sub
            Dim testo As New System.Text.StringBuilder
            For Each sezione As String In ordine
                testo.AppendLine("[" & sezione & "]")
                For Each coppia In sezioni(sezione)
                    testo.AppendLine(coppia.Key & "=" & coppia.Value)
                Next
            Next
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(PercorsoIni))
            IO.File.WriteAllText(PercorsoIni, testo.ToString())
        End Sub
    End Class

    ''' <summary>Chooses the settings file (folder and file name) and reads it.</summary>
    Public Sub SetIniPath(cartella As String, file As String)
        If Not cartella.EndsWith("\") AndAlso Not cartella.EndsWith("/") Then cartella &= "\"
        INI.PercorsoIni = cartella & file
        INI.Carica()
    End Sub

    ''' <summary>The value of a key, or "" when the key or its section is missing.</summary>
    Public Function CaricaImpostazione(sezione As String, chiave As String) As String
        Return INI.Leggi(sezione, chiave)
    End Function

    Public Sub SalvaImpostazione(sezione As String, chiave As String, valore As String)
        INI.Imposta(sezione, chiave, valore)
        INI.Salva()
    End Sub

End Module
