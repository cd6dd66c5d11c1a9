' Stand-in for System.Speech (Windows only, not in Mono). It holds only the members that
' Main.Condition_RUN_TexttoSpeech (Main.SpeechFilesAndPixelRange.vb) calls, and speaks through
' the espeak-ng command.
Imports System.Diagnostics

Namespace System.Speech.Synthesis

    Public Enum VoiceGender
        Male = 1
        Female = 2
        Neutral = 3
    End Enum

    Public Enum VoiceAge
        NotSet = 0
        Child = 10
        Teen = 15
        Adult = 30
        Senior = 65
    End Enum

    ''' <summary>
    ''' Collects the text to speak.
    ''' </summary>
    Public Class PromptBuilder
        Friend ReadOnly sbText As New Text.StringBuilder

        Public Sub AppendText(textToSpeak As String)
            If sbText.Length > 0 Then sbText.Append(" ")
            sbText.Append(textToSpeak)
        End Sub
    End Class

    Public Class SpeechSynthesizer
        Private Const strSpeakCommand As String = "espeak-ng"
        Private strVoice As String = "en"

        ''' <summary>
        ''' -10 to 10, as on Windows. 0 is espeak-ng's default of 175 words per minute.
        ''' </summary>
        Public Property Rate As Integer

        ''' <summary>
        ''' espeak-ng voice variants: m3 for male, f3 for female; child and teen voices are
        ''' approximated with higher variants, senior with a lower one.
        ''' </summary>
        Public Sub SelectVoiceByHints(gender As VoiceGender, age As VoiceAge)
            Dim strVariant As String = ""
            Select Case gender
                Case VoiceGender.Male
                    strVariant = "m3"
                    If age = VoiceAge.Senior Then strVariant = "m7"
                    If age = VoiceAge.Child Or age = VoiceAge.Teen Then strVariant = "m1"
                Case VoiceGender.Female
                    strVariant = "f3"
                    If age = VoiceAge.Senior Then strVariant = "f4"
                    If age = VoiceAge.Child Or age = VoiceAge.Teen Then strVariant = "f5"
            End Select
            If strVariant = "" Then
                strVoice = "en"
            Else
                strVoice = "en+" & strVariant
            End If
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
        End Sub

        Public Sub Speak(promptBuilder As PromptBuilder)
            Using p As Process = StartSpeaking(promptBuilder.sbText.ToString())
                p.WaitForExit()
            End Using
        End Sub

        Public Event SpeakCompleted As EventHandler

        Public Sub SpeakAsync(promptBuilder As PromptBuilder)
            Dim p As Process = StartSpeaking(promptBuilder.sbText.ToString())
            AddHandler p.Exited, Sub() RaiseEvent SpeakCompleted(Me, EventArgs.Empty)
            p.EnableRaisingEvents = True
        End Sub

        Public Sub Dispose()
        End Sub

        Private Function StartSpeaking(strText As String) As Process
            Dim psi As New ProcessStartInfo(strSpeakCommand)
            ' Words per minute from the rate: each step is about 7 percent, so -10 is half speed
            ' and 10 double speed.
            Dim intWordsPerMinute As Integer = CInt(175 * Math.Pow(2, Rate / 10))
            ' The text goes in on standard input, so no quoting of the text is needed.
            psi.Arguments = "--stdin -v " & strVoice & " -s " & intWordsPerMinute
            psi.UseShellExecute = False
            psi.RedirectStandardInput = True
            psi.CreateNoWindow = True
            Dim p As Process = Process.Start(psi)
            p.StandardInput.Write(strText)
            p.StandardInput.Close()
            Return p
        End Function
    End Class

End Namespace
