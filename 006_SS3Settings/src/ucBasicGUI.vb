''' <summary>
''' Basic browser settings. Each box writes its MyConfig field as soon as it changes; the allowed
''' time is shown in minutes and kept in seconds.
''' </summary>
Public Class ucBasicGUI

    ''' <summary>
    ''' Each box writes its field the moment it changes, so ticking it from code while the page is
    ''' being filled also writes the same value back into MyConfig.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        MyConfig.bShowToolBar = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        MyConfig.bShowAddressbar = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        MyConfig.bShowMsgs = CheckBox3.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        MyConfig.bTabMenu = CheckBox4.Checked
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' frmBrowser's Log Off button reads this flag to choose between logging off Windows and
        ' restarting the browser.
        MyConfig.bLogOffPC = CheckBox5.Checked
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        MyConfig.bTabDblClick = CheckBox6.Checked
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        MyConfig.bFocusTab = CheckBox7.Checked
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        MyConfig.bRestrictTime = CheckBox8.Checked
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The grace value is stored as shown, with no change of unit, unlike the allowed time
        ' below.
        MyConfig.nScrSvrGrace = NumericUpDown1.Value
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' The box shows minutes, while MyConfig keeps seconds: 15 in the box stores 900. Whatever
        ' fills this box from MyConfig must divide by 60, or the value grows sixty times on each
        ' round trip.
        MyConfig.nAllowedTime = NumericUpDown2.Value * 60
    End Sub
End Class
