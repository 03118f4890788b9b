''' <summary>
''' Hosts five settings panels stacked at one spot, with each button bringing one panel to the
''' front. Before showing the search and custom-button panels, it loads their controls from
''' MyConfig. When focus leaves the custom-button panel, its three URL boxes are written back to
''' MyConfig.
''' </summary>
Public Class ucWebSettings

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        UcBasicWebSettings1.BringToFront()
    End Sub

    Private Sub ucWebSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All five panels share position 136,8 so only the one brought to front shows; moving one
        ' alone leaves panels overlapping unevenly.
        UcBasicWebSettings1.Left = 136
        UcBasicWebSettings1.Top = 8
        UcSearchSettings1.Left = 136
        UcSearchSettings1.Top = 8
        UcMailSettings1.Left = 136
        UcMailSettings1.Top = 8
        UcWebRestrictions1.Left = 136
        UcWebRestrictions1.Top = 8
        UcCustomButtons1.Left = 136
        UcCustomButtons1.Top = 8

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The radio buttons mirror which search button is currently visible, so the panel opens
        ' showing the current choice.
        UcSearchSettings1.RadioButton1.Checked = MyConfig.btnSearch.Visible
        UcSearchSettings1.RadioButton2.Checked = MyConfig.btnSearchPlus.Visible

        UcSearchSettings1.BringToFront()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        UcMailSettings1.BringToFront()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        UcWebRestrictions1.BringToFront()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Picture boxes 1, 3 and 5 show the enabled or disabled image for custom buttons 1, 2 and
        ' 3.
        If MyConfig.btnCustom1.Visible Then
            UcCustomButtons1.PictureBox1.Image = My.Resources.MainResource.CustBut
        Else
            UcCustomButtons1.PictureBox1.Image = My.Resources.MainResource.NoCustBut
        End If

        If MyConfig.btnCustom2.Visible Then
            UcCustomButtons1.PictureBox3.Image = My.Resources.MainResource.CustBut
        Else
            UcCustomButtons1.PictureBox3.Image = My.Resources.MainResource.NoCustBut
        End If

        If MyConfig.btnCustom3.Visible Then
            UcCustomButtons1.PictureBox5.Image = My.Resources.MainResource.CustBut
        Else
            UcCustomButtons1.PictureBox5.Image = My.Resources.MainResource.NoCustBut
        End If

        UcCustomButtons1.BringToFront()
    End Sub

    Private Sub UcCustomButtons1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UcCustomButtons1.Validating
        ' Validating fires when focus leaves the panel, so all three URLs are copied even if
        ' unchanged, and the event is never cancelled.
        MyConfig.urlCustom1 = UcCustomButtons1.TextBox1.Text
        MyConfig.urlCustom2 = UcCustomButtons1.TextBox2.Text
        MyConfig.urlCustom3 = UcCustomButtons1.TextBox3.Text
    End Sub
End Class
