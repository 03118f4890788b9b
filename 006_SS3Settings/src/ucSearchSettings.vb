''' <summary>
''' Simple search (one button opening TextBox2's page) or Search Plus (a drop-down of the four
''' title and address pairs). Each edit goes straight into MyConfig.
''' </summary>
Public Class ucSearchSettings

    ''' <summary>
    ''' Only the button being checked writes, so the one cleared on the way cannot turn both off.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If CType(sender, RadioButton).Checked = False Then Exit Sub
        MyConfig.btnSearch.Visible = RadioButton1.Checked
        MyConfig.btnSearchPlus.Visible = RadioButton2.Checked
        frmMain.SetSearchPlus()
    End Sub

    ''' <summary>
    ''' Only the box that changed is copied, because the boxes are filled one at a time.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, TextBox8.TextChanged, TextBox9.TextChanged
        If sender Is TextBox2 Then MyConfig.urlSearch = TextBox2.Text
        If sender Is TextBox1 Then MyConfig.dnSearchPlus1.plusURL = TextBox1.Text
        If sender Is TextBox3 Then MyConfig.dnSearchPlus2.plusURL = TextBox3.Text
        If sender Is TextBox4 Then MyConfig.dnSearchPlus3.plusURL = TextBox4.Text
        If sender Is TextBox5 Then MyConfig.dnSearchPlus4.plusURL = TextBox5.Text
        If sender Is TextBox6 Then MyConfig.dnSearchPlus1.plusTitle = TextBox6.Text
        If sender Is TextBox7 Then MyConfig.dnSearchPlus2.plusTitle = TextBox7.Text
        If sender Is TextBox8 Then MyConfig.dnSearchPlus3.plusTitle = TextBox8.Text
        If sender Is TextBox9 Then MyConfig.dnSearchPlus4.plusTitle = TextBox9.Text
    End Sub
End Class
