' Fills the tags of a reminder note for a customer and reads notes aloud. SostituisciTagNotaVocale
' treats a numeric strNome as a customer id and looks up the name and the days left before the
' subscription and certificate expire. Any other text is used as the name itself, and both expiry
' tags then become the sample 27. ComunicaNotaVocale speaks through one SpeechSynthesizer shared
' by the module, waiting for any note still being spoken before it starts the next.
Imports System.Speech.Synthesis
Imports System.Speech.AudioFormat
Module mdlSpeech
    Private synth As New SpeechSynthesizer

    Public Const TAG_CLIENTE As String = "[cliente]"
    Public Const TAG_SCADENZA_ISCRIZIONE As String = "[scadenza iscrizione]"
    Public Const TAG_SCADENZA_CERTIFICATO As String = "[scadenza certificato]"
    Public Const VOCE_IMPOSTATA As String = "ScanSoft Silvia_Dri40_16kHz"
    Public Const ESEMPIO_NOME_CLIENTE As String = "nome cliente"

    Public Function SostituisciTagNotaVocale(ByVal nota As String, ByVal strNome As String) As String

        ' An empty name becomes the sample name, which is not numeric, so the note is filled as a
        ' preview with no lookups.
        If strNome = "" Then
            strNome = ESEMPIO_NOME_CLIENTE
        End If

        Dim bIsNumeric As Boolean = IsNumeric(strNome)

        ' Tags are matched ignoring case, so [Cliente] is found and replaced too.
        If InStr(nota, TAG_CLIENTE, CompareMethod.Text) Then
            If bIsNumeric Then
                nota = Replace(nota, TAG_CLIENTE, getNomeCliente(strNome), Compare:=CompareMethod.Text)
            Else
                nota = Replace(nota, TAG_CLIENTE, strNome, Compare:=CompareMethod.Text)
            End If
        End If

        ' Outcomes: 1 gives "domani", 3 gives "tra 3 giorni", 0 gives "oggi", no expiry date drops the
        ' tag. A negative value replaces the whole note, so the certificate tag is then gone and skipped.
        If InStr(nota, TAG_SCADENZA_ISCRIZIONE, CompareMethod.Text) Then
            If bIsNumeric Then
                ' An empty result has already removed the tag, so Val gives 0 and the oggi
                ' replacement below finds nothing left to change.
                Dim strDay As String = getScadenzaIscrizione(strNome, "ISCRIZ_SCADENZA")
                If strDay = "" Then nota = Replace(nota, TAG_SCADENZA_ISCRIZIONE, "", Compare:=CompareMethod.Text)
                Dim nDay As Short = Val(strDay)

                If nDay > 0 Then
                    Select Case nDay
                        Case 1
                            nota = Replace(nota, TAG_SCADENZA_ISCRIZIONE, "domani", Compare:=CompareMethod.Text)
                        Case Else
                            nota = Replace(nota, TAG_SCADENZA_ISCRIZIONE, "tra " & nDay & " giorni", Compare:=CompareMethod.Text)
                    End Select
                Else
                    If nDay = 0 Then
                        ' The 1 is the start position, which is the default, so every occurrence
                        ' is replaced, as in the other branches.
                        nota = Replace(nota, TAG_SCADENZA_ISCRIZIONE, "oggi", 1, Compare:=CompareMethod.Text)
                    Else
                        nota = "Iscrizione scaduta;"
                    End If
                End If

            Else
                ' A preview without an id shows the fixed 27 in place of the days.
                nota = Replace(nota, TAG_SCADENZA_ISCRIZIONE, "27", Compare:=CompareMethod.Text)
            End If
        End If

        If InStr(nota, TAG_SCADENZA_CERTIFICATO, CompareMethod.Text) Then
            If bIsNumeric Then
                ' Follows the same rules as the subscription block, reading the CERT_SCADENZA
                ' column instead.
                Dim strDay As String = getScadenzaIscrizione(strNome, "CERT_SCADENZA")
                If strDay = "" Then nota = Replace(nota, TAG_SCADENZA_CERTIFICATO, "", Compare:=CompareMethod.Text)
                Dim nDay As Short = Val(strDay)

                If nDay > 0 Then
                    Select Case nDay
                        Case 1
                            nota = Replace(nota, TAG_SCADENZA_CERTIFICATO, "domani", Compare:=CompareMethod.Text)
                        Case Else
                            nota = Replace(nota, TAG_SCADENZA_CERTIFICATO, "tra " & nDay & " giorni", Compare:=CompareMethod.Text)
                    End Select
                Else
                    If nDay = 0 Then
                        nota = Replace(nota, TAG_SCADENZA_CERTIFICATO, "oggi", 1, Compare:=CompareMethod.Text)
                    Else
                        nota = "Certificato scaduto;"
                    End If
                End If

            Else
                nota = Replace(nota, TAG_SCADENZA_CERTIFICATO, "27", Compare:=CompareMethod.Text)
            End If
        End If

        Return nota
    End Function

    Public Sub ComunicaNotaVocale(ByVal nota As String)
        If nota <> "" Then


            Try
                ' If the set voice is not installed, selection throws and the note is dropped
                ' silently; no other voice is tried.
                synth.SelectVoice(VOCE_IMPOSTATA)
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                ' Waits for a previous note to finish before starting, calling DoEvents so the
                ' window keeps responding meanwhile.
                While synth.State = SynthesizerState.Speaking
                    Application.DoEvents()
                End While

                ' The prompt names the voice again and speaks the text with strong emphasis at a
                ' medium rate.
                Dim myBuilder As New PromptBuilder
                With myBuilder
                    .StartVoice(VOCE_IMPOSTATA)
                    .StartStyle(New PromptStyle(PromptEmphasis.Strong))
                    .AppendText(nota, PromptRate.Medium)
                    .EndStyle()
                    .EndVoice()
                End With

                synth.SpeakAsync(myBuilder)
            Catch ex As Exception
                ' On any error while building or starting the prompt, the same wait runs and a
                ' fixed error phrase is spoken instead of the note.
                While synth.State = SynthesizerState.Speaking
                    Application.DoEvents()
                End While
                synth.SpeakAsync("Si è verificato un errore")
            End Try
        End If
    End Sub

    End Module
