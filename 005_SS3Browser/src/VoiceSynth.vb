' Wraps a SAPI voice so text is spoken asynchronously, with each new phrase cancelling whatever is
' still queued or speaking.
Imports SpeechLib
Public Class VoiceSynth

    Private MyVoice As New SpVoice

    Public Sub Say(ByVal sText As String)
        MyVoice.Resume()
        MyVoice.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        ' The async flag makes Speak return at once, so the caller is not held up while speech
        ' plays.
        MyVoice.Speak(sText, SpeechVoiceSpeakFlags.SVSFlagsAsync)
    End Sub

    Public Sub PauseSpeeking()
        MyVoice.Pause()
    End Sub

    Public Sub StopSpeeking()
        MyVoice.Resume()
        MyVoice.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
    End Sub

    Public Sub SetVoice(ByVal nVoice As Integer)
        MyVoice.Voice = MyVoice.GetVoices("", "").Item(nVoice)
    End Sub

End Class
