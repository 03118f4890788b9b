' Speaks text asynchronously through one SAPI voice, purging earlier speech before each new
' request, while pause, stop and voice choice act on that same voice.
Imports SpeechLib

Public Class VoiceSynth
    Private MyVoice As SpVoice = New SpVoiceClass()

    Public Sub Say(ByVal sText As String)
        ' Undo any pause first, so the purge and the new text are heard.
        MyVoice.Resume()
        MyVoice.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        MyVoice.Speak(sText, SpeechVoiceSpeakFlags.SVSFDefault Or SpeechVoiceSpeakFlags.SVSFlagsAsync)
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
