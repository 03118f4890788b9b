''' <summary>
''' Holds a weekly power schedule in the shared MyWatchDog structure, shows it on this form and lets
''' the user change it before saving and rebooting. On load the settings file is read into
''' MyWatchDog and PopulateForm copies each day's start time, shutdown time, run flag and shutdown
''' type into the controls. It then draws one bar per day. Every edit handler writes its control's
''' value straight back into MyWatchDog and calls PopulateForm again, so the bars always redraw from
''' the shared state. Nothing is written to disk until Button2 calls saveXMLSettings, which must
''' succeed before the reboot is requested.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Full path of the settings XML file, set once in Form1_Load and read by ReadData.
    ''' </summary>
    Dim sPath As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The subpath is appended with no separator, so this relies on fGetApplicationDataPath
        ' returning a path that already ends with one.
        sPath = fGetApplicationDataPath("PowerManager") & "CDpmSV\PM.xml"
        ' If the settings cannot be read, the controls keep their designer defaults and nothing
        ' from MyWatchDog is shown, though the edit handlers still write into it.
        If ReadData() = True Then PopulateForm()
    End Sub

    Private Function ReadData() As Boolean
        Dim bRsp As Boolean
        ' GetSettings fills MyWatchDog from the file and reports success; its result is passed
        ' straight back to Form1_Load.
        bRsp = GetSettings(sPath)
        If bRsp = True Then
            ' MyDay is refreshed only after a successful read and is left untouched on failure.
            MyDay = MakeToday()
        End If
        Return bRsp
    End Function

    ''' <summary>
    ''' Rebuilds the whole display from MyWatchDog on every call, so each handler can call it after
    ''' changing a single field. It always returns True.
    ''' </summary>
    Private Function PopulateForm() As Boolean
        ' Pixels per unit on a 0 to 24 scale across the day bar. For example, a Panel1 width of
        ' 240 gives 10, and the same factor positions all seven overlay panels.
        Dim sFactor As Double = Panel1.Width / 24

        ' Assigning control values here can raise the matching TextChanged and CheckedChanged
        ' handlers, which write the value back into MyWatchDog and call this method again. The
        ' values written must therefore survive that round trip unchanged.
        SUT.Text = MyWatchDog.Monday.sStartUpTime
        MTB1.Text = MyWatchDog.Monday.sShutDownTime
        MTB2.Text = MyWatchDog.Tuesday.sShutDownTime
        MTB3.Text = MyWatchDog.Wednesday.sShutDownTime
        MTB4.Text = MyWatchDog.Thursday.sShutDownTime
        MTB5.Text = MyWatchDog.Friday.sShutDownTime
        MTB6.Text = MyWatchDog.Saturday.sShutDownTime
        MTB7.Text = MyWatchDog.Sunday.sShutDownTime
        ' nAllowRun is an integer; any nonzero value checks the box, while the drawing below
        ' treats only exactly 1 as allowed.
        CheckBox1.Checked = MyWatchDog.Monday.nAllowRun
        CheckBox2.Checked = MyWatchDog.Tuesday.nAllowRun
        CheckBox3.Checked = MyWatchDog.Wednesday.nAllowRun
        CheckBox4.Checked = MyWatchDog.Thursday.nAllowRun
        CheckBox5.Checked = MyWatchDog.Friday.nAllowRun
        CheckBox6.Checked = MyWatchDog.Saturday.nAllowRun
        CheckBox7.Checked = MyWatchDog.Sunday.nAllowRun
        ' CReset turns the stored shutdown type into the checkbox state; CBoolToString in the
        ' CheckBox8 to CheckBox14 handlers converts it back.
        CheckBox8.Checked = CReset(MyWatchDog.Monday.sShutDownType)
        CheckBox9.Checked = CReset(MyWatchDog.Tuesday.sShutDownType)
        CheckBox10.Checked = CReset(MyWatchDog.Wednesday.sShutDownType)
        CheckBox11.Checked = CReset(MyWatchDog.Thursday.sShutDownType)
        CheckBox12.Checked = CReset(MyWatchDog.Friday.sShutDownType)
        CheckBox13.Checked = CReset(MyWatchDog.Saturday.sShutDownType)
        CheckBox14.Checked = CReset(MyWatchDog.Sunday.sShutDownType)

        ' Every day bar is reset to red first, so a day only ends up green if its branch below
        ' sets it again on this pass.
        Panel1.BackColor = System.Drawing.Color.Red
        Panel2.BackColor = System.Drawing.Color.Red
        Panel3.BackColor = System.Drawing.Color.Red
        Panel4.BackColor = System.Drawing.Color.Red
        Panel5.BackColor = System.Drawing.Color.Red
        Panel6.BackColor = System.Drawing.Color.Red
        Panel7.BackColor = System.Drawing.Color.Red

        ' Three cases per day: not allowed leaves the bar red and hides the overlay; allowed with
        ' type "s" keeps the bar red and shows the overlay over the run window; allowed with any
        ' other type turns the whole bar green. The comparison with "s" is exact and case
        ' sensitive.
        If MyWatchDog.Monday.nAllowRun = 1 Then
            If MyWatchDog.Monday.sShutDownType = "s" Then
                Panel8.Visible = True
                ' The overlay spans from start time to shutdown time. With a factor of 10, a start
                ' of 8.5 and a shutdown of 17, Left becomes 85 and Width becomes 170 - 85 = 85.
                Panel8.Left = StringToTime(MyWatchDog.Monday.sStartUpTime) * sFactor
                Panel8.Width = StringToTime(MyWatchDog.Monday.sShutDownTime) * sFactor - Panel8.Left
            Else
                Panel1.BackColor = System.Drawing.Color.LimeGreen
                Panel8.Visible = False
            End If
        Else
            Panel8.Visible = False
        End If
        If MyWatchDog.Tuesday.nAllowRun = 1 Then
            If MyWatchDog.Tuesday.sShutDownType = "s" Then

                Panel9.Visible = True
                Panel9.Left = StringToTime(MyWatchDog.Tuesday.sStartUpTime) * sFactor
                Panel9.Width = StringToTime(MyWatchDog.Tuesday.sShutDownTime) * sFactor - Panel9.Left
            Else
                Panel2.BackColor = System.Drawing.Color.LimeGreen
                Panel9.Visible = False
            End If
        Else
            Panel9.Visible = False
        End If
        If MyWatchDog.Wednesday.nAllowRun = 1 Then
            If MyWatchDog.Wednesday.sShutDownType = "s" Then

                Panel10.Visible = True
                Panel10.Left = StringToTime(MyWatchDog.Wednesday.sStartUpTime) * sFactor
                Panel10.Width = StringToTime(MyWatchDog.Wednesday.sShutDownTime) * sFactor - Panel10.Left
            Else
                Panel3.BackColor = System.Drawing.Color.LimeGreen
                Panel10.Visible = False
            End If
        Else
            Panel10.Visible = False
        End If
        If MyWatchDog.Thursday.nAllowRun = 1 Then
            If MyWatchDog.Thursday.sShutDownType = "s" Then

                Panel11.Visible = True
                Panel11.Left = StringToTime(MyWatchDog.Thursday.sStartUpTime) * sFactor
                Panel11.Width = StringToTime(MyWatchDog.Thursday.sShutDownTime) * sFactor - Panel11.Left
            Else
                Panel4.BackColor = System.Drawing.Color.LimeGreen
                Panel11.Visible = False
            End If
        Else
            Panel11.Visible = False
        End If
        If MyWatchDog.Friday.nAllowRun = 1 Then
            If MyWatchDog.Friday.sShutDownType = "s" Then

                Panel12.Visible = True
                Panel12.Left = StringToTime(MyWatchDog.Friday.sStartUpTime) * sFactor
                Panel12.Width = StringToTime(MyWatchDog.Friday.sShutDownTime) * sFactor - Panel12.Left
            Else
                Panel5.BackColor = System.Drawing.Color.LimeGreen
                Panel12.Visible = False
            End If
        Else
            Panel12.Visible = False
        End If
        If MyWatchDog.Saturday.nAllowRun = 1 Then
            If MyWatchDog.Saturday.sShutDownType = "s" Then

                Panel13.Visible = True
                Panel13.Left = StringToTime(MyWatchDog.Saturday.sStartUpTime) * sFactor
                Panel13.Width = StringToTime(MyWatchDog.Saturday.sShutDownTime) * sFactor - Panel13.Left
            Else
                Panel6.BackColor = System.Drawing.Color.LimeGreen
                Panel13.Visible = False
            End If
        Else
            Panel13.Visible = False
        End If
        If MyWatchDog.Sunday.nAllowRun = 1 Then
            If MyWatchDog.Sunday.sShutDownType = "s" Then

                Panel14.Visible = True
                Panel14.Left = StringToTime(MyWatchDog.Sunday.sStartUpTime) * sFactor
                Panel14.Width = StringToTime(MyWatchDog.Sunday.sShutDownTime) * sFactor - Panel14.Left
            Else
                Panel7.BackColor = System.Drawing.Color.LimeGreen
                Panel14.Visible = False
            End If
        Else
            Panel14.Visible = False
        End If
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exits without calling saveXMLSettings, so edits made since loading are not written by
        ' this path.
        Application.Exit()
    End Sub

    Private Sub SUT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUT.TextChanged
        ' Text for which StringToTime returns 24 is ignored, and MyWatchDog keeps its previous
        ' start time.
        If StringToTime(SUT.Text) = 24 Then Exit Sub
        ' The one start-time box feeds every day, so loading per-day start times that differ is
        ' collapsed to this value whenever this handler runs.
        MyWatchDog.Monday.sStartUpTime = SUT.Text
        MyWatchDog.Tuesday.sStartUpTime = SUT.Text
        MyWatchDog.Wednesday.sStartUpTime = SUT.Text
        MyWatchDog.Thursday.sStartUpTime = SUT.Text
        MyWatchDog.Friday.sStartUpTime = SUT.Text
        MyWatchDog.Saturday.sStartUpTime = SUT.Text
        MyWatchDog.Sunday.sStartUpTime = SUT.Text
        PopulateForm()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The result must be exactly 1 for PopulateForm to treat the day as allowed, and this
        ' multiplication is what produces that value.
        MyWatchDog.Monday.nAllowRun = CheckBox1.Checked * -1 ' allowes for true boolean values to be tranlated into: +1 as an integer
        PopulateForm()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        MyWatchDog.Tuesday.nAllowRun = CheckBox2.Checked * -1
        PopulateForm()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        MyWatchDog.Wednesday.nAllowRun = CheckBox3.Checked * -1
        PopulateForm()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        MyWatchDog.Thursday.nAllowRun = CheckBox4.Checked * -1
        PopulateForm()
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        MyWatchDog.Friday.nAllowRun = CheckBox5.Checked * -1
        PopulateForm()
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        MyWatchDog.Saturday.nAllowRun = CheckBox6.Checked * -1
        PopulateForm()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        MyWatchDog.Sunday.nAllowRun = CheckBox7.Checked * -1
        PopulateForm()
    End Sub

    Private Sub MTB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB1.TextChanged
        ' Each of MTB1 to MTB7 updates only its own day's shutdown time, using the same rule of
        ' ignoring a result of 24 as the start-time box.
        If StringToTime(MTB1.Text) = 24 Then Exit Sub
        MyWatchDog.Monday.sShutDownTime = MTB1.Text
        PopulateForm()
    End Sub

    Private Sub MTB2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB2.TextChanged
        If StringToTime(MTB2.Text) = 24 Then Exit Sub
        MyWatchDog.Tuesday.sShutDownTime = MTB2.Text
        PopulateForm()
    End Sub

    Private Sub MTB3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB3.TextChanged
        If StringToTime(MTB3.Text) = 24 Then Exit Sub
        MyWatchDog.Wednesday.sShutDownTime = MTB3.Text
        PopulateForm()
    End Sub

    Private Sub MTB4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB4.TextChanged
        If StringToTime(MTB4.Text) = 24 Then Exit Sub
        MyWatchDog.Thursday.sShutDownTime = MTB4.Text
        PopulateForm()
    End Sub

    Private Sub MTB5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB5.TextChanged
        If StringToTime(MTB5.Text) = 24 Then Exit Sub
        MyWatchDog.Friday.sShutDownTime = MTB5.Text
        PopulateForm()
    End Sub

    Private Sub MTB6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB6.TextChanged
        If StringToTime(MTB6.Text) = 24 Then Exit Sub
        MyWatchDog.Saturday.sShutDownTime = MTB6.Text
        PopulateForm()
    End Sub

    Private Sub MTB7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTB7.TextChanged
        If StringToTime(MTB7.Text) = 24 Then Exit Sub
        MyWatchDog.Sunday.sShutDownTime = MTB7.Text
        PopulateForm()
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        ' Whatever CBoolToString stores must be what CReset maps back to the same checkbox state,
        ' or the re-entrant calls from PopulateForm would flip the box.
        MyWatchDog.Monday.sShutDownType = CBoolToString(CheckBox8.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        MyWatchDog.Tuesday.sShutDownType = CBoolToString(CheckBox9.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        MyWatchDog.Wednesday.sShutDownType = CBoolToString(CheckBox10.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        MyWatchDog.Thursday.sShutDownType = CBoolToString(CheckBox11.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        MyWatchDog.Friday.sShutDownType = CBoolToString(CheckBox12.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        MyWatchDog.Saturday.sShutDownType = CBoolToString(CheckBox13.Checked)
        PopulateForm()
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        MyWatchDog.Sunday.sShutDownType = CBoolToString(CheckBox14.Checked)
        PopulateForm()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim bRsp As Boolean

        ' Only Yes continues. The settings are saved before the reboot starts, because the reboot
        ' ends this process; a failed save says so and does not reboot.
        If MsgBox("Are you ready to save your settings and reboot the PC?", vbQuestion + vbYesNo, "Confirm Apply and Reboot") = MsgBoxResult.No Then Exit Sub
        ' saveXMLSettings takes no arguments, so it works from the shared state rather than from
        ' sPath in this form.
        bRsp = saveXMLSettings()
        If bRsp = False Then
            MsgBox("Unable to save your settings, so the PC was not rebooted.", vbCritical, "Apply and Reboot")
            Exit Sub
        End If
        ' Reached only after a successful save; RebootPC is the last step and nothing follows it
        ' here.
        Dim o As PFdotNet = New PFdotNet
        o.RebootPC()
    End Sub
End Class
