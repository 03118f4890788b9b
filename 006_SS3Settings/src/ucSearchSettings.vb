''' <summary>
''' Simple search (one button opening TextBox2's page) or Search Plus (a drop-down of the four
''' title and address pairs). Each edit goes straight into MyConfig.
''' </summary>
Public Class ucSearchSettings

    ''' <summary>
    ''' Only the button being checked writes, so the one cleared on the way cannot turn both off.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Both flags are set together, so only one of the search button and the Search Plus
        ' drop-down can be visible at a time.
        If RadioButton1.Checked = False Then Exit Sub
        MyConfig.btnSearch.Visible = True
        MyConfig.btnSearchPlus.Visible = False
        ' frmMain.SetSearchPlus is called after both flags have changed, so it reads the finished
        ' pair.
        frmMain.SetSearchPlus()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = False Then Exit Sub
        MyConfig.btnSearch.Visible = False
        MyConfig.btnSearchPlus.Visible = True
        frmMain.SetSearchPlus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' TextBox1, 3, 4 and 5 are the addresses of Search Plus entries 1 to 4, while TextBox2 in
        ' between is the page of the single search button.
        MyConfig.dnSearchPlus1.plusURL = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' This address is used only in simple mode; switching modes keeps it, along with the four
        ' entries.
        MyConfig.urlSearch = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        MyConfig.dnSearchPlus2.plusURL = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        MyConfig.dnSearchPlus3.plusURL = TextBox4.Text
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        MyConfig.dnSearchPlus4.plusURL = TextBox5.Text
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' TextBox6 to TextBox9 are the titles for entries 1 to 4, each one matching the address
        ' box listed at TextBox1's handler.
        MyConfig.dnSearchPlus1.plusTitle = TextBox6.Text
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        MyConfig.dnSearchPlus2.plusTitle = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        MyConfig.dnSearchPlus3.plusTitle = TextBox8.Text
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        MyConfig.dnSearchPlus4.plusTitle = TextBox9.Text
    End Sub
End Class
