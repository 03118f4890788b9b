''' <summary>
''' Lets the user pick a text-to-speech voice and set accessibility options, writing each choice
''' straight into MyConfig fields. The voice list holds the installed speech voices, and the list
''' position, not the voice name, is what gets previewed and saved. The main checkbox switches every
''' other accessibility control on or off.
''' </summary>
Public Class ucAccessibility

    Dim MyVoice As New VoiceSynth

    Private Sub ucAccessibility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim speech As New SpeechLib.SpVoice
        Dim voice As SpeechLib.ISpeechObjectToken
        ' Empty filter strings return every installed voice, and items are added in that order, so
        ' a list index matches a voice's position.
        For Each voice In speech.GetVoices("", "")
            lstBxVoices.Items.Add(voice.GetDescription(0))
        Next
        ' With no voice installed the list stays empty and nothing is selected.
        If lstBxVoices.Items.Count > 0 Then lstBxVoices.SelectedIndex = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If lstBxVoices.SelectedIndex < 0 Then Exit Sub ' no voice installed
        MyVoice.SetVoice(lstBxVoices.SelectedIndex)
        MyVoice.Say(TextBox1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If lstBxVoices.SelectedIndex < 0 Then Exit Sub ' no voice installed
        ' Only the position is stored, so it points at a different voice if the installed voices
        ' change order.
        MyConfig.nDAstVoiceIndex = lstBxVoices.SelectedIndex
        lblVoice.Text = "Selected Voice : " & lstBxVoices.Items.Item(lstBxVoices.SelectedIndex)
    End Sub

    Private Sub checkShowDAst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkShowDAst.CheckedChanged
        MyConfig.bDAst = checkShowDAst.Checked
        ' Turning the main option off disables these controls but leaves their saved flags as they
        ' were.
        checkShowDAstRead.Enabled = MyConfig.bDAst
        checkShowDAstZoom.Enabled = MyConfig.bDAst

        lstBxVoices.Enabled = MyConfig.bDAst
        Button1.Enabled = MyConfig.bDAst
        Button2.Enabled = MyConfig.bDAst
        TextBox1.Enabled = MyConfig.bDAst

    End Sub

    Private Sub checkShowDAstZoom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkShowDAstZoom.CheckedChanged
        MyConfig.bDAstZoom = checkShowDAstZoom.Checked
    End Sub

    Private Sub checkShowDAstRead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkShowDAstRead.CheckedChanged
        MyConfig.bDAstVoice = checkShowDAstRead.Checked
    End Sub

    Private Sub lstBxVoices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBxVoices.SelectedIndexChanged

    End Sub
End Class
