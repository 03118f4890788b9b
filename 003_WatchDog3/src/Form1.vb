' Keeps one monitored program alive from a tray icon. At load it reads settings, launches the
' program at the stored path and starts a five-second timer. Each tick reads an AppState value
' from the current user's registry. In the running state it finds the program's window by title
' and pings it. After three failed pings in a row it kills and relaunches the program, or it
' relaunches at once when the window is gone. The settings form is hidden rather than closed, is
' reached only through a login check, and pauses the timer while shown. The shared tsStatus field
' feeds TrayState, which sets the tray and form icon and text.
Imports System
Imports System.Timers
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.String
Imports System.Convert
Public Class Form1

    ''' <summary>
    ''' Both strings are marshalled by reference as VB strings; the returned handle is zero when no
    ''' top-level window matches.
    ''' </summary>
    <DllImport("user32", EntryPoint:="FindWindow", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function FindWindow( _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef _
       lpClassName As String _
      , <MarshalAs(UnmanagedType.VBByRefStr)> ByRef _
       lpWindowName As String) As IntPtr

    End Function
    ''' <summary>
    ''' The timer reads only this function's return value, which is zero when the message fails or
    ''' times out.
    ''' </summary>
    <DllImport("user32", EntryPoint:="SendMessageTimeoutA", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessageTimeout( _
          ByVal hWnd As IntPtr _
        , ByVal msg As Integer _
        , ByVal wParam As Integer _
        , ByVal lParam As Integer _
        , ByVal fuFlags As Integer _
        , ByVal uTimeout As Integer _
        , ByVal pdwResult As Integer) As Integer

    End Function
    ''' <summary>
    ''' The process id comes back through lpdwProcessId; the returned thread id is not used by the
    ''' caller.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetWindowThreadProcessId", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function GetWindowThreadProcessId( _
          ByVal hWnd As Integer _
        , ByRef lpdwProcessId As IntPtr) As Integer

    End Function
    <DllImport("user32", EntryPoint:="GetWindowTextA", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function GetWindowText( _
          ByVal hWnd As IntPtr _
        , <MarshalAs(UnmanagedType.TBStr)> ByRef lpString As String _
        , ByVal cch As Integer) As Integer

    End Function
    <DllImport("user32", EntryPoint:="GetWindowTextLengthA", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function GetWindowTextLength( _
          ByVal hWnd As IntPtr) As Integer

    End Function


    ''' <summary>
    ''' The process handle is returned as an Integer and widened to IntPtr by the caller; it is zero
    ''' when the process cannot be opened.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="OpenProcess", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function OpenProcess( _
          ByVal dwDesiredAccess As Integer _
        , ByVal bInheritHandle As Integer _
        , ByVal dwProcessId As IntPtr) As Integer

    End Function
    ''' <summary>
    ''' The second argument is the exit code that the killed process reports.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="TerminateProcess", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function TerminateProcess( _
          ByVal hProcess As IntPtr _
        , ByVal uExitCode As Integer) As Integer

    End Function
    <DllImport("kernel32", EntryPoint:="CloseHandle", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function CloseHandle( _
          ByVal hObject As IntPtr) As Integer

    End Function


    <DllImport("shell32.dll", EntryPoint:="ShellExecuteA", ExactSpelling:=True, SetLastError:=True, CharSet:=CharSet.Ansi)> _
    Private Shared Function ShellExecute(ByVal hwnd As Long, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpOperation As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpFile As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpParameters As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpDirectory As String, ByVal nShowCmd As Long) As Long
    End Function
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread, so the tick handler reaches the
    ''' form through BeginInvoke. A non-null value also marks that Form1_Load has already run.
    ''' </summary>
    Private aTimer As System.Timers.Timer

    ''' <summary>
    ''' These flags are summed into fuFlags: 1 + 2 = 3 blocks the calling thread and returns at once
    ''' if the target is judged hung.
    ''' </summary>
    Private Const SMTO_BLOCK As Integer = 1
    Private Const SMTO_ABORTIFHUNG As Integer = 2
    Private Const SMTO_NOTIMEOUTIFNOTHUNG As Integer = 8
    ''' <summary>
    ''' WM_NULL does nothing in the receiver, so a reply only proves that its message loop is
    ''' pumping.
    ''' </summary>
    Private Const WM_NULL As Integer = 0
    ''' <summary>
    ''' Passed to TerminateProcess as the exit code, so the killed program exits with code 16.
    ''' </summary>
    Private Const WM_CLOSE As Integer = &H10
    Private Const PROCESS_ALL_ACCESS As Integer = &H1F0FFF

    ''' <summary>
    ''' Counts consecutive ticks whose ping got no reply. Any reply, relaunch or missing window
    ''' resets it to 0, and the third miss in a row triggers a kill.
    ''' </summary>
    Private nDeadCounter As Integer = 0

    ''' <summary>
    ''' Parameterless shape used to queue work onto the UI thread with BeginInvoke.
    ''' </summary>
    Public Delegate Sub InvokeDelegate()

    ''' <summary>
    ''' Unless bAllowClose is set, closing is cancelled and the form only hides. A Windows shutdown
    ''' sets the flag itself so the session can end. Stopping the timer and disposing the tray icon
    ''' keeps ticks from running against a closing form.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If bAllowClose = False Then
            If e.CloseReason = CloseReason.WindowsShutDown Then
                ' allow system shutdown
                bAllowClose = True
                aTimer.Stop()
                NotifyIcon1.Dispose()
            Else
                ' we're closing, so minimise to tray

                ' cancel the form from closing
                e.Cancel = True
                ' hide the form
                HideToTray()
                ' When bPaused is set, leaving the settings redraws the current tray state,
                ' resumes monitoring and clears the flag.
                If bPaused Then
                    TrayState(tsStatus)
                    aTimer.Start()
                    bPaused = False
                End If
            End If
        Else
            'allow application to close
            aTimer.Stop()
            NotifyIcon1.Dispose()
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono raises Load again whenever ShowInTaskbar rebuilds the window: the start runs once.
        If aTimer IsNot Nothing Then Exit Sub
        ' Hiding first keeps the window from appearing while settings load and the program starts.
        HideToTray()
        Dim bLoadSettings As Boolean = loadXMLSettings()


        ' The huge first interval is replaced below. The timer only starts after a successful
        ' launch, so a failed start leaves monitoring off.
        aTimer = New System.Timers.Timer(Int32.MaxValue)
        ' Hook up the Elapsed event for the timer

        AddHandler aTimer.Elapsed, AddressOf OnTimedEventA

        ' Set the Interval to 5 seconds.
        aTimer.Interval = 5000
        If bLoadSettings Then

            tsStatus = modGlobs.TrayState.Running
            Try
                ' Shell returns the new process id and throws when the path cannot be run, which
                ' leaves the Warning state with the timer stopped.
                Dim processID As System.IntPtr = Shell(MyWatchDog.sApplicationPath, AppWinStyle.NormalFocus)
                Dim bOK As Boolean = fActivityLog("Started " & MyWatchDog.sApplicationPath & " PID:" & processID.ToString)
                aTimer.Enabled = True
            Catch ex As Exception
                tsStatus = modGlobs.TrayState.Warning
            End Try
        Else
            tsStatus = modGlobs.TrayState.Warning
        End If
        ' These assignments raise the TextChanged handlers, which show btnSave, so the button is
        ' hidden again afterwards.
        txtboxSimpleSurf.Text = MyWatchDog.sApplicationPath
        txtboxUser.Text = MyWatchDog.sUsername
        txtboxPass.Text = MyWatchDog.sPassword
        btnSave.Visible = False
        TrayState(tsStatus)
    End Sub

    'tray mouse clicks (only doubleclick added)

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Dim bOK As Boolean

        ' The dialog's answer is read from LogInAttempt, not from its text boxes; any result other
        ' than Cancel is checked against the stored credentials.
        Dim lf As New LoginForm1
        lf.UsernameTextBox.Text = ""
        lf.PasswordTextBox.Text = ""
        Dim dr As System.Windows.Forms.DialogResult = lf.ShowDialog(Me)


        bOK = False
        If dr = Windows.Forms.DialogResult.Cancel Then
            HideToTray()
            lf.Dispose()
        ElseIf LogInAttempt.sUsername = MyWatchDog.sUsername And LogInAttempt.sPassword = MyWatchDog.sPassword Then
            'username and pass ok lets show settings
            aTimer.Stop()
            If tsStatus <> modGlobs.TrayState.Warning Then
                TrayState(modGlobs.TrayState.Paused)
            End If
            ' The marker "none" or a path to a missing file both flag the program path as
            ' unusable.
            If MyWatchDog.sApplicationPath = "none" Or My.Computer.FileSystem.FileExists(MyWatchDog.sApplicationPath) = False Then
                pnlWarningSS.Visible = True
            Else
                pnlWarningSS.Visible = False
            End If
            ' The warning panels show while the stored username or password still equals the
            ' literal checked here.
            pnlWarnUser.Visible = (MyWatchDog.sUsername = "admin")

            pnlWarnPass.Visible = (MyWatchDog.sPassword = "asecret")

            HideToTray(False)

            lf.Dispose()
        Else
            ' username and/or pass incorrect
            HideToTray()
            lf.Dispose()
        End If


    End Sub

    'tray icon functions

    Private Function TrayState(ByVal MyState As modGlobs.TrayState) As Boolean
        ' These defaults apply if MyState matches none of the cases.
        Dim myStatus As String = "WatchDog3"
        Dim myIcon As Icon = My.Resources.Resource1.tray_running
        Select Case MyState
            Case Is = modGlobs.TrayState.Running
                myStatus = "Watch Dog 3.1"
                myIcon = My.Resources.Resource1.tray_running
            Case Is = modGlobs.TrayState.Paused
                myStatus = "Watch Dog 3.1 PAUSED"
                myIcon = My.Resources.Resource1.tray_paused
            Case Is = modGlobs.TrayState.Service
                myStatus = "Watch Dog 3.1 SERVICE MODE"
                myIcon = My.Resources.Resource1.tray_service
            Case Is = modGlobs.TrayState.Warning
                myStatus = "Watch Dog 3.1 ERROR"
                myIcon = My.Resources.Resource1.tray_error
        End Select
        ' Recording the state lets HideToTray redraw the same state later. The function returns
        ' True on every path.
        tsStatus = MyState
        NotifyIcon1.Text = myStatus
        NotifyIcon1.Icon = myIcon
        Me.Text = myStatus
        Me.Icon = myIcon

        Return True
    End Function

    Private Function HideToTray(Optional ByVal bHide As Boolean = True) As Boolean
        ' Refreshes the icon and text from tsStatus before showing or hiding.
        TrayState(tsStatus)
        Select Case bHide
            Case Is = False 'show form
                btnSave.Visible = False
                Me.Opacity = 1
                Me.ShowInTaskbar = True
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                ' Centres a 640 by 480 area: a 1920 by 1040 working area gives Top 280 and Left
                ' 640.
                Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - 240)
                Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - 320)

            Case Is = True 'hide form
                ' The window is hidden by making it fully transparent and removing its taskbar
                ' button; it is not closed.
                Me.Opacity = 0
                Me.ShowInTaskbar = False
        End Select
    End Function

    Private Sub OnTimedEventA(ByVal source As Object, ByVal e As ElapsedEventArgs)

        ' Query the state of the application (running,quit or service)
        Dim bOK As Boolean
        Select Case QueryAppState()
            Case Is = AppStatus.Running
                Try
                    ' Queues InvokeMethod on the UI thread to refresh the tray. Any exception from
                    ' queuing, such as when no window handle exists yet, is ignored so the health
                    ' check still runs.
                    Me.BeginInvoke(New InvokeDelegate(AddressOf InvokeMethod))
                Catch caught As Exception

                End Try

                Try
                    Dim myrv As Integer
                    ' The window is found by its title alone, and an empty class name matches any
                    ' class (Mono cannot pass Nothing ByRef here). The title is fixed, so it must
                    ' match the program at sApplicationPath or every tick will relaunch it.
                    Dim hwndthis As IntPtr = FindWindow("", "Simple Surf")
                    If hwndthis <> 0 Then
                        ' The ping waits at most 1000 ms, and with the abort-if-hung flag it
                        ' returns at once for a window already judged hung.
                        myrv = SendMessageTimeout(hwndthis, WM_NULL, 0, 0 _
                                            , SMTO_BLOCK + SMTO_ABORTIFHUNG,
                                            1000, myrv)
                        If myrv = 0 Then
                            nDeadCounter += 1
                            ' Only three misses in a row, on consecutive ticks, count as a hang;
                            ' one reply in between starts the count again.
                            If nDeadCounter = 3 Then
                                Dim myPid As IntPtr
                                GetWindowThreadProcessId(CInt(hwndthis), myPid)
                                ' Full access is requested so that TerminateProcess is allowed on
                                ' the returned handle.
                                Dim myHandle As IntPtr = OpenProcess(PROCESS_ALL_ACCESS, False, myPid)
                                myrv = TerminateProcess(myHandle, WM_CLOSE)
                                ' Releases the process handle on this side once the kill request
                                ' is made.
                                CloseHandle(myHandle)

                                bOK = fActivityLog("Monitored application message time out. Restarting...")
                                Dim processID As System.IntPtr = Shell(MyWatchDog.sApplicationPath, AppWinStyle.NormalFocus)

                                bOK = fActivityLog("Started " & MyWatchDog.sApplicationPath & " PID:" & processID.ToString)

                                nDeadCounter = 0
                            End If
                        Else
                            ' A reply clears earlier misses.
                            nDeadCounter = 0
                        End If

                    Else
                        ' A missing window is relaunched on this tick without waiting for the
                        ' counter.
                        bOK = fActivityLog("Monitored application window not found. Restarting...")
                        Dim processID As System.IntPtr = Shell(MyWatchDog.sApplicationPath, AppWinStyle.NormalFocus)
                        bOK = fActivityLog("Started " & MyWatchDog.sApplicationPath & " PID:" & processID.ToString)
                        nDeadCounter = 0
                    End If
                Catch caught As Exception
                    ' A relaunch that fails (the path no longer runs) is logged and, as at start,
                    ' leaves the error state with the timer stopped.
                    bOK = fActivityLog("Monitored application could not be restarted: " & caught.Message)
                    aTimer.Stop()
                    ' TrayState touches the form, so it is queued to the UI thread rather than run
                    ' on the timer thread.
                    Me.BeginInvoke(New InvokeDelegate(Sub() TrayState(modGlobs.TrayState.Warning)))
                End Try

            ' A restarting program is only reflected in the tray; no ping or relaunch happens.
            Case Is = AppStatus.Restarting
                Try
                    Me.BeginInvoke(New InvokeDelegate(AddressOf InvokeMethod))
                Catch caught As Exception

                End Try
                'nothing to do, just wait

            Case Is = AppStatus.Service
                ' The tick itself never restarts the timer. Only btnRestart_Click, or closing the
                ' settings while bPaused is set, starts it again.
                aTimer.Stop()
                'if service -> suspend our app

            Case Is = AppStatus.ClosingWindows
                ' Windows is shutting down, so the tick does nothing.
                Exit Select
                'nothing to do, just wait
        End Select

    End Sub


    Public Sub InvokeMethod()

        ' The registry is read again here, so the icon reflects the state when the UI thread runs.
        ' Both service and shutdown fall to Case Else and show the error icon.
        Select Case QueryAppState()
            Case Is = AppStatus.Running
                TrayState(modGlobs.TrayState.Running)
            Case Is = AppStatus.Restarting
                TrayState(modGlobs.TrayState.Service)
            Case Else
                TrayState(modGlobs.TrayState.Warning)
        End Select

    End Sub

    ''' <summary>
    ''' Maps the AppState registry string to AppStatus. A missing value reads as running. Any
    ''' exception, such as a key that cannot be opened or created, yields Service, which makes the
    ''' next tick stop the timer.
    ''' </summary>
    Private Function QueryAppState() As AppStatus
        Try

            Dim regKeyWD As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\WatchDog3", True)
            If regKeyWD Is Nothing Then

                ' Creates the key under SOFTWARE when it is absent, then reopens it below so the
                ' value can be read from the new key.
                regKeyWD = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                regKeyWD.CreateSubKey("Selvalor\WatchDog3")
                regKeyWD.Close()

                regKeyWD = Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\WatchDog3", True)

            End If
            ' With no AppState value, a freshly created key reports running.
            Dim sStatus As String = regKeyWD.GetValue("AppState", "running").ToString

            regKeyWD.Close()

            Select Case sStatus
                Case Is = "running"
                    Return AppStatus.Running
                Case Is = "service"
                    Return AppStatus.Service
                Case Is = "restarting"
                    Return AppStatus.Restarting
                Case Is = "shutdown"
                    Return AppStatus.ClosingWindows
            End Select
        Catch ex As Exception
            'if cant determine go service mode
            Return AppStatus.Service
        End Try

    End Function

    ''' <summary>
    ''' Scores a password from 0 to 100 for the progress bar. Empty gives 0 and under 12 characters
    ''' gives 5. Otherwise the score starts at 100 and loses 30 for each missing class of upper
    ''' case, lower case and digit. "abcdefghijkl" scores 100 - 30 - 30 = 40.
    ''' </summary>
    Private Function PasswordStrength(ByVal sPass As String) As Integer
        Dim iStrength As Integer = 100
        Dim sAdd As String = ""
        Dim nUpperC As Integer = 0
        Dim nLowerC As Integer = 0
        Dim nNumber As Integer = 0
        Dim iLoop As Integer

        If sPass.Length < 1 Then
            iStrength = 0
            Return iStrength
        End If
        If sPass.Length < 12 Then

            iStrength = 5
            Return iStrength
        End If
        ' Mid is 1-based, hence the loop from 1 to Length.
        For iLoop = 1 To sPass.Length
            sAdd = Mid(sPass, iLoop, 1)
            If IsNumeric(sAdd) = True Then
                nNumber += 1
            Else
                ' A character with no case equals both its upper and lower forms, so a symbol
                ' counts as both. Twelve "!" characters therefore score 70.
                If sAdd.ToUpper = sAdd Then
                    nUpperC += 1
                End If
                If sAdd.ToLower = sAdd Then
                    nLowerC += 1
                End If
            End If
        Next
        If nUpperC = 0 Then
            iStrength -= 30
        End If
        If nLowerC = 0 Then
            iStrength -= 30
        End If
        If nNumber = 0 Then
            iStrength -= 30
        End If

        Return iStrength
    End Function

    Private Sub btnSTOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTOP.Click
        ' Setting bAllowClose lets FormClosing, raised by Application.Exit, close the form, stop
        ' the timer and remove the tray icon.
        Dim bOK As Boolean = fActivityLog("Monitor stopped by administrator.")
        ' shutdown the form and application
        bAllowClose = True
        Application.Exit()
    End Sub

    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click

        bAllowClose = False

        ' In the Service state the program is relaunched before monitoring resumes; in other
        ' states only the timer restarts.
        Dim appState As AppStatus = QueryAppState()
        ' restart the app if asked
        If tsStatus <> modGlobs.TrayState.Warning Then
            'not in running mode with application errors (it sets the app state in registry to service)
            Try
                If appState = AppStatus.Service Then
                    Dim processID As System.IntPtr = Shell(MyWatchDog.sApplicationPath, AppWinStyle.NormalFocus)
                    tsStatus = modGlobs.TrayState.Running
                End If
                aTimer.Start()
            Catch ex As Exception
                tsStatus = modGlobs.TrayState.Warning
                aTimer.Stop()
            End Try
        End If

        HideToTray()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim sNewPath As String
        Dim sOldPath As String = txtboxSimpleSurf.Text
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        ' Clearing FileName first makes an empty result mean the dialog was cancelled, so the old
        ' path is kept.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog(Me)
        sNewPath = OpenFileDialog1.FileName
        If sNewPath = "" Then sNewPath = sOldPath 'cancel pressed


        ' Changing the text raises TextChanged, which shows btnSave. The new path is stored in
        ' MyWatchDog at once but is written to disk only by saveXMLSettings.
        If sNewPath <> sOldPath Then txtboxSimpleSurf.Text = sNewPath

        ' An existing file leaves the tray Paused, ready for Restart; a missing one shows Warning,
        ' which keeps btnRestart_Click from resuming.
        If My.Computer.FileSystem.FileExists(sNewPath) = False Then
            pnlWarningSS.Visible = True
            tsStatus = modGlobs.TrayState.Warning

        Else
            pnlWarningSS.Visible = False
            tsStatus = modGlobs.TrayState.Paused
        End If

        MyWatchDog.sApplicationPath = sNewPath
        TrayState(tsStatus)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' The application path is not copied here because btnBrowse_Click already stored it in
        ' MyWatchDog.
        MyWatchDog.sPassword = txtboxPass.Text
        MyWatchDog.sUsername = txtboxUser.Text

        Dim bOK As Boolean = saveXMLSettings()
        ' On failure the Save button stays visible, so the unsaved state is kept and the user can
        ' retry.
        If bOK = False Then
            MsgBox("Unable to save settings", MsgBoxStyle.Critical, "WatchDog 3.1")
        Else
            btnSave.Visible = False
        End If


    End Sub

    Private Sub txtboxSimpleSurf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxSimpleSurf.TextChanged
        ' Any edit marks the settings as unsaved.
        btnSave.Visible = True
    End Sub

    Private Sub txtboxPass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxPass.TextChanged
        ' The score always falls between 0 and 100, so it fits the bar.
        ProgressBar1.Value = PasswordStrength(txtboxPass.Text)
        pnlWarnPass.Visible = (txtboxPass.Text = "asecret")
        btnSave.Visible = True
    End Sub

    Private Sub txtboxUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxUser.TextChanged
        pnlWarnUser.Visible = (txtboxUser.Text = "admin")
        btnSave.Visible = True
    End Sub

End Class
