' Stand-in for the SAPI speech interop (SpeechLib) that VoiceSynth and ucAccessibility call.
' It hands the speech to Debian's espeak-ng: GetVoices lists espeak-ng's voices and Speak speaks
' the text with the chosen voice.

Public Enum SpeechVoiceSpeakFlags
    SVSFDefault = 0
    SVSFlagsAsync = 1
    SVSFPurgeBeforeSpeak = 2
End Enum

Public Interface ISpeechObjectToken
    Function GetDescription(Optional ByVal Locale As Integer = 0) As String
End Interface

''' <summary>One espeak-ng voice: its name and the voice file that -v takes.</summary>
Public Class SpObjectToken
    Implements ISpeechObjectToken
    Friend sName As String
    Friend sFile As String

    Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String Implements ISpeechObjectToken.GetDescription
        Return sName
    End Function
End Class

Public Class SpVoice
    Private oSpeaking As Process
    Public Property Voice As ISpeechObjectToken

    ''' <summary>espeak-ng's voices in the order it lists them.</summary>
    Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
        Dim oVoices As New List(Of ISpeechObjectToken)
        Dim oList As Process = Process.Start(New ProcessStartInfo("espeak-ng", "--voices") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        oList.StandardOutput.ReadLine()
        Do Until oList.StandardOutput.EndOfStream
            Dim s() As String = oList.StandardOutput.ReadLine().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If s.Length >= 5 Then oVoices.Add(New SpObjectToken With {.sName = s(3), .sFile = s(4)})
        Loop
        oList.WaitForExit()
        Return oVoices
    End Function

    ''' <summary>Speaks the text; a purge first stops what is speaking, async returns at once.</summary>
    Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
        If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 AndAlso oSpeaking IsNot Nothing AndAlso Not oSpeaking.HasExited Then
            oSpeaking.Kill()
        End If
        If Text = "" Then Return 0
        Dim sArgs As String = "--stdin"
        If Voice IsNot Nothing Then sArgs = "-v " & CType(Voice, SpObjectToken).sFile & " --stdin"
        oSpeaking = Process.Start(New ProcessStartInfo("espeak-ng", sArgs) With {.UseShellExecute = False, .RedirectStandardInput = True})
        oSpeaking.StandardInput.Write(Text)
        oSpeaking.StandardInput.Close()
        If (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then oSpeaking.WaitForExit()
        Return 1
    End Function

    Public Sub Pause()
        Signal("STOP")
    End Sub

    Public Sub [Resume]()
        Signal("CONT")
    End Sub

    Private Sub Signal(ByVal sSignal As String)
        If oSpeaking IsNot Nothing AndAlso Not oSpeaking.HasExited Then Process.Start("kill", "-" & sSignal & " " & oSpeaking.Id).WaitForExit()
    End Sub
End Class

Public Class SpVoiceClass
    Inherits SpVoice
End Class
