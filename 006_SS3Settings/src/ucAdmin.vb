''' <summary>
''' The administrator's name and password, the kiosk name, the mail server and mail links. The page
''' is filled from MyConfig when it is shown and each edit goes straight back.
''' </summary>
Public Class ucAdmin

    ''' <summary>
    ''' Not on Load: frmMain parents the page before the configuration is loaded.
    ''' </summary>
    Private Sub ucAdmin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible = False Then Exit Sub
        TextBox1.Text = MyConfig.sUsername
        TextBox2.Text = MyConfig.sPassword
        TextBox3.Text = MyConfig.sKioskID
        TextBox4.Text = MyConfig.sMailServer
        CheckBox1.Checked = MyConfig.bMailLinks
    End Sub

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
