''' <summary>
''' Simple mail (one button opening TextBox2's page) or Mail Plus (a drop-down of the four
''' title and address pairs). Each edit goes straight into MyConfig.
''' </summary>
Public Class ucMailSettings

    ''' <summary>
    ''' Only the button being checked writes, so the one cleared on the way cannot turn both off.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = False Then Exit Sub
        ' The two visibility flags are always written as a pair, so after either handler exactly
        ' one of the mail button and the Mail Plus drop-down is on.
        MyConfig.btnMail.Visible = True
        MyConfig.btnMailPlus.Visible = False
        ' SetMailPlus runs only after both flags are written, so frmMain sees the new pair and
        ' never a half-changed one.
        frmMain.SetMailPlus()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = False Then Exit Sub
        MyConfig.btnMail.Visible = False
        MyConfig.btnMailPlus.Visible = True
        frmMain.SetMailPlus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The box numbers do not follow the entries: TextBox1, 3, 4 and 5 hold the addresses of
        ' entries 1 to 4, and TextBox2 holds the simple-mail page.
        MyConfig.dnMailPlus1.plusURL = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' This is the page the single mail button opens when RadioButton1 is chosen; the entry
        ' addresses serve only the Mail Plus drop-down.
        MyConfig.urlMail = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        MyConfig.dnMailPlus2.plusURL = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        MyConfig.dnMailPlus3.plusURL = TextBox4.Text
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        MyConfig.dnMailPlus4.plusURL = TextBox5.Text
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' TextBox6 to TextBox9 hold the titles of entries 1 to 4, so each title and its address
        ' sit five boxes apart (6 with 1, 7 with 3, and so on).
        MyConfig.dnMailPlus1.plusTitle = TextBox6.Text
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        MyConfig.dnMailPlus2.plusTitle = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        MyConfig.dnMailPlus3.plusTitle = TextBox8.Text
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        MyConfig.dnMailPlus4.plusTitle = TextBox9.Text
    End Sub
End Class
