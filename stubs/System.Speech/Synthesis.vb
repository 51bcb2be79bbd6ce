' Stand-in for System.Speech.Synthesis (Windows' speech engine, which Mono lacks): only the members
' that 007's mdlSpeech calls. The voices are those of Debian's espeak-ng, which speaks the text
' when it is installed; without it no voice is installed. SelectVoice of a voice that is not
' installed throws ArgumentException, as the Windows engine does.

Namespace Synthesis

    Public Enum SynthesizerState
        Ready
        Speaking
        Paused
    End Enum

    Public Enum PromptEmphasis
        NotSet
        Strong
        Moderate
        None
        Reduced
    End Enum

    Public Enum PromptRate
        NotSet
        ExtraFast
        Fast
        Medium
        Slow
        ExtraSlow
    End Enum

    Public Class PromptStyle
        Public Property Emphasis As PromptEmphasis

        Public Sub New(ByVal emphasis As PromptEmphasis)
            Me.Emphasis = emphasis
        End Sub
    End Class

    ''' <summary>The text of a prompt; voice and style marks are kept only as the voice to use.</summary>
    Public Class PromptBuilder
        Friend Testo As New Text.StringBuilder
        Friend Voce As String = ""

        Public Sub StartVoice(ByVal name As String)
            Voce = name
        End Sub

        Public Sub EndVoice()
        End Sub

        Public Sub StartStyle(ByVal style As PromptStyle)
        End Sub

        Public Sub EndStyle()
        End Sub

        Public Sub AppendText(ByVal textToSpeak As String, ByVal rate As PromptRate)
            Testo.Append(textToSpeak)
        End Sub
    End Class

    Public Class SpeechSynthesizer
        Private Const ESPEAK As String = "/usr/bin/espeak-ng"
        Private voce As String = ""
        Private processo As Process

        ''' <summary>espeak-ng's voice names and files (e.g. "Italian", "roa/it"), in lower case.</summary>
        Private Shared Function VociInstallate() As List(Of String)
            Dim voci As New List(Of String)
            If Not IO.File.Exists(ESPEAK) Then Return voci
            Dim p As Process = Process.Start(New ProcessStartInfo(ESPEAK, "--voices") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            For Each riga As String In p.StandardOutput.ReadToEnd().Split(ControlChars.Lf).Skip(1)
                Dim campi() As String = riga.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If campi.Length >= 5 Then voci.Add(campi(3).ToLower) : voci.Add(campi(4).ToLower)
            Next
            p.WaitForExit()
            Return voci
        End Function

        Public Sub SelectVoice(ByVal name As String)
            If Not VociInstallate().Contains(name.ToLower) Then Throw New ArgumentException("Cannot set voice. No matching voice is installed or the voice was disabled.", "name")
            voce = name
        End Sub

        Public ReadOnly Property State As SynthesizerState
            Get
                If processo IsNot Nothing AndAlso Not processo.HasExited Then Return SynthesizerState.Speaking
                Return SynthesizerState.Ready
            End Get
        End Property

        Public Sub SpeakAsync(ByVal prompt As PromptBuilder)
            Parla(prompt.Testo.ToString)
        End Sub

        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Parla(textToSpeak)
        End Sub

        Private Sub Parla(ByVal testo As String)
            If Not IO.File.Exists(ESPEAK) Then Return
            Dim psi As New ProcessStartInfo(ESPEAK) With {.UseShellExecute = False}
            If voce <> "" Then psi.Arguments = "-v """ & voce & """ "
            psi.Arguments &= """" & testo.Replace("""", "'") & """"
            processo = Process.Start(psi)
        End Sub
    End Class

End Namespace
