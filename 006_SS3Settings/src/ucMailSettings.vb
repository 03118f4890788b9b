''' <summary>
''' Simple mail (one button opening TextBox2's page) or Mail Plus (a drop-down of the four
''' title and address pairs). Each edit goes straight into MyConfig.
''' </summary>
Public Class ucMailSettings

    ''' <summary>
    ''' Only the button being checked writes, so the one cleared on the way cannot turn both off.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If CType(sender, RadioButton).Checked = False Then Exit Sub
        MyConfig.btnMail.Visible = RadioButton1.Checked
        MyConfig.btnMailPlus.Visible = RadioButton2.Checked
        frmMain.SetMailPlus()
    End Sub

    ''' <summary>
    ''' Only the box that changed is copied, because the boxes are filled one at a time.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, TextBox8.TextChanged, TextBox9.TextChanged
        If sender Is TextBox2 Then MyConfig.urlMail = TextBox2.Text
        If sender Is TextBox1 Then MyConfig.dnMailPlus1.plusURL = TextBox1.Text
        If sender Is TextBox3 Then MyConfig.dnMailPlus2.plusURL = TextBox3.Text
        If sender Is TextBox4 Then MyConfig.dnMailPlus3.plusURL = TextBox4.Text
        If sender Is TextBox5 Then MyConfig.dnMailPlus4.plusURL = TextBox5.Text
        If sender Is TextBox6 Then MyConfig.dnMailPlus1.plusTitle = TextBox6.Text
        If sender Is TextBox7 Then MyConfig.dnMailPlus2.plusTitle = TextBox7.Text
        If sender Is TextBox8 Then MyConfig.dnMailPlus3.plusTitle = TextBox8.Text
        If sender Is TextBox9 Then MyConfig.dnMailPlus4.plusTitle = TextBox9.Text
    End Sub
End Class
