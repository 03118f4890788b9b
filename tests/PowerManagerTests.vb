Imports NUnit.Framework

''' <summary>
''' The tests share the settings file at sXml and the module-level MyWatchDog record in modGlobs.
''' MakeTodayTakesTodaysDay overwrites MyWatchDog, so the open test reloads it with GetSettings
''' before it checks any day.
''' </summary>
<TestFixture>
Public Class PowerManagerTests
    ''' <summary>
    ''' The form reads this file when it opens, and a confirmed Apply and Reboot rewrites it.
    ''' </summary>
    Private ReadOnly sXml As String = PowerManager.modGlobs.fGetApplicationDataPath("PowerManager") & "CDpmSV\PM.xml"
    ''' <summary>
    ''' Days in the order Week writes them; each name prefixes four elements: A for the shutdown
    ''' time, B for the type, C for the allowed flag and S for the start time.
    ''' </summary>
    Private ReadOnly sDays As String() = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}

    ''' <summary>A week as saveXMLSettings writes it: every day allowed, start 09:00, shutdown 17:00, type "s".</summary>
    Private Function Week() As String
        Dim s As String = "<CDpmSV><Hamachi></Hamachi>"
        For Each d As String In sDays
            ' For Monday this appends
            ' <MondayA>17:00</MondayA><MondayB>s</MondayB><MondayC>1</MondayC><MondayS>09:00</MondayS>;
            ' tests change one day by a string Replace on exactly these forms.
            s &= "<" & d & "A>17:00</" & d & "A><" & d & "B>s</" & d & "B><" & d & "C>1</" & d & "C><" & d & "S>09:00</" & d & "S>"
        Next
        Return s & "</CDpmSV>"
    End Function

    ''' <summary>Clicks Apply and Reboot and answers its question, and any message after it, with r; returns their captions.</summary>
    Private Function Apply(ByVal f As PowerManager.Form1, ByVal r As DialogResult) As List(Of String)
        Dim sSeen As New List(Of String)
        ' The timer keeps ticking while PerformClick is blocked in a modal dialog, because that
        ' dialog pumps messages; each tick answers whatever form is on top.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' The last open form is taken to be the dialog in front; when it is
                               ' f itself no dialog is up yet, so the tick waits for the next one.
                               Dim o As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If o Is f Then Return
                               sSeen.Add(o.Text)
                               ' Setting DialogResult closes the modal dialog and hands r to the
                               ' code that showed it; a later tick then finds any following
                               ' message and answers it the same way.
                               o.DialogResult = r
                           End Sub
        t.Start()
        ' Returns only after every dialog the click opened has closed, so the timer can be
        ' disposed at once.
        f.Button2.PerformClick()
        t.Dispose()
        Return sSeen
    End Function

    ''' <summary>
    ''' Descriptor calls from the C library, so that output written straight to the process's
    ''' standard error, below the .NET streams, can be caught.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    ''' <summary>Runs a with standard error (where the ExitWindowsEx stand-in writes) sent to a file; returns what was written.</summary>
    Private Function StdErr(ByVal a As Action) As String
        Dim sFile As String = IO.Path.GetTempFileName()
        ' A copy of the current descriptor 2, kept so standard error can be put back after a runs.
        Dim nSaved As Integer = dup(2)
        Using s As New IO.FileStream(sFile, IO.FileMode.Create)
            ' Points descriptor 2 at the temp file, so anything written to standard error while a
            ' runs lands there.
            dup2(s.SafeFileHandle.DangerousGetHandle().ToInt32(), 2)
            a()
            ' Restores standard error and closes the copy inside the Using, before the file stream
            ' itself is closed.
            dup2(nSaved, 2)
            close(nSaved)
        End Using
        ' Assigning to the function name sets the result and lets the next line still delete the
        ' file.
        StdErr = IO.File.ReadAllText(sFile)
        IO.File.Delete(sFile)
    End Function

    <Test>
    Public Sub OpenShowsTheWeekEditRedrawsAndApplyWritesIt()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sXml))
        ' Tuesday's type becomes r and Wednesday's allowed flag 0; the rest of the week stays as
        ' Week writes it.
        IO.File.WriteAllText(sXml, Week().Replace("<TuesdayB>s<", "<TuesdayB>r<").Replace("<WednesdayC>1<", "<WednesdayC>0<"))
        Using f As New PowerManager.Form1
            f.Show()
            Assert.That(f.SUT.Text, [Is].EqualTo("09:00"))
            Assert.That(f.MTB1.Text, [Is].EqualTo("17:00"))
            Assert.That({f.CheckBox2.Checked, f.CheckBox3.Checked, f.CheckBox8.Checked, f.CheckBox9.Checked}, [Is].EqualTo({True, False, False, True}))
            ' h is the width of one hour, with Panel1 spanning 24 hours: a width of 480 gives h =
            ' 20, so 09:00 to 17:00 puts Panel8 from 180 to 340.
            Dim h As Double = f.Panel1.Width / 24
            Assert.That({f.Panel8.Visible, f.Panel8.Left, f.Panel8.Right}, [Is].EqualTo({True, CInt(9 * h), CInt(17 * h)}))
            Assert.That({f.Panel9.Visible, f.Panel2.BackColor}, [Is].EqualTo({False, Color.LimeGreen}))
            Assert.That({f.Panel10.Visible, f.Panel3.BackColor}, [Is].EqualTo({False, Color.Red}))
            ' Editing the shutdown box redraws at once: 21:00 moves Panel8's right edge to 21 * h.
            f.MTB1.Text = "21:00"
            Assert.That(f.Panel8.Right, [Is].EqualTo(CInt(21 * h)))
            f.MTB1.Text = "2"
            f.CheckBox9.Checked = False
            f.CheckBox3.Checked = True
            Assert.That({f.Panel9.Visible, f.Panel10.Visible, f.Panel2.BackColor}, [Is].EqualTo({True, True, Color.Red}))
            Dim sBefore As String = IO.File.ReadAllText(sXml)
            ' Answering No to the confirmation must leave the file exactly as it was.
            Apply(f, DialogResult.No)
            Assert.That(IO.File.ReadAllText(sXml), [Is].EqualTo(sBefore))
            Assert.That(StdErr(Sub() Apply(f, DialogResult.Yes)), Does.Contain("EWX_REBOOT"))
            ' A save that fails (the folder is gone) says so and does not reboot.
            Dim sDir As String = IO.Path.GetDirectoryName(sXml), sSeen As List(Of String) = Nothing
            ' With the folder moved aside the save cannot succeed; the folder is moved back before
            ' any assertion can stop the test.
            IO.Directory.Move(sDir, sDir & "-aside")
            Dim sErr As String = StdErr(Sub() sSeen = Apply(f, DialogResult.Yes))
            IO.Directory.Move(sDir & "-aside", sDir)
            Assert.That(sErr, Does.Not.Contain("EWX_REBOOT"))
            ' Exactly two dialogs appear: the confirmation, then a message captioned Apply and
            ' Reboot that reports the failed save.
            Assert.That(sSeen, [Is].EqualTo({"Confirm Apply and Reboot", "Apply and Reboot"}))
        End Using
        ' Reads back the file that the successful Yes wrote.
        Assert.That(PowerManager.modGlobs.GetSettings(sXml), [Is].True)
        Dim m As PowerManager.modGlobs.DaySettings = PowerManager.modGlobs.MyWatchDog.Monday
        Assert.That({m.sShutDownTime, m.sStartUpTime}, [Is].EqualTo({"21:00", "09:00"}))
        Assert.That(PowerManager.modGlobs.MyWatchDog.Tuesday.sShutDownType, [Is].EqualTo("s"))
        ' Wednesday was written as 0 but reads back as 1, so the saved values are those the form
        ' showed when Apply ran.
        Assert.That(PowerManager.modGlobs.MyWatchDog.Wednesday.nAllowRun, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub TimesAndTypesConvert()
        ' HH:MM becomes hours as a Double: 07:30 gives 7 + 30 / 60 = 7.5.
        Assert.That(PowerManager.modGlobs.StringToTime("07:30"), [Is].EqualTo(7.5))
        ' A time without a two-digit hour gives 24, one past the last hour of the day.
        Assert.That(PowerManager.modGlobs.StringToTime("7:30"), [Is].EqualTo(24))
        ' Only a lower-case r counts as reset.
        Assert.That({PowerManager.modGlobs.CReset("r"), PowerManager.modGlobs.CReset("R")}, [Is].EqualTo({True, False}))
        ' The inverse of CReset: True gives r and False gives s.
        Assert.That({PowerManager.modGlobs.CBoolToString(True), PowerManager.modGlobs.CBoolToString(False)}, [Is].EqualTo({"r", "s"}))
    End Sub

    <Test>
    Public Sub MakeTodayTakesTodaysDay()
        With PowerManager.modGlobs.MyWatchDog
            ' Each day's shutdown field holds its own name, so the record MakeToday returns shows
            ' which day it chose.
            .Monday.sShutDownTime = "Monday" : .Tuesday.sShutDownTime = "Tuesday" : .Wednesday.sShutDownTime = "Wednesday"
            .Thursday.sShutDownTime = "Thursday" : .Friday.sShutDownTime = "Friday" : .Saturday.sShutDownTime = "Saturday" : .Sunday.sShutDownTime = "Sunday"
        End With
        ' DayOfWeek.ToString gives the English day name, the same text stored in the matching
        ' field above.
        Assert.That(PowerManager.modGlobs.MakeToday().sShutDownTime, [Is].EqualTo(Now.DayOfWeek.ToString()))
    End Sub

    <Test>
    Public Sub GetSettingsFailsOnAMissingElement()
        Dim sFile As String = IO.Path.GetTempFileName()
        ' Only SundayS is dropped; one missing element is enough for GetSettings to return False.
        IO.File.WriteAllText(sFile, Week().Replace("<SundayS>09:00</SundayS>", ""))
        Assert.That(PowerManager.modGlobs.GetSettings(sFile), [Is].False)
        IO.File.Delete(sFile)
    End Sub
End Class
