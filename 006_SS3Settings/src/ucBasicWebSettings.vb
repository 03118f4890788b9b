''' <summary>
''' Home, new tab and news pages. Save copies the three boxes again before verifying.
''' </summary>
Public Class ucBasicWebSettings

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        MyConfig.urlHome = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        MyConfig.urlNewTab = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        MyConfig.urlNews = TextBox3.Text
    End Sub

    ''' <summary>
    ''' The box shows whether config3.xml names a disclaimer page; no page here sets its address,
    ''' so clearing the box is the one edit it makes.
    ''' </summary>
    Private Sub cbDisclaimer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDisclaimer.CheckedChanged
        If cbDisclaimer.Checked = False Then MyConfig.sDisclaimerURL = ""
    End Sub
End Class
