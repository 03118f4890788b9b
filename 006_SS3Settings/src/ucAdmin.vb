''' <summary>
''' The administrator's name and password, the kiosk name, the mail server and mail links. The page
''' is filled by frmMain.PopulateForm and each edit goes straight back into MyConfig.
''' </summary>
Public Class ucAdmin

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        MyConfig.sUsername = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        MyConfig.sPassword = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        MyConfig.sKioskID = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        MyConfig.sMailServer = TextBox4.Text
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        MyConfig.bMailLinks = CheckBox1.Checked
    End Sub
End Class
