''' <summary>
''' WebWnd hosts one WebBrowser ActiveX control per tab and wraps navigation, scrolling, printing,
''' zoom and text reading in functions that return numeric status codes instead of throwing. Browser
''' events flow back out through the global Tabs collection, looked up by mvnTabNumber, to update
''' that tab's caption and secure flag, and through shared helpers for URL filtering, logging, mail
''' and progress. TabNumber must hold this window's index in Tabs before any navigation starts,
''' because every event handler uses it for that lookup. TabFocus decides whether this window drives
''' the shared address combo, progress bar and navigation buttons.
''' </summary>
Public Class WebWnd

#Region " Declarations "

    ''' <summary>
    ''' Index of this window's WebTab in Tabs; each browser event handler reads it, so it must be
    ''' kept in step if tabs are renumbered.
    ''' </summary>
    Private mvnTabNumber As Integer = 1
    ''' <summary>
    ''' Last secureLockIcon value reported by the control; any nonzero value is treated as secure.
    ''' </summary>
    Private mvnSecureIcon As Integer = 0
    ''' <summary>
    ''' When True, NavigateComplete2 and ProgressChange update the shared toolbar controls;
    ''' background tabs leave them alone.
    ''' </summary>
    Private mvbFocus As Boolean = False
    Private mvbForward As Boolean = False
    Private mvbBack As Boolean = False
    ''' <summary>
    ''' Optical zoom percent, moved in steps of 50 and kept between 50 and 500 by WebZoomIn and
    ''' WebZoomOut; it is only applied when WebZoom runs.
    ''' </summary>
    Private mvnZoom As Integer = 100

    Private Enum CommandStateChangeConstants
        CSC_UPDATECOMMANDS = &HFFFFFFFF
        CSC_NAVIGATEFORWARD = &H1
        CSC_NAVIGATEBACK = &H2
    End Enum

    ''' <summary>
    ''' SendKeys codes indexed by SmoothScroll value, so their order must match the enum: SS_Up is 0
    ''' and gives {UP}, SS_Right is 3 and gives {RIGHT}.
    ''' </summary>
    Private mvsScrollDirectionKeys() As String = New String() {"{UP}", "{DOWN}", "{LEFT}", "{RIGHT}"}

    Public Enum SmoothScroll As Integer
        SS_Up
        SS_Down
        SS_Left
        SS_Right
    End Enum

#End Region

#Region " Properties "

    Public Property TabNumber() As Integer
        Get
            Return mvnTabNumber
        End Get
        Set(ByVal nTabNumber As Integer)
            mvnTabNumber = nTabNumber
        End Set
    End Property

    Public Property TabFocus() As Boolean
        Get
            Return mvbFocus
        End Get
        Set(ByVal bFocus As Boolean)
            mvbFocus = bFocus
        End Set
    End Property

    Public ReadOnly Property TabURL() As String
        Get
            Return AxWebBrowser1.LocationURL
        End Get
    End Property

    Public ReadOnly Property WebBack() As Boolean
        Get
            Return mvbBack
        End Get
    End Property

    Public ReadOnly Property WebForward() As Boolean
        Get
            Return mvbForward
        End Get
    End Property

#End Region

#Region " Functions "

    ''' <summary>
    ''' Returns 0 on success or the Err number of the exception the control raised; action URLs
    ''' always return 0 whatever ProcessActionCommand reports.
    ''' </summary>
    Public Function Navigate(ByVal sURL As String) As Long

        Dim bOK As Boolean
        ' Lowercasing first makes the prefix test case-insensitive, so "ACTION:x" is also routed
        ' to ProcessActionCommand and never reaches the browser.
        If sURL.ToLower Like "action:*" Then
            bOK = ProcessActionCommand(sURL)
            Return 0
        End If

        If sURL.ToLower <> "about:blank" Then
            If Strings.Left(sURL.ToLower, 4) <> "http" Then
                sURL = "http://" & sURL
            End If
        End If
        Navigate = 0
        Try
            AxWebBrowser1.Navigate2(sURL)
        Catch ex As Exception
            Navigate = Err.Number
        End Try
    End Function

    ''' <summary>
    ''' Same 0-or-Err-number convention as Navigate; NavForward, NavStop and NavRefresh follow it
    ''' too.
    ''' </summary>
    Public Function NavBack() As Long

        NavBack = 0
        Try
            AxWebBrowser1.GoBack()
        Catch ex As Exception
            NavBack = Err.Number
        End Try
    End Function

    Public Function NavForward() As Long

        NavForward = 0
        Try
            AxWebBrowser1.GoForward()
        Catch ex As Exception
            NavForward = Err.Number
        End Try
    End Function

    Public Function NavStop() As Long

        NavStop = 0
        Try
            AxWebBrowser1.Stop()
        Catch ex As Exception
            NavStop = Err.Number
        End Try

    End Function

    Public Function NavRefresh() As Long

        NavRefresh = 0
        Try
            AxWebBrowser1.Refresh2()
        Catch ex As Exception
            NavRefresh = Err.Number
        End Try
    End Function

    ''' <summary>
    ''' SendKeys goes to whichever control holds keyboard focus, so the page body is focused first;
    ''' if that fails the whole document is focused instead. The result is always 1, even when both
    ''' attempts fail.
    ''' </summary>
    Public Function WebScrollDown() As Long

        Dim bErr As Boolean = False

        Try
            AxWebBrowser1.Document.body.focus()
            SendKeys.Send("{PGDN}")
        Catch ex As Exception
            bErr = True 'try it again with a slightly different method
        End Try

        If bErr = True Then
            Try
                AxWebBrowser1.Document.focus()
                SendKeys.Send("{PGDN}")
            Catch ex As Exception
                bErr = True
            End Try
        End If

        Return 1
    End Function

    Public Function WebScrollUp() As Long

        Dim bErr As Boolean = False

        Try
            AxWebBrowser1.Document.body.focus()
            SendKeys.Send("{PGUP}")
        Catch ex As Exception
            bErr = True 'try it again with a slightly different method
        End Try

        If bErr = True Then
            Try
                AxWebBrowser1.Document.focus()
                SendKeys.Send("{PGUP}")
            Catch ex As Exception
                bErr = True
            End Try
        End If

        Return 1
    End Function

    ''' <summary>
    ''' The enum value is used directly as an index into mvsScrollDirectionKeys, so SS_Down (1)
    ''' sends {DOWN}.
    ''' </summary>
    Public Function WebSmoothScroll(ByVal Scroll_Direction As WebWnd.SmoothScroll) As Long

        Dim bErr As Boolean = False

        Try
            AxWebBrowser1.Document.body.focus()
            SendKeys.Send(mvsScrollDirectionKeys(Scroll_Direction))
        Catch ex As Exception
            bErr = True 'try it again with a slightly different method
        End Try

        If bErr = True Then
            Try
                AxWebBrowser1.Document.focus()
                SendKeys.Send(mvsScrollDirectionKeys(Scroll_Direction))
            Catch ex As Exception
                bErr = True
            End Try
        End If

        Return 1
    End Function

    ''' <summary>
    ''' Return codes: 0 print sent without a dialog, 1 print command not enabled, 2 Err number set
    ''' after the status query, 3 exception raised.
    ''' </summary>
    Public Function PrintWebPage() As Long

        Dim bErr As Boolean = False

        Try
            Dim ncmdf As SHDocVw.OLECMDF
            ncmdf = AxWebBrowser1.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_PRINT)
            If Err.Number = 0 Then
                ' QueryStatusWB returns a bit set; masking with OLECMDF_ENABLED leaves a nonzero
                ' value only when printing is currently possible.
                If (ncmdf And SHDocVw.OLECMDF.OLECMDF_ENABLED) Then
                    AxWebBrowser1.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER)
                    Return 0
                Else
                    Return 1
                End If
            Else
                Return 2
            End If
        Catch ex As Exception
            Return 3
        End Try

    End Function

    Public Function WebZoomIn() As Long

        ' Guards cap the zoom at 500: from 450 the test passes and gives 500, and from 500 it
        ' fails.
        If mvnZoom < 499 Then
            mvnZoom = mvnZoom + 50
        End If

        WebZoomIn = WebZoom()

    End Function

    Public Function WebZoomOut() As Long

        ' From 100 the value drops to 50; at 50 the test fails, so 50 is the floor.
        If mvnZoom > 99 Then
            mvnZoom = mvnZoom - 50
        End If

        WebZoomOut = WebZoom()
    End Function

    Public Function WebZoomRst() As Long

        mvnZoom = 100

        WebZoomRst = WebZoom()
    End Function

    ''' <summary>
    ''' Pushes mvnZoom to the control via OLECMDID_OPTICAL_ZOOM without a prompt; returns 0, the Err
    ''' number, or 3 if an exception is raised.
    ''' </summary>
    Public Function WebZoom() As Long

        Try
            AxWebBrowser1.ExecWB(SHDocVw.OLECMDID.OLECMDID_OPTICAL_ZOOM, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER, mvnZoom, IntPtr.Zero)
            If Err.Number = 0 Then
                Return 0
            Else
                Return Err.Number
            End If
        Catch ex As Exception
            Return 3
        End Try

    End Function

    ''' <summary>
    ''' Reads the body's innerText through the late-bound Document object.
    ''' </summary>
    Public Function WebGetInnerText() As String

        Dim sText As String
        sText = AxWebBrowser1.Document.body.innertext
        Return sText.ToString
    End Function

    ''' <summary>
    ''' sKey uses SendKeys syntax and follows the same body-then-document focus fallback as the
    ''' scroll functions, always returning 1.
    ''' </summary>
    Public Function WebSendKey(ByVal sKey As String) As Long

        Dim bErr As Boolean = False

        Try
            AxWebBrowser1.Document.body.Focus()
            SendKeys.Send(sKey)
        Catch ex As Exception
            bErr = True 'try it again with a slightly different method
        End Try

        If bErr = True Then
            Try
                AxWebBrowser1.Document.focus()
                SendKeys.Send(sKey)
            Catch ex As Exception
                bErr = True
            End Try
        End If

        Return 1
    End Function

#End Region

#Region " Form Events "

    Private Sub WebWnd_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' Only focus, history and secure flags are reset here; the tab number and zoom level keep the
    ''' values already assigned.
    ''' </summary>
    Private Sub WebWnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mvnSecureIcon = 0
        mvbFocus = False
        mvbForward = False
        mvbBack = False

    End Sub

    ''' <summary>
    ''' Pins the browser to the top-left corner and sizes it to the form's Width and Height.
    ''' </summary>
    Private Sub WebWnd_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        With Me.AxWebBrowser1
            .Top = 0
            .Left = 0
            .Width = Me.Width
            .Height = Me.Height
        End With
    End Sub

#End Region

#Region " Browser Events "

    Private Sub AxWebBrowser1_BeforeNavigate2(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles AxWebBrowser1.BeforeNavigate2

        ' Counts navigations in the global lDirty; it resets to 2 on reaching Long.MaxValue, so
        ' the next increment cannot overflow.
        lDirty += 1
        If lDirty = Long.MaxValue Then
            lDirty = 2
        End If

        Dim oTab As WebTab, bOK As Boolean, bSent As Boolean, bLog As Boolean

        ' Checks run in a fixed order and each cancels and exits: action commands first, so they
        ' skip the site and extension filters, then the site filter, the extension filter and
        ' finally mailto links.
        If e.uRL.ToString.ToLower Like "action:*" Then
            e.cancel = True
            bOK = ProcessActionCommand(e.uRL.ToString)
            Exit Sub
        End If

        'We need to check if the web site has been blocked
        If Not AllowWebsite(e.uRL.ToString) Then
            e.cancel = True
            ShowMessage("The website you are trying to view is not allowed on this system." & vbCrLf & e.uRL, MsgType.mtDefault, "Website Banned")
            Exit Sub
        End If

        If Not AllowExtension(e.uRL.ToString) Then
            e.cancel = True
            ShowMessage("The file you are trying to view is not allowed on this system.", MsgType.mtDefault, "File Banned")
            Exit Sub
        End If

        ' Mail links are always cancelled in the browser; they are passed to SendThisMail only
        ' when bAllowMail is set, otherwise the user is told mail is blocked.
        If Strings.Left(e.uRL.ToString.ToLower, 7) = "mailto:" Then
            e.cancel = True
            If bAllowMail = True Then
                bSent = SendThisMail(e.uRL.ToString)
                Exit Sub
            End If
            ShowMessage("e-mail is not allowed on this system.", MsgType.mtMailError, "Unable to send e-mail")
            Exit Sub
        End If

        ' Logs with status 0 for a normal request; NavigateError logs the same URL again with the
        ' real status code.
        If e.uRL.ToString.ToLower <> "about:blank" Then bLog = fLogURL(e.uRL.ToString, 0)

        oTab = Tabs.Item(mvnTabNumber)
        oTab.TabCaption = "Loading..."
        oTab = Nothing

    End Sub

    ''' <summary>
    ''' Pop-up windows are cancelled and the requested URL opens in a new tab instead; the new tab
    ''' is taken to be the last item in Tabs after MakeNewTab.
    ''' </summary>
    Private Sub AxWebBrowser1_NewWindow3(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NewWindow3Event) Handles AxWebBrowser1.NewWindow3

        e.cancel = True

        ' Open the page in a new Tab
        Dim bNewTab As Boolean = MakeNewTab(True)

        Dim oTab As WebTab
        oTab = Tabs.Item(Tabs.Count)

        ' Focus returns to this tab so the new one loads in the background, and moves to it only
        ' when bFocusNewTab is set.
        FocusTab(mvnTabNumber)

        Dim oWeb As WebWnd
        oWeb = Webs.Item(Tabs.Count)

        oTab.Navigate(e.bstrUrl)
        If bFocusNewTab = True Then
            FocusTab(oTab.TabNumber)
        End If

        oTab = Nothing
        oWeb = Nothing

    End Sub

    ''' <summary>
    ''' A script closing the window is cancelled at the control and turned into closing this tab
    ''' through CloseTab.
    ''' </summary>
    Private Sub AxWebBrowser1_WindowClosing(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles AxWebBrowser1.WindowClosing

        e.cancel = True
        Dim bClosed As Boolean = CloseTab(mvnTabNumber)

    End Sub

    Private Sub AxWebBrowser1_SetSecureLockIcon(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_SetSecureLockIconEvent) Handles AxWebBrowser1.SetSecureLockIcon

        ' CBool turns any nonzero lock level into True, so 0 marks the tab as not secure.
        mvnSecureIcon = e.secureLockIcon

        Dim bIsSecure As Boolean = CBool(mvnSecureIcon)

        Dim oTab As WebTab = Tabs.Item(mvnTabNumber)
        oTab.TabSecure = bIsSecure
        oTab = Nothing

    End Sub

    Private Sub AxWebBrowser1_NavigateComplete2(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles AxWebBrowser1.NavigateComplete2

        ' The URL is always passed to the combo along with the focus flag; the navigation buttons
        ' change only for the focused tab.
        modGlobal.AddURLToCombo(Me.AxWebBrowser1.LocationURL, mvbFocus)
        If mvbFocus = True Then SetNavigateButtons(mvbBack, mvbForward)

        ' LockNavBar receives False while the disclaimer page is shown and True on every other
        ' page.
        LockNavBar(AxWebBrowser1.LocationURL <> modGlobal.sDisclaimerURL)

    End Sub

    Private Sub AxWebBrowser1_ProgressChange(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles AxWebBrowser1.ProgressChange
        ' Progress from background tabs is ignored so that it does not overwrite the focused tab's
        ' progress bar.
        If mvbFocus = True Then
            Dim bSetBar As Boolean = SetProgressBar(e.progressMax, e.progress)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the "Loading..." caption set by BeforeNavigate2 and DownloadBegin with the page
    ''' title.
    ''' </summary>
    Private Sub AxWebBrowser1_DocumentComplete(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles AxWebBrowser1.DocumentComplete

        Dim oTab As WebTab
        oTab = Tabs.Item(mvnTabNumber)
        oTab.TabCaption = AxWebBrowser1.Document.Title.ToString
        oTab = Nothing

    End Sub

    Private Sub AxWebBrowser1_DownloadBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWebBrowser1.DownloadBegin

        Dim oTab As WebTab
        oTab = Tabs.Item(mvnTabNumber)
        oTab.TabCaption = "Loading..."
        oTab = Nothing

    End Sub

    Private Sub AxWebBrowser1_DownloadComplete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxWebBrowser1.DownloadComplete

        Dim oTab As WebTab
        oTab = Tabs.Item(mvnTabNumber)
        ' A download that was stopped or refused before any page loaded leaves no document.
        oTab.TabCaption = If(AxWebBrowser1.Document Is Nothing, "", AxWebBrowser1.Document.Title.ToString)
        oTab = Nothing

    End Sub

    ''' <summary>
    ''' The status code is logged as a string, unlike the 0 passed on ordinary requests.
    ''' </summary>
    Private Sub AxWebBrowser1_NavigateError(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateErrorEvent) Handles AxWebBrowser1.NavigateError

        Dim bLog As Boolean
        bLog = fLogURL(e.uRL.ToString, e.statusCode.ToString)

    End Sub

#End Region

End Class
