' Stand-in for System.Speech.Synthesis (Windows text-to-speech; Mono has no System.Speech
' assembly). Only the member that the presenters call: the title is not spoken.
Namespace Global.System.Speech.Synthesis

    Public Class SpeechSynthesizer
        Public Sub Speak(textToSpeak As String)
        End Sub
    End Class

End Namespace
