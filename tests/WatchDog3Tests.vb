Imports NUnit.Framework
Imports WatchDog3

''' <summary>Drives Form1 as the program does; the watched program is a command that touches a marker file.</summary>
<TestFixture>
Public Class WatchDog3Tests
    ''' <summary>
    ''' Activity log in user app data. SetUp deletes it so each test reads only its own entries.
    ''' </summary>
    Private ReadOnly sLog As String = IO.Path.Combine(Application.UserAppDataPath, "Activity.log")
    Private sMarker As String
    Private f As Form1

    <SetUp>
    Public Sub SetUp()
        sMarker = IO.Path.Combine(IO.Path.GetTempPath(), "watchdog3-" & Guid.NewGuid().ToString("N"))
        ' With the settings file gone, a form built without Start finds no settings.
        IO.File.Delete(IO.Path.Combine(Application.UserAppDataPath, "WatchDog3.xml"))
        IO.File.Delete(sLog)
        ' Every test starts in the "running" state;
        ' AppStateTextsMapToTrayStatesAndServiceStopsTheWatch changes it.
        SetAppState("running")
    End Sub

    <TearDown>
    Public Sub TearDown()
        IO.File.Delete(sMarker)
        ' Tests that never created a form have nothing to close.
        If f Is Nothing Then Return
        ' Hidden first, so the X events of its leaving window reach it while it is alive.
        f.Hide()
        Application.DoEvents()
        ' The flag is set only for this close, which keeps the form's own closing path out of the
        ' tests.
        bAllowClose = True
        f.Close()
        f = Nothing
    End Sub

    Private Sub SetAppState(ByVal sState As String)
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Selvalor\WatchDog3").SetValue("AppState", sState)
    End Sub

    Private Function Start(ByVal sPath As String, Optional ByVal sUser As String = "admin", Optional ByVal sPass As String = "asecret") As Form1
        MyWatchDog.sApplicationPath = sPath
        MyWatchDog.sUsername = sUser
        MyWatchDog.sPassword = sPass
        ' Settings are written before the form is created, so it starts with them.
        saveXMLSettings()
        Return Show(New Form1)
    End Function

    ''' <summary>Shows the form and handles the X events its new window brings while it is alive.</summary>
    Private Function Show(ByVal oForm As Form1) As Form1
        oForm.Show()
        ' DoEvents handles the messages the new window generates before the test goes on.
        Application.DoEvents()
        Return oForm
    End Function

    Private Sub Fire(ByVal sName As String, ParamArray oArgs() As Object)
        ' Invokes a private instance method by name through reflection. Tests pass Nothing
        ' arguments as if an event had fired.
        GetType(Form1).GetMethod(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, oArgs)
    End Sub

    Private Function TimerOn() As Boolean
        ' Reads the private aTimer field, a System.Timers.Timer. Its Enabled flag tells whether
        ' watching is on.
        Return CType(GetType(Form1).GetField("aTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Timers.Timer).Enabled
    End Function

    Private Sub WaitFor(ByVal sFile As String)
        Dim n As Integer = 0
        ' Polls for up to 50 times 100 ms, about 5 s.
        While Not IO.File.Exists(sFile) AndAlso n < 50
            Threading.Thread.Sleep(100)
            n += 1
        End While
    End Sub

    ''' <summary>Double-clicks the tray icon and answers the log-in dialog once it is open.</summary>
    Private Sub LogIn(ByVal sUser As String, ByVal sPass As String, Optional ByVal bCancel As Boolean = False)
        ' A Windows Forms timer ticks on the UI thread inside the dialog's modal loop, so it can
        ' fill in the dialog while Fire is blocked.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each lf As LoginForm1 In Application.OpenForms.OfType(Of LoginForm1)().Where(Function(o) o.Visible).ToList()
                                   ' Stopped before answering, so the dialog is answered only
                                   ' once.
                                   t.Stop()
                                   lf.UsernameTextBox.Text = sUser
                                   lf.PasswordTextBox.Text = sPass
                                   If bCancel Then lf.Cancel.PerformClick() Else lf.OK.PerformClick()
                               Next
                           End Sub
        t.Start()
        Fire("NotifyIcon1_MouseDoubleClick", Nothing, Nothing)
        t.Dispose()
    End Sub

    <Test>
    Public Sub StartLaunchesTheProgramLogsItAndRuns()
        ' The watched "program" is a command line that creates the marker.
        f = Start("touch " & sMarker)
        WaitFor(sMarker)
        Assert.That(IO.File.Exists(sMarker), [Is].True)
        Assert.That(IO.File.ReadAllText(sLog), Does.Contain("Started touch " & sMarker & " PID:"))
        ' Plain tray text marks the running state; the suffixes ERROR, PAUSED and SERVICE MODE
        ' mark the others.
        Assert.That(f.NotifyIcon1.Text, [Is].EqualTo("Watch Dog 3.1"))
        Assert.That(TimerOn(), [Is].True)
    End Sub

    <Test>
    Public Sub StartWithNoSettingsOrABadPathShowsTheErrorAndStartsNothing()
        f = Show(New Form1)
        Assert.That(loadXMLSettings(), [Is].False)
        ' Defaults apply when no file exists: path "none" and the default credentials.
        Assert.That({MyWatchDog.sApplicationPath, MyWatchDog.sUsername, MyWatchDog.sPassword}, [Is].EqualTo({"none", "admin", "asecret"}))
        Assert.That(f.NotifyIcon1.Text, [Is].EqualTo("Watch Dog 3.1 ERROR"))
        ' TearDown is called mid-test to close the first form before a second one is started.
        TearDown()
        f = Start("/nonexistent/surf")
        Assert.That(f.NotifyIcon1.Text, [Is].EqualTo("Watch Dog 3.1 ERROR"))
        Assert.That(TimerOn(), [Is].False)
        ' A bad path starts nothing and writes no log.
        Assert.That(IO.File.Exists(sLog), [Is].False)
    End Sub

    <Test>
    Public Sub WatchTickLeavesAnAnsweringWindowAndRelaunchesWhenItIsGone()
        f = Start("touch " & sMarker)
        WaitFor(sMarker)
        IO.File.Delete(sMarker)
        ' A window titled like the watched program makes the tick find it answering, so no restart
        ' happens.
        Using oSurf As New Form With {.Text = "Simple Surf"}
            oSurf.Show()
            Application.DoEvents()
            Fire("OnTimedEventA", Nothing, Nothing)
        End Using
        ' The test window is disposed by now, so the next tick finds no window and relaunches.
        Application.DoEvents()
        Assert.That(IO.File.ReadAllText(sLog), Does.Not.Contain("not found"))
        Fire("OnTimedEventA", Nothing, Nothing)
        WaitFor(sMarker)
        Assert.That(IO.File.Exists(sMarker), [Is].True)
        Assert.That(IO.File.ReadAllText(sLog), Does.Contain("Monitored application window not found. Restarting..."))
        ' A path that no longer runs (the marker is a plain file) logs the failure and stops in the error state.
        MyWatchDog.sApplicationPath = sMarker
        Fire("OnTimedEventA", Nothing, Nothing)
        Application.DoEvents()
        Assert.That(IO.File.ReadAllText(sLog), Does.Contain("Monitored application could not be restarted: "))
        ' After a failed restart the tray shows ERROR and the watch timer stops.
        Assert.That({f.NotifyIcon1.Text, TimerOn()}, [Is].EqualTo({"Watch Dog 3.1 ERROR", False}))
    End Sub

    <Test>
    Public Sub WatchTickEndsAWindowThatStopsAnsweringAndRelaunches()
        f = Start("touch " & sMarker)
        WaitFor(sMarker)
        IO.File.Delete(sMarker)
        Using oSurf As Process = Process.Start("xmessage", "-title ""Simple Surf"" hung")
            ' FindWindow is a private static member, called through reflection with an empty class
            ' name. The loop waits up to 5 s for the external window to appear.
            Dim oFind As Reflection.MethodInfo = GetType(Form1).GetMethod("FindWindow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            Dim n As Integer = 0
            While oFind.Invoke(Nothing, {"", "Simple Surf"}) = IntPtr.Zero AndAlso n < 50
                Threading.Thread.Sleep(100)
                n += 1
            End While
            ' SIGSTOP freezes the process, so its window stops answering messages while it still
            ' exists.
            Process.Start("kill", "-STOP " & oSurf.Id).WaitForExit()
            ' Three probes without an answer end the program.
            For i As Integer = 1 To 3
                Fire("OnTimedEventA", Nothing, Nothing)
            Next
            Dim bEnded As Boolean = oSurf.WaitForExit(5000)
            ' The process is killed if it outlived the wait, so no frozen process is left behind.
            If Not bEnded Then oSurf.Kill()
            Assert.That(bEnded, [Is].True)
        End Using
        WaitFor(sMarker)
        Assert.That(IO.File.Exists(sMarker), [Is].True)
        Assert.That(IO.File.ReadAllText(sLog), Does.Contain("Monitored application message time out. Restarting..."))
    End Sub

    <Test>
    Public Sub LogInShowsTheSettingsOnlyForTheStoredCredentials()
        f = Start("touch " & sMarker, "keeper", "Kennel12345678")
        LogIn("keeper", "wrong")
        ' A wrong password or Cancel keeps the form hidden with Opacity 0. Only the stored pair
        ' shows it, pauses the watch and stops the timer.
        Assert.That(f.Opacity, [Is].EqualTo(0))
        LogIn("keeper", "Kennel12345678", True)
        Assert.That(f.Opacity, [Is].EqualTo(0))
        LogIn("keeper", "Kennel12345678")
        Assert.That(f.Opacity, [Is].EqualTo(1))
        Assert.That(f.NotifyIcon1.Text, [Is].EqualTo("Watch Dog 3.1 PAUSED"))
        Assert.That(TimerOn(), [Is].False)
        ' Non-default credentials hide the user and password warnings, while the third panel is
        ' shown.
        Assert.That({f.pnlWarnUser.Visible, f.pnlWarnPass.Visible, f.pnlWarningSS.Visible}, [Is].EqualTo({False, False, True}))
    End Sub

    <Test>
    Public Sub DefaultCredentialWarningsSaveAndRestartInServiceMode()
        f = Start("touch " & sMarker)
        WaitFor(sMarker)
        IO.File.Delete(sMarker)
        LogIn("admin", "asecret")
        ' The default credentials show both warnings, and typing other values hides them.
        Assert.That({f.pnlWarnUser.Visible, f.pnlWarnPass.Visible}, [Is].EqualTo({True, True}))
        f.txtboxUser.Text = "keeper"
        f.txtboxPass.Text = "Kennel<&12345"
        Assert.That({f.pnlWarnUser.Visible, f.pnlWarnPass.Visible}, [Is].EqualTo({False, False}))
        f.btnSave.PerformClick()
        Assert.That(f.btnSave.Visible, [Is].False)
        Assert.That(loadXMLSettings(), [Is].True)
        ' The characters "<" and "&" in the password must round-trip through the XML file.
        Assert.That({MyWatchDog.sApplicationPath, MyWatchDog.sUsername, MyWatchDog.sPassword}, [Is].EqualTo({"touch " & sMarker, "keeper", "Kennel<&12345"}))
        ' In "service" state, Restart relaunches the program, hides the form and turns the watch
        ' back on.
        SetAppState("service")
        f.btnRestart.PerformClick()
        WaitFor(sMarker)
        Assert.That(IO.File.Exists(sMarker), [Is].True)
        Assert.That({f.Opacity, TimerOn()}, [Is].EqualTo({0, True}))
    End Sub

    <Test>
    Public Sub PasswordStrengthScores()
        f = Start("/nonexistent/surf")
        For Each oCase In {Tuple.Create("", 0), Tuple.Create("Short1", 5), Tuple.Create("abcdefghijkl", 40), Tuple.Create("ABCDEFGHIJK1", 70),
                           Tuple.Create("!!!!!!!!!!!!", 70), Tuple.Create("Kennel12345678", 100)}
            ' Setting "x" first guarantees that each case changes Text and raises TextChanged,
            ' even when a case repeats the current value.
            f.txtboxPass.Text = "x"
            f.txtboxPass.Text = oCase.Item1
            ' Expected scores: empty gives 0, "Short1" 5, 12 lowercase letters 40, 12 capitals
            ' with a digit 70, 12 symbols 70, and 14 mixed letters and digits 100.
            Assert.That(f.ProgressBar1.Value, [Is].EqualTo(oCase.Item2), oCase.Item1)
        Next
    End Sub

    <Test>
    Public Sub AppStateTextsMapToTrayStatesAndServiceStopsTheWatch()
        f = Start("touch " & sMarker)
        ' With the key deleted, InvokeMethod recreates it and reports running.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Selvalor\WatchDog3")
        f.InvokeMethod()
        Assert.That(f.NotifyIcon1.Text, [Is].EqualTo("Watch Dog 3.1"))
        Assert.That(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\WatchDog3"), [Is].Not.Null)
        For Each oCase In {Tuple.Create("restarting", "Watch Dog 3.1 SERVICE MODE"), Tuple.Create("service", "Watch Dog 3.1 ERROR"),
                           Tuple.Create("shutdown", "Watch Dog 3.1 ERROR"), Tuple.Create("Running", "Watch Dog 3.1")}
            SetAppState(oCase.Item1)
            f.InvokeMethod()
            Assert.That(f.NotifyIcon1.Text, [Is].EqualTo(oCase.Item2), oCase.Item1)
        Next
        SetAppState("shutdown")
        Fire("OnTimedEventA", Nothing, Nothing)
        ' A tick in "shutdown" leaves the timer on, while a tick in "service" turns it off.
        Assert.That(TimerOn(), [Is].True)
        SetAppState("service")
        Fire("OnTimedEventA", Nothing, Nothing)
        Assert.That(TimerOn(), [Is].False)
    End Sub
End Class
