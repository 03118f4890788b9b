''' <summary>
''' The administrator's name and password, the kiosk name, the mail server and mail links. The page
''' is filled by frmMain.PopulateForm and each edit goes straight back into MyConfig.
''' </summary>
Public Class ucAdmin

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        If sender Is TextBox1 Then MyConfig.sUsername = TextBox1.Text
        If sender Is TextBox2 Then MyConfig.sPassword = TextBox2.Text
        If sender Is TextBox3 Then MyConfig.sKioskID = TextBox3.Text
        If sender Is TextBox4 Then MyConfig.sMailServer = TextBox4.Text
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        MyConfig.bMailLinks = CheckBox1.Checked
    End Sub
End Class
