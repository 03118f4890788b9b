' Shared state and helpers of a tabbed browser shell. It keeps two parallel 1-based collections:
' Tabs holds WebTab strip buttons and Webs holds WebWnd browser panes, the items at the same index
' belong to the same tab, and nCurTab picks the tab that every navigation helper acts on.
' MakeNewTab, CloseTab, FocusTab and ScrollTabs change those collections or the scroll position
' and then call SortTabs, which renumbers both collections and lays out the visible strip from
' lFirstTab. LoadDefaults finds the config folder through the registry, applies an XML file to
' frmBrowser's toolbar and to the module's settings, and loads the URL and extension lists; tabs
' made before it runs use the starting lTabTop of 81. CloseBrowser ends a session by clearing the
' tabs, recording a state flag in the registry and then exiting, restarting or acting on Windows.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Xml

Module modGlobal

#Region "SelvaLorUtils DLL"
    ''' <summary>
    ''' Declared Ansi, so the application ID string is passed to the native library as single-byte
    ''' ANSI text, and the result comes back as a 32-bit Integer.
    ''' </summary>
    Public Declare Ansi Function IsLic Lib "SelvaLorUtils.dll" (ByVal sAppID As String) As Integer

    Public Declare Ansi Function CCregister Lib "SelvaLorUtils.dll" () As Integer
#End Region

#Region "Variable Declarations"
    ''' <summary>
    ''' Filled by LoadDefaults through ReadMyReg. When the registry holds "default", LoadDefaults
    ''' overwrites sConfigPath with the application data folder, so later readers get a real
    ''' directory without a file name.
    ''' </summary>
    Public MyRegistry As RegStruct

    ''' <summary>
    ''' Read from LogOffPC in LoadDefaults, falling back to False when that element is missing or
    ''' not a Boolean.
    ''' </summary>
    Public bLogOffPC As Boolean = False
    ''' <summary>
    ''' The four assistant settings are read together in LoadDefaults. If any of them is missing or
    ''' unparsable, all four are reset at once to off and index 0, including bDAZoomButs, whose
    ''' start value here is True.
    ''' </summary>
    Public bDAssistant As Boolean = False
    Public bVoiceSynth As Boolean = False
    Public bDAZoomButs As Boolean = True
    Public nVoiceIndex As Integer = 0

    Public lDirty As Long = -1
    ''' <summary>
    ''' 1-based VB Collection of WebTab strip buttons. Position i must match Webs(i), which
    ''' MakeNewTab and CloseTab keep by adding and removing both at the same index.
    ''' </summary>
    Public Tabs As Collection = New Collection
    ''' <summary>
    ''' 1-based Collection of WebWnd panes, appended by NewWebWnd and read by SortTabs at every
    ''' index up to Tabs.Count.
    ''' </summary>
    Public Webs As Collection = New Collection
    ''' <summary>
    ''' 1-based index into Tabs and Webs used by every navigation helper, and set only by FocusTab
    ''' in this module. A value past Tabs.Count makes those helpers fail with an exception, except
    ''' GoToURL, which swallows it.
    ''' </summary>
    Public nCurTab As Integer = 1

    'Config Settings
    Public sHome As String = "about:blank"
    Public sNews As String = "about:blank"
    ''' <summary>
    ''' The home, news and new-tab pages start blank and are replaced from HomePage, NewsPage and
    ''' NewTabPage in LoadDefaults. CloseTab opens sHome when the last tab is closed.
    ''' </summary>
    Public sNewTabPage As String = "about:blank"
    Public sMailServer As String = ""
    Public bDoTabDoubleClick As Boolean = True
    Public bAllowMail As Boolean = False
    ''' <summary>
    ''' When False, ShowMessage shows nothing and returns 0, which also silences the print wait
    ''' message in PrintPage.
    ''' </summary>
    Public bShowMsgs As Boolean = True
    ''' <summary>
    ''' Milliseconds. It holds Integer.MaxValue until LoadDefaults replaces it from the config.
    ''' </summary>
    Public nScrSvrGrc As Integer = Integer.MaxValue
    ''' <summary>
    ''' Admin user name, replaced from AdminUN in LoadDefaults.
    ''' </summary>
    Public sAUN As String = "admin"
    ''' <summary>
    ''' No password opens the admin actions until the config's AdminPW is read: this one is new at
    ''' each start and known to nobody.
    ''' </summary>
    Public sAPW As String = Guid.NewGuid.ToString
    ''' <summary>
    ''' Read from FocusTab in LoadDefaults, falling back to False when that element is missing or
    ''' not a Boolean.
    ''' </summary>
    Public bFocusNewTab As Boolean = False
    ''' <summary>
    ''' Passed to CloseBrowser, cmNothing makes it return without doing anything.
    ''' </summary>
    Public nAdminMethod As CloseMode = CloseMode.cmNothing
    Public sDisclaimerURL As String = ""

    ''' <summary>
    ''' Read from AllowedTime. 600 is both the start value and the fallback when that element is
    ''' missing or not a number.
    ''' </summary>
    Public MyTime As Integer = 600
    Public bRestrictTime As Boolean = False
    Public bShowPrintMsg As Boolean = False

    Public sKioskID As String = ""
    Public bLicensed As Boolean = False
    ''' <summary>
    ''' Passphrase handed to clsCrypto.DecryptString128Bit in ReadMyReg and LoadDefaults to decrypt
    ''' the registry paths and the admin name and password. Values encrypted under a different
    ''' passphrase no longer decrypt if it changes.
    ''' </summary>
    Public sCryptoKey As String = "Hwaet! We Gardena in geardagum, theodcyninga, thrym gefrunon, hu dha aethelingas ellen fremedon."

#End Region

#Region "Private Variables"
    ''' <summary>
    ''' Read from TabMenu. When it is False, LoadDefaults swaps the context menus of the tab panel
    ''' and address combo for the empty one.
    ''' </summary>
    Private bDoTabMenu As Boolean = True
    ''' <summary>
    ''' Top of the tab panel in pixels. LoadDefaults sets it from which bars are shown, NewWebWnd
    ''' places each pane 24 pixels below it, and GetMouseMax refreshes it from the panel.
    ''' </summary>
    Private lTabTop As Long = 81
    ''' <summary>
    ''' Number of tab buttons that fit in the strip. It is set by MaxTabs from a width and is 10
    ''' until then.
    ''' </summary>
    Private lMaxTabs As Long = 10
    ''' <summary>
    ''' 1-based index of the leftmost tab shown. SortTabs lays out tabs from here, MakeNewTab and
    ''' ScrollTabs move it, and CloseTab puts it back to 1 once all tabs fit.
    ''' </summary>
    Private lFirstTab As Long = 1
#End Region

#Region "Enumerations"
    ''' <summary>
    ''' Chooses what CloseBrowser does after clearing the tabs. cmCallSupport has no branch there,
    ''' so it only clears the tabs and shows the log-off dialog.
    ''' </summary>
    Enum CloseMode
        cmNothing = 0
        cmEnd = 1
        cmRestart = 2
        cmReboot = 3
        cmPowerOff = 4
        cmCallSupport = 5
        cmWinLogOff = 6
    End Enum

    ''' <summary>
    ''' The numeric value, as text, is the key ShowMessage looks up in the dialog's image list, so
    ''' mtPrinterWait selects the image keyed "4".
    ''' </summary>
    Enum MsgType
        mtDefault = 1
        mtMailError = 2
        mtPrintError = 3
        mtPrinterWait = 4
    End Enum

    ''' <summary>
    ''' SmoothScroll maps each direction to the matching smooth-scroll method of the current tab.
    ''' </summary>
    Enum SmoothScrollDirection
        SSD_Up
        SSD_Down
        SSD_Left
        SSD_Right
    End Enum

#End Region

    ''' <summary>
    ''' Each of these helpers fetches the tab at nCurTab and returns what its WebTab method returns.
    ''' Setting the local to Nothing afterwards only drops the local reference; the tab stays in
    ''' Tabs.
    ''' </summary>
    Function GoBack() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        GoBack = TAB.NavBack
        TAB = Nothing
    End Function

    Function GoForward() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        GoForward = TAB.NavForward
        TAB = Nothing
    End Function

    ''' <summary>
    ''' Unlike the other helpers, any exception here, including one from a bad nCurTab, is
    ''' swallowed, and the function then returns 0, the default Long.
    ''' </summary>
    Function GoToURL(ByVal sURL As String) As Long
        Try
            Dim TAB As WebTab = Tabs(nCurTab)
            GoToURL = TAB.Navigate(sURL)
            TAB = Nothing
        Catch ex As Exception

        End Try
    End Function

    Function WebStop() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        WebStop = TAB.NavStop
        TAB = Nothing
    End Function

    Function WebRefresh() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        WebRefresh = TAB.NavRefresh
        TAB = Nothing
    End Function

    Function ScrollDown() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        ScrollDown = TAB.NavScrollDown
        TAB = Nothing
    End Function

    Function ScrollUp() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        ScrollUp = TAB.NavScrollUp
        TAB = Nothing
    End Function

    Function SmoothScroll(ByVal ScrollDirection As SmoothScrollDirection) As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        Select Case ScrollDirection
            Case SmoothScrollDirection.SSD_Up
                SmoothScroll = TAB.NavSmoothScrollUp
            Case SmoothScrollDirection.SSD_Down
                SmoothScroll = TAB.NavSmoothScrollDown
            Case SmoothScrollDirection.SSD_Left
                SmoothScroll = TAB.NavSmoothScrollLeft
            Case SmoothScrollDirection.SSD_Right
                SmoothScroll = TAB.NavSmoothScrollRight
            ' A value outside the four directions, such as an integer 7 cast to the enum, returns
            ' 0 and scrolls nothing.
            Case Else
                SmoothScroll = 0
        End Select
        TAB = Nothing
    End Function

    Function ZoomIN() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        ZoomIN = TAB.NavZoomIN
        TAB = Nothing
    End Function

    Function ZoomOUT() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        ZoomOUT = TAB.NavZoomOUT
        TAB = Nothing
    End Function

    Function ZoomRST() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        ZoomRST = TAB.NavZoomRST
        TAB = Nothing
    End Function

    ''' <summary>
    ''' The wait message appears only after NavPrint has returned, as a modal dialog, and only when
    ''' both bShowPrintMsg and bShowMsgs are True.
    ''' </summary>
    Function PrintPage() As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        PrintPage = TAB.NavPrint
        TAB = Nothing
        If bShowPrintMsg Then
            ShowMessage("Please wait while your print is prepared", MsgType.mtPrinterWait, "Printing")
        End If
    End Function

    Function GetText() As String
        Dim TAB As WebTab = Tabs(nCurTab)
        GetText = TAB.NavGetInnerText
        TAB = Nothing
    End Function


    ''' <summary>
    ''' sKey has no declared type, so it arrives as Object and is passed on unchanged to NavSendKey.
    ''' </summary>
    Function Type(ByVal sKey) As Long
        Dim TAB As WebTab = Tabs(nCurTab)
        Type = TAB.NavSendKey(sKey)
        TAB = Nothing
    End Function

    ''' <summary>
    ''' Adds the strip button first and the browser pane second through NewWebWnd, so both land at
    ''' index Tabs.Count. SortTabs must come after NewWebWnd because it reads Webs(i) for every i.
    ''' bEmpty True skips the first about:blank navigation. Neither nCurTab nor focus changes here.
    ''' </summary>
    Function MakeNewTab(Optional ByVal bEmpty As Boolean = False) As Boolean
        Dim tmpTab As WebTab = New WebTab
        Tabs.Add(tmpTab)

        tmpTab.TabCaption = ""
        tmpTab.TabTop = 0
        tmpTab.Parent = frmBrowser.TabPanel
        ' Provisional number; SortTabs renumbers every tab from its position.
        tmpTab.TabNumber = Tabs.Count
        tmpTab.Visible = True
        tmpTab = Nothing

        ' When the strip overflows, it scrolls so the new tab is the last one shown. With 12 tabs
        ' and lMaxTabs 10, lFirstTab becomes 3 and tabs 3 to 12 are laid out.
        If Tabs.Count > lMaxTabs Then
            lFirstTab = Tabs.Count - lMaxTabs + 1
            frmBrowser.TabLeft.Visible = True
        End If

        Dim bWeb As Boolean = NewWebWnd(Tabs.Count, bEmpty)
        Dim bSort As Boolean = SortTabs()
        Return True
    End Function

    ''' <summary>
    ''' Recomputes the numbers, visibility and positions of all tab buttons, and always returns
    ''' True. Callers run it after any change to Tabs, Webs, lFirstTab or lMaxTabs.
    ''' </summary>
    Function SortTabs() As Boolean
        Dim i, j As Integer
        j = 0
        Dim lLeft As Long = 0
        Dim tmpTab As WebTab
        Dim tmpWeb As WebWnd
        ' Scroll arrows: none while all tabs fit, and the right arrow whenever they do not. The
        ' left arrow appears only when scrolled past the first tab, and then the buttons start 24
        ' pixels in to leave it room.
        If Tabs.Count <= lMaxTabs Then
            frmBrowser.TabLeft.Visible = False
            frmBrowser.TabRight.Visible = False
            lLeft = 0
        Else
            frmBrowser.TabRight.Visible = True
            If lFirstTab <> 1 Then
                frmBrowser.TabLeft.Visible = True
                frmBrowser.TabRight.Visible = True
                lLeft = 24
            Else
                frmBrowser.TabLeft.Visible = False
                frmBrowser.TabRight.Visible = True
                lLeft = 0
            End If
        End If

        If Tabs.Count > 0 Then
            ' The first pass renumbers both collections to their current positions, which shift
            ' after a removal, and hides every button.
            For i = 1 To Tabs.Count
                tmpTab = Tabs(i)
                tmpWeb = Webs(i)
                tmpTab.TabNumber = i
                tmpWeb.TabNumber = i
                tmpTab.Visible = False
            Next
            Dim bShowAll As Boolean = True
            ' The second pass shows at most lMaxTabs buttons from lFirstTab, 150 pixels apart.
            ' With lFirstTab 5 and the left arrow shown, tab 5 sits at 24, tab 6 at 174, and so on
            ' until lMaxTabs buttons are placed.
            For i = lFirstTab To Tabs.Count
                tmpTab = Tabs(i)
                tmpTab.TabLeft = (i - lFirstTab) * 150 + lLeft
                tmpTab.Visible = True
                j += 1
                If j = lMaxTabs Then
                    Exit For
                End If
            Next
        End If
        tmpTab = Nothing
        tmpWeb = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Clears focus on every other tab, sets it on nTab and makes nTab the current tab for the
    ''' navigation helpers. nTab must lie between 1 and Tabs.Count, or Tabs(nTab) throws.
    ''' </summary>
    Function FocusTab(ByVal nTab As Integer) As Boolean
        Dim i As Integer
        If Tabs.Count > 0 Then
            Dim tmpTab As WebTab
            For i = 1 To Tabs.Count
                If i <> nTab Then
                    tmpTab = Tabs(i)
                    tmpTab.TabFocus = False
                End If
            Next
        End If

        Dim tmpT As WebTab = Tabs(nTab)
        tmpT.TabFocus = True
        tmpT = Nothing
        nCurTab = nTab
        SortTabs()
        Return True
    End Function

    ''' <summary>
    ''' Removes the tab and its pane at the same index from both collections before disposing them,
    ''' so a failing Dispose cannot leave the collections mismatched. It then focuses the tab now at
    ''' nTab, or the new last tab when the closed one was last. Closing the only tab opens a fresh
    ''' one on sHome. The return value is always False.
    ''' </summary>
    Function CloseTab(ByVal nTab As Integer) As Boolean
        Dim bTmp As Boolean
        Dim tmpTab As WebTab = Tabs(nTab)
        Dim tmpWeb As WebWnd = Webs(nTab)

        CloseTab = False

        Webs.Remove(nTab)
        Tabs.Remove(nTab)
        Try
            tmpTab.Dispose()
            tmpTab = Nothing
        Catch ex As Exception
            tmpTab = Nothing
        End Try

        Try
            tmpWeb.Dispose()
        Catch ex As Exception
            tmpWeb = Nothing
        End Try

        SortTabs()

        ' Example: with three tabs, closing tab 3 leaves two, so nTab drops to 2 and that tab gets
        ' focus.
        If nTab > Tabs.Count Then
            nTab = Tabs.Count
        End If
        If nTab > 0 Then
            bTmp = FocusTab(nTab)
        Else
            ' Reached only when the last tab was closed. MakeNewTab appends tab 1, and FocusTab(1)
            ' makes it current so GoToURL acts on it.
            bTmp = MakeNewTab()
            bTmp = FocusTab(1)
            Dim lRet As Long = GoToURL(sHome)
        End If

        ' Once all tabs fit again, the scroll position goes back to the first tab and the strip
        ' is laid out from there.
        If Tabs.Count <= lMaxTabs Then
            lFirstTab = 1
            SortTabs()
        End If
    End Function

    ''' <summary>
    ''' Stores and returns how many 150-pixel tabs fit after reserving 48 pixels. Integer division
    ''' drops the remainder, so a width of 1300 gives 1252 \ 150 = 8, and any width under 198 gives
    ''' 0. No relayout happens here; SortTabs applies the new count.
    ''' </summary>
    Function MaxTabs(ByVal lWidth As Long) As Long
        lWidth = lWidth - 48
        Dim lMax As Long = lWidth \ 150 '150px each tab
        lMaxTabs = lMax
        MaxTabs = lMax
    End Function

    ''' <summary>
    ''' Moves the first shown tab by nStep and lays the strip out again. A result of exactly 0
    ''' becomes 1, and a result above Tabs.Count is pulled back to Tabs.Count.
    ''' </summary>
    Function ScrollTabs(ByVal nStep As Integer) As Boolean
        lFirstTab += nStep
        If lFirstTab = 0 Then
            lFirstTab = 1
        End If
        If lFirstTab > Tabs.Count Then
            lFirstTab = Tabs.Count
        End If
        SortTabs()
    End Function

    ''' <summary>
    ''' Closes from the highest index down so that each removal leaves the lower indices still to be
    ''' closed unchanged. Closing the final tab makes CloseTab open a new one on sHome, so one tab
    ''' remains. With three tabs, CloseTab(3) focuses 2, CloseTab(2) focuses 1, and CloseTab(1)
    ''' creates and focuses a new tab 1.
    ''' </summary>
    Function ResetTabs() As Long
        Dim i As Integer
        For i = Tabs.Count To 1 Step -1
            Dim bTmp As Boolean = CloseTab(i)
        Next
    End Function

    ''' <summary>
    ''' Records a visited address in the drop-down. about:blank in any letter case is skipped and
    ''' returns True. The match against existing items is exact and case-sensitive, and a new entry
    ''' goes to the top of the list.
    ''' </summary>
    Function AddURLToCombo(ByVal sURL As String, ByVal bShow As Boolean) As Boolean
        If sURL.ToLower = "about:blank" Then
            AddURLToCombo = True
            Exit Function
        End If
        Dim bNew As Boolean = True

        ' bShow only controls whether the text box shows the address; the item list is updated
        ' either way.
        If bShow Then
            frmBrowser.NavCombo.Text = sURL
        End If

        Dim i As Integer
        For i = 0 To frmBrowser.NavCombo.Items.Count - 1
            If frmBrowser.NavCombo.Items(i).ToString = sURL Then
                bNew = False
                Exit For
            End If
        Next

        If bNew Then
            frmBrowser.NavCombo.Items.Insert(0, sURL)
        End If
    End Function

    Function SetNavComboText(ByVal sText As String) As Boolean
        frmBrowser.NavCombo.Text = sText
        Return True
    End Function

    ''' <summary>
    ''' Sets Minimum, then Maximum, then Value, so Value never exceeds Maximum when it is assigned.
    ''' A zero max becomes 10, a negative value becomes 0, and a value at or above max raises
    ''' Maximum to it; for example (0, 25) gives Maximum 25 and Value 25. Any exception from the bar
    ''' returns False.
    ''' </summary>
    Function SetProgressBar(ByVal nMax As Integer, ByVal nValue As Integer) As Boolean
        Try
            frmBrowser.NavProgBar.Minimum = 0
            If nMax = 0 Then
                nMax = 10
            End If
            If (nValue < 0) Then
                nValue = 0
            End If

            If (nMax > nValue) Then
                frmBrowser.NavProgBar.Maximum = nMax
            Else
                frmBrowser.NavProgBar.Maximum = nValue
            End If
            frmBrowser.NavProgBar.Value = nValue
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Function SetNavigateButtons(ByVal bBack As Boolean, ByVal bForward As Boolean) As Long

    End Function

    ''' <summary>
    ''' Returns the tab panel's top plus 23 pixels, so 81 gives 104. If the panel cannot be read,
    ''' the last cached lTabTop is used.
    ''' </summary>
    Function GetMouseMax() As Integer
        Try
            lTabTop = frmBrowser.TabPanel.Top
        Catch ex As Exception
            lTabTop = lTabTop
        End Try
        Return lTabTop + 23
    End Function

    ''' <summary>
    ''' bLock is written straight to Enabled, so True enables and False disables every toolbar item
    ''' except the last one, plus the address bar. The four buttons below are then enabled whenever
    ''' they are visible, whatever bLock is, so they stay usable while the rest is off.
    ''' </summary>
    Function LockNavBar(ByVal bLock As Boolean) As Boolean
        Dim i As Integer
        For i = 0 To frmBrowser.ToolStrip1.Items.Count - 2
            frmBrowser.ToolStrip1.Items(i).Enabled = bLock
        Next

        frmBrowser.AddressBar.Enabled = bLock

        If frmBrowser.btnLOGOFF.Visible Then frmBrowser.btnLOGOFF.Enabled = True
        If frmBrowser.btnREFRESH.Visible Then frmBrowser.btnREFRESH.Enabled = True
        If frmBrowser.btnScrollDown.Visible Then frmBrowser.btnScrollDown.Enabled = True
        If frmBrowser.btnScrollUp.Visible Then frmBrowser.btnScrollUp.Enabled = True

        Return True
    End Function

    ''' <summary>
    ''' Returns 1 when the whole file was applied and 0 when loading or any unguarded read fails;
    ''' settings applied before a failure stay in place. Elements are read by name under the root
    ''' and their text is converted implicitly. A missing element (Item returns Nothing) or text
    ''' that is not a Boolean or number throws into the outer Catch, unless the read sits in an
    ''' inner Try with its own fallback.
    ''' </summary>
    Function LoadDefaults() As Long
        Dim bTmp As Boolean
        Dim xDoc As XmlDocument = New XmlDocument
        Dim sConfigFile As String

        'get the location of the config file
        MyRegistry = ReadMyReg()

        ' The log path is set before the first fBootLog call below so that the boot messages use
        ' it.
        bTmp = fSetLogPath(MyRegistry.sLogPath)

        sConfigFile = MyRegistry.sConfigPath
        ' A registry value of "default" means the per-user application data folder. sConfigPath is
        ' then cut back to that folder so the list files at the end are looked up beside
        ' config3.xml. Any other value is taken as the folder itself.
        If sConfigFile = "default" Then
            sConfigFile = fGetApplicationDataPath("") & "\config3.xml"
            MyRegistry.sConfigPath = Replace(sConfigFile, "\config3.xml", "")

        Else
            sConfigFile = sConfigFile & "\config3.xml"

        End If
        bTmp = fBootLog(0, "Reading XML from : '" & sConfigFile & "' started", modFileRoutines.StatusCode.AppLoadSettings)

        Try
            xDoc.Load(sConfigFile)
            Dim tButtons, tAddress, tRight As Boolean
            tButtons = xDoc.DocumentElement.Item("ShowToolBar").InnerText
            tAddress = xDoc.DocumentElement.Item("ShowAddressBar").InnerText
            ' Tab panel top, chosen by which bars are visible: both give 81, the toolbar alone
            ' gives 53, and neither gives 0. The address bar alone matches no case and keeps the
            ' current lTabTop.
            If tButtons And tAddress Then
                lTabTop = 81
            End If
            If tButtons And Not tAddress Then
                lTabTop = 53
            End If
            If Not tButtons And Not tAddress Then
                lTabTop = 0
            End If
            ' Each toolbar button takes its visibility, caption, auto-size and optional image from
            ' elements such as Back, lblBack, asBack and imBack. The image is loaded only when the
            ' path is non-empty and the file exists, and the caption also serves as the tooltip.
            ' Matching context-menu items copy the button's text and image afterwards.
            With frmBrowser
                .btnBACK.Visible = xDoc.DocumentElement.Item("Back").InnerText
                .btnBACK.Text = xDoc.DocumentElement.Item("lblBack").InnerText
                .btnBACK.AutoSize = xDoc.DocumentElement.Item("asBack").InnerText
                .btnBACK.ToolTipText = .btnBACK.Text
                If xDoc.DocumentElement.Item("imBack").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imBack").InnerText)
                    If tRight Then .btnBACK.Image = Image.FromFile(xDoc.DocumentElement.Item("imBack").InnerText)
                End If
                .cmsbwrBack.Text = .btnBACK.Text
                .cmsbwrBack.Image = .btnBACK.Image

                .btnFORWARD.Visible = xDoc.DocumentElement.Item("Forward").InnerText
                .btnFORWARD.Text = xDoc.DocumentElement.Item("lblForward").InnerText
                .btnFORWARD.AutoSize = xDoc.DocumentElement.Item("asForward").InnerText
                .btnFORWARD.ToolTipText = .btnFORWARD.Text
                If xDoc.DocumentElement.Item("imForward").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imForward").InnerText)
                    If tRight Then .btnFORWARD.Image = Image.FromFile(xDoc.DocumentElement.Item("imForward").InnerText)
                End If
                .cmsbwrForward.Text = .btnFORWARD.Text
                .cmsbwrForward.Image = .btnFORWARD.Image

                .btnSTOP.Visible = xDoc.DocumentElement.Item("Stop").InnerText
                .btnSTOP.Text = xDoc.DocumentElement.Item("lblStop").InnerText
                .btnSTOP.AutoSize = xDoc.DocumentElement.Item("asStop").InnerText
                .btnSTOP.ToolTipText = .btnSTOP.Text
                If xDoc.DocumentElement.Item("imStop").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imStop").InnerText)
                    If tRight Then .btnSTOP.Image = Image.FromFile(xDoc.DocumentElement.Item("imStop").InnerText)
                End If

                .btnREFRESH.Visible = xDoc.DocumentElement.Item("Refresh").InnerText
                .btnREFRESH.Text = xDoc.DocumentElement.Item("lblRefresh").InnerText
                .btnREFRESH.AutoSize = xDoc.DocumentElement.Item("asRefresh").InnerText
                .btnREFRESH.ToolTipText = .btnREFRESH.Text
                If xDoc.DocumentElement.Item("imRefresh").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imRefresh").InnerText)
                    If tRight Then .btnREFRESH.Image = Image.FromFile(xDoc.DocumentElement.Item("imRefresh").InnerText)
                End If
                .cmsbwrRefresh.Text = .btnREFRESH.Text
                .cmsbwrRefresh.Image = .btnREFRESH.Image

                .btnHOME.Visible = xDoc.DocumentElement.Item("Home").InnerText
                .btnHOME.Text = xDoc.DocumentElement.Item("lblHome").InnerText
                .btnHOME.AutoSize = xDoc.DocumentElement.Item("asHome").InnerText
                .btnHOME.ToolTipText = .btnHOME.Text
                If xDoc.DocumentElement.Item("imHome").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imHome").InnerText)
                    If tRight Then .btnHOME.Image = Image.FromFile(xDoc.DocumentElement.Item("imHome").InnerText)
                End If
                .cmsbwrHome.Text = .btnHOME.Text
                .cmsbwrHome.Image = .btnHOME.Image

                .btnPrint.Visible = xDoc.DocumentElement.Item("Print").InnerText
                .btnPrint.Text = xDoc.DocumentElement.Item("lblPrint").InnerText
                .btnPrint.AutoSize = xDoc.DocumentElement.Item("asPrint").InnerText
                .btnPrint.ToolTipText = .btnPrint.Text
                If xDoc.DocumentElement.Item("imPrint").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imPrint").InnerText)
                    If tRight Then .btnPrint.Image = Image.FromFile(xDoc.DocumentElement.Item("imPrint").InnerText)
                End If

                .btnSEARCH.Visible = xDoc.DocumentElement.Item("SimpleSearch").InnerText
                .btnSEARCH.Text = xDoc.DocumentElement.Item("lblSearch").InnerText
                .btnSEARCH.AutoSize = xDoc.DocumentElement.Item("asSearch").InnerText
                ' Tag carries the page the button opens; the mail button and the three custom
                ' buttons are set up the same way.
                .btnSEARCH.Tag = xDoc.DocumentElement.Item("SearchPage").InnerText
                .btnSEARCH.ToolTipText = .btnSEARCH.Text
                If xDoc.DocumentElement.Item("imSearch").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imSearch").InnerText)
                    If tRight Then .btnSEARCH.Image = Image.FromFile(xDoc.DocumentElement.Item("imSearch").InnerText)
                End If

                .btnSearch2.Visible = xDoc.DocumentElement.Item("SearchPlus").InnerText
                .btnSearch2.Text = xDoc.DocumentElement.Item("lblSearchPlus").InnerText
                .btnSearch2.AutoSize = xDoc.DocumentElement.Item("asSearchPlus").InnerText
                .btnSearch2.ToolTipText = .btnSearch2.Text
                If xDoc.DocumentElement.Item("imSearchPlus").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imSearchPlus").InnerText)
                    If tRight Then .btnSearch2.Image = Image.FromFile(xDoc.DocumentElement.Item("imSearchPlus").InnerText)
                End If

                .btnNEWS.Visible = xDoc.DocumentElement.Item("News").InnerText
                .btnNEWS.Text = xDoc.DocumentElement.Item("lblNews").InnerText
                .btnNEWS.AutoSize = xDoc.DocumentElement.Item("asNews").InnerText
                .btnNEWS.ToolTipText = .btnNEWS.Text
                If xDoc.DocumentElement.Item("imNews").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imNews").InnerText)
                    If tRight Then .btnNEWS.Image = Image.FromFile(xDoc.DocumentElement.Item("imNews").InnerText)
                End If

                .btnMail.Visible = xDoc.DocumentElement.Item("SimpleMail").InnerText
                .btnMail.Text = xDoc.DocumentElement.Item("lblMail").InnerText
                .btnMail.AutoSize = xDoc.DocumentElement.Item("asMail").InnerText
                .btnMail.Tag = xDoc.DocumentElement.Item("MailPage").InnerText
                .btnMail.ToolTipText = .btnMail.Text
                If xDoc.DocumentElement.Item("imMail").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imMail").InnerText)
                    If tRight Then .btnMail.Image = Image.FromFile(xDoc.DocumentElement.Item("imMail").InnerText)
                End If

                .btnMail2.Visible = xDoc.DocumentElement.Item("MailPlus").InnerText
                .btnMail2.Text = xDoc.DocumentElement.Item("lblMailPlus").InnerText
                .btnMail2.AutoSize = xDoc.DocumentElement.Item("asMailPlus").InnerText
                .btnMail2.ToolTipText = .btnMail2.Text
                If xDoc.DocumentElement.Item("imMailPlus").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imMailPlus").InnerText)
                    If tRight Then .btnMail2.Image = Image.FromFile(xDoc.DocumentElement.Item("imMailPlus").InnerText)
                End If

                .btnNewTab.Visible = xDoc.DocumentElement.Item("NewTab").InnerText
                .btnNewTab.Text = xDoc.DocumentElement.Item("lblNewTab").InnerText
                .btnNewTab.AutoSize = xDoc.DocumentElement.Item("asNewTab").InnerText
                .btnNewTab.ToolTipText = .btnNewTab.Text
                If xDoc.DocumentElement.Item("imNewTab").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imNewTab").InnerText)
                    If tRight Then .btnNewTab.Image = Image.FromFile(xDoc.DocumentElement.Item("imNewTab").InnerText)
                End If
                .cmsNewTab.Text = .btnNewTab.Text
                .cmsNewTab.Image = .btnNewTab.Image

                .btnScrollDown.Visible = xDoc.DocumentElement.Item("Down").InnerText
                .btnScrollDown.Text = xDoc.DocumentElement.Item("lblDown").InnerText
                .btnScrollDown.AutoSize = xDoc.DocumentElement.Item("asDown").InnerText
                .btnScrollDown.ToolTipText = .btnScrollDown.Text
                If xDoc.DocumentElement.Item("imDown").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imDown").InnerText)
                    If tRight Then .btnScrollDown.Image = Image.FromFile(xDoc.DocumentElement.Item("imDown").InnerText)
                End If

                .btnScrollUp.Visible = xDoc.DocumentElement.Item("Up").InnerText
                .btnScrollUp.Text = xDoc.DocumentElement.Item("lblUp").InnerText
                .btnScrollUp.AutoSize = xDoc.DocumentElement.Item("asUp").InnerText
                .btnScrollUp.ToolTipText = .btnScrollUp.Text
                If xDoc.DocumentElement.Item("imUp").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imUp").InnerText)
                    If tRight Then .btnScrollUp.Image = Image.FromFile(xDoc.DocumentElement.Item("imUp").InnerText)
                End If

                .btnLOGOFF.Visible = xDoc.DocumentElement.Item("LogOff").InnerText
                .btnLOGOFF.Text = xDoc.DocumentElement.Item("lblLogOff").InnerText
                .btnLOGOFF.AutoSize = xDoc.DocumentElement.Item("asLogOff").InnerText
                .btnLOGOFF.ToolTipText = .btnLOGOFF.Text
                If xDoc.DocumentElement.Item("imLogOff").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imLogOff").InnerText)
                    If tRight Then .btnLOGOFF.Image = Image.FromFile(xDoc.DocumentElement.Item("imLogOff").InnerText)
                End If

                .btnCustom1.Visible = xDoc.DocumentElement.Item("Custom1").InnerText
                .btnCustom1.Text = xDoc.DocumentElement.Item("lblCustom1").InnerText
                .btnCustom1.AutoSize = xDoc.DocumentElement.Item("asCustom1").InnerText
                .btnCustom1.Tag = xDoc.DocumentElement.Item("urlCustom1").InnerText
                .btnCustom1.ToolTipText = .btnCustom1.Text
                If xDoc.DocumentElement.Item("imCustom1").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imCustom1").InnerText)
                    If tRight Then .btnCustom1.Image = Image.FromFile(xDoc.DocumentElement.Item("imCustom1").InnerText)
                End If

                .btnCustom2.Visible = xDoc.DocumentElement.Item("Custom2").InnerText
                .btnCustom2.Text = xDoc.DocumentElement.Item("lblCustom2").InnerText
                .btnCustom2.AutoSize = xDoc.DocumentElement.Item("asCustom2").InnerText
                .btnCustom2.Tag = xDoc.DocumentElement.Item("urlCustom2").InnerText
                .btnCustom2.ToolTipText = .btnCustom2.Text
                If xDoc.DocumentElement.Item("imCustom2").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imCustom2").InnerText)
                    If tRight Then .btnCustom2.Image = Image.FromFile(xDoc.DocumentElement.Item("imCustom2").InnerText)
                End If

                .btnCustom3.Visible = xDoc.DocumentElement.Item("Custom3").InnerText
                .btnCustom3.Text = xDoc.DocumentElement.Item("lblCustom3").InnerText
                .btnCustom3.AutoSize = xDoc.DocumentElement.Item("asCustom3").InnerText
                .btnCustom3.Tag = xDoc.DocumentElement.Item("urlCustom3").InnerText
                .btnCustom3.ToolTipText = .btnCustom3.Text
                If xDoc.DocumentElement.Item("imCustom3").InnerText <> "" Then
                    tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imCustom3").InnerText)
                    If tRight Then .btnCustom3.Image = Image.FromFile(xDoc.DocumentElement.Item("imCustom3").InnerText)
                End If

                ' Each separator is shown when any button of its group is shown, using the same
                ' visibility elements the buttons read above.
                .ToolStripSeparator2.Visible = xDoc.DocumentElement.Item("LogOff").InnerText
                .ToolStripSeparator4.Visible = CBool(xDoc.DocumentElement.Item("Up").InnerText) Or CBool(xDoc.DocumentElement.Item("Down").InnerText)
                .ToolStripSeparator3.Visible = xDoc.DocumentElement.Item("NewTab").InnerText
                .ToolStripSeparator1.Visible = CBool(xDoc.DocumentElement.Item("SimpleSearch").InnerText) Or CBool(xDoc.DocumentElement.Item("SearchPlus").InnerText) Or CBool(xDoc.DocumentElement.Item("News").InnerText) Or CBool(xDoc.DocumentElement.Item("SimpleMail").InnerText) Or CBool(xDoc.DocumentElement.Item("MailPlus").InnerText) Or CBool(xDoc.DocumentElement.Item("Custom3").InnerText) Or CBool(xDoc.DocumentElement.Item("Custom2").InnerText) Or CBool(xDoc.DocumentElement.Item("Custom1").InnerText)
                .tsSEP01.Visible = xDoc.DocumentElement.Item("Print").InnerText
                .tsSEP02.Visible = CBool(xDoc.DocumentElement.Item("Back").InnerText) Or CBool(xDoc.DocumentElement.Item("Forward").InnerText) Or CBool(xDoc.DocumentElement.Item("Stop").InnerText) Or CBool(xDoc.DocumentElement.Item("Refresh").InnerText) Or CBool(xDoc.DocumentElement.Item("Home").InnerText)

                ' Drop-down search and mail entries are shown only when their page, kept in Tag,
                ' is non-empty.
                .ddSearch1.Text = xDoc.DocumentElement.Item("SearchName1").InnerText
                .ddSearch1.Tag = xDoc.DocumentElement.Item("SearchPage1").InnerText
                .ddSearch1.ToolTipText = .ddSearch1.Text
                .ddSearch1.Visible = (.ddSearch1.Tag <> "")

                .ddSearch2.Text = xDoc.DocumentElement.Item("SearchName2").InnerText
                .ddSearch2.Tag = xDoc.DocumentElement.Item("SearchPage2").InnerText
                .ddSearch2.ToolTipText = .ddSearch2.Text
                .ddSearch2.Visible = (.ddSearch2.Tag <> "")

                .ddSearch3.Text = xDoc.DocumentElement.Item("SearchName3").InnerText
                .ddSearch3.Tag = xDoc.DocumentElement.Item("SearchPage3").InnerText
                .ddSearch3.ToolTipText = .ddSearch3.Text
                .ddSearch3.Visible = (.ddSearch3.Tag <> "")

                .ddSearch4.Text = xDoc.DocumentElement.Item("SearchName4").InnerText
                .ddSearch4.Tag = xDoc.DocumentElement.Item("SearchPage4").InnerText
                .ddSearch4.ToolTipText = .ddSearch4.Text
                .ddSearch4.Visible = (.ddSearch4.Tag <> "")


                .ddMail1.Text = xDoc.DocumentElement.Item("MailName1").InnerText
                .ddMail1.Tag = xDoc.DocumentElement.Item("MailPage1").InnerText
                .ddMail1.ToolTipText = .ddMail1.Text
                .ddMail1.Visible = (.ddMail1.Tag <> "")

                .ddMail2.Text = xDoc.DocumentElement.Item("MailName2").InnerText
                .ddMail2.Tag = xDoc.DocumentElement.Item("MailPage2").InnerText
                .ddMail2.ToolTipText = .ddMail2.Text
                .ddMail2.Visible = (.ddMail2.Tag <> "")

                .ddMail3.Text = xDoc.DocumentElement.Item("MailName3").InnerText
                .ddMail3.Tag = xDoc.DocumentElement.Item("MailPage3").InnerText
                .ddMail3.ToolTipText = .ddMail3.Text
                .ddMail3.Visible = (.ddMail3.Tag <> "")

                .ddMail4.Text = xDoc.DocumentElement.Item("MailName4").InnerText
                .ddMail4.Tag = xDoc.DocumentElement.Item("MailPage4").InnerText
                .ddMail4.ToolTipText = .ddMail4.Text
                .ddMail4.Visible = (.ddMail4.Tag <> "")

                .ToolStrip1.Visible = tButtons
                .AddressBar.Visible = tAddress

                ' Moves the tab panel to the top chosen above; panes made later by NewWebWnd sit
                ' 24 pixels below it.
                .TabPanel.Top = lTabTop

                ' Each zoom button has its own Try, so a config without these elements still
                ' loads. A failure part-way leaves that button partly set.
                Try
                    .btnZoomOUT.Visible = xDoc.DocumentElement.Item("Zout").InnerText
                    .btnZoomOUT.Text = xDoc.DocumentElement.Item("lblZout").InnerText
                    .btnZoomOUT.AutoSize = xDoc.DocumentElement.Item("asZout").InnerText
                    .btnZoomOUT.ToolTipText = .btnZoomOUT.Text
                    If xDoc.DocumentElement.Item("imZout").InnerText <> "" Then
                        tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imZout").InnerText)
                        If tRight Then .btnZoomOUT.Image = Image.FromFile(xDoc.DocumentElement.Item("imZout").InnerText)
                    End If
                Catch ex As Exception

                End Try

                Try
                    .btnZoomIN.Visible = xDoc.DocumentElement.Item("Zin").InnerText
                    .btnZoomIN.Text = xDoc.DocumentElement.Item("lblZin").InnerText
                    .btnZoomIN.AutoSize = xDoc.DocumentElement.Item("asZin").InnerText
                    .btnZoomIN.ToolTipText = .btnZoomIN.Text
                    If xDoc.DocumentElement.Item("imZin").InnerText <> "" Then
                        tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imZin").InnerText)
                        If tRight Then .btnZoomIN.Image = Image.FromFile(xDoc.DocumentElement.Item("imZin").InnerText)
                    End If
                Catch ex As Exception

                End Try

                Try
                    .btnZoomRST.Visible = xDoc.DocumentElement.Item("Zrst").InnerText
                    .btnZoomRST.Text = xDoc.DocumentElement.Item("lblZrst").InnerText
                    .btnZoomRST.AutoSize = xDoc.DocumentElement.Item("asZrst").InnerText
                    .btnZoomRST.ToolTipText = .btnZoomRST.Text
                    If xDoc.DocumentElement.Item("imZrst").InnerText <> "" Then
                        tRight = My.Computer.FileSystem.FileExists(xDoc.DocumentElement.Item("imZrst").InnerText)
                        If tRight Then .btnZoomRST.Image = Image.FromFile(xDoc.DocumentElement.Item("imZrst").InnerText)
                    End If
                Catch ex As Exception

                End Try
            End With

            ' All four assistant values share one Try, so if any read fails, all four fall back
            ' together.
            Try
                bDAssistant = xDoc.DocumentElement.Item("DAst").InnerText
                bVoiceSynth = xDoc.DocumentElement.Item("DAstVoice").InnerText
                bDAZoomButs = xDoc.DocumentElement.Item("DAstZoom").InnerText
                nVoiceIndex = xDoc.DocumentElement.Item("DAstVoiceIndex").InnerText
            Catch ex As Exception
                bDAssistant = False
                bVoiceSynth = False
                nVoiceIndex = 0
                bDAZoomButs = False
            End Try


            sKioskID = xDoc.DocumentElement.Item("KioskName").InnerText
            sHome = xDoc.DocumentElement.Item("HomePage").InnerText
            sNews = xDoc.DocumentElement.Item("NewsPage").InnerText
            sNewTabPage = xDoc.DocumentElement.Item("NewTabPage").InnerText

            bDoTabDoubleClick = xDoc.DocumentElement.Item("TabDblClick").InnerText
            bDoTabMenu = xDoc.DocumentElement.Item("TabMenu").InnerText

            Try
                bLogOffPC = xDoc.DocumentElement.Item("LogOffPC").InnerText
            Catch ex As Exception
                bLogOffPC = False
            End Try

            Try
                sDisclaimerURL = xDoc.DocumentElement.Item("Disclaimer").InnerText
            Catch ex As Exception
                sDisclaimerURL = ""
            End Try

            Try
                bFocusNewTab = xDoc.DocumentElement.Item("FocusTab").InnerText
            Catch ex As Exception
                bFocusNewTab = False
            End Try

            Try
                bRestrictTime = xDoc.DocumentElement.Item("RestrictTime").InnerText
            Catch ex As Exception
                bRestrictTime = False
            End Try

            Try
                MyTime = xDoc.DocumentElement.Item("AllowedTime").InnerText
            Catch ex As Exception
                MyTime = 600
            End Try

            ' With tab menus off, the panel and the address combo both get the empty context menu.
            If Not bDoTabMenu Then
                frmBrowser.TabPanel.ContextMenuStrip = frmBrowser.cmsEmtpy
                frmBrowser.NavCombo.ContextMenuStrip = frmBrowser.cmsEmtpy
            End If
            bAllowMail = xDoc.DocumentElement.Item("MailLinks").InnerText
            sMailServer = xDoc.DocumentElement.Item("MailServer").InnerText
            ' Seconds in the file, milliseconds here: 30 becomes 30000. A value above 2147483
            ' overflows the Integer multiplication and sends the whole call to the outer Catch.
            nScrSvrGrc = CInt(xDoc.DocumentElement.Item("ScrSvrGrace").InnerText) * 1000
            sAUN = xDoc.DocumentElement.Item("AdminUN").InnerText
            sAPW = xDoc.DocumentElement.Item("AdminPW").InnerText
            bShowMsgs = xDoc.DocumentElement.Item("ShowMsgs").InnerText

            ' The admin name and password may be stored encrypted. Each is replaced by its
            ' decryption unless clsCrypto returns text starting with "#ERROR", in which case the
            ' value read from the file is kept unchanged.
            Dim tmpC As clsCrypto = New clsCrypto
            Dim tmpD As String = tmpC.DecryptString128Bit(sAUN, sCryptoKey)
            If Left(tmpD, 6) <> "#ERROR" Then
                sAUN = tmpD
            End If

            tmpD = tmpC.DecryptString128Bit(sAPW, sCryptoKey)
            If Left(tmpD, 6) <> "#ERROR" Then
                sAPW = tmpD
            End If
            tmpC = Nothing

            xDoc = Nothing
            bTmp = fBootLog(0, "Reading XML from : '" & sConfigFile & "' complete.", modFileRoutines.StatusCode.AppStartComplete)

            'load the URL extensions to test against when navigating
            Dim bExt As Boolean = LoadExtensions(MyRegistry.sConfigPath & "\badExtensions.txt")
            ' goodURLs.txt and badURLs.txt come from the same folder as config3.xml, as
            ' sConfigPath was normalised above.
            Dim bWeb As Boolean = LoadWebsites(MyRegistry.sConfigPath & "\goodURLs.txt")
            Dim bBlack As Boolean = LoadBlacklist(MyRegistry.sConfigPath & "\badURLs.txt")

            LoadDefaults = 1
        Catch ex As Exception
            xDoc = Nothing
            bTmp = fBootLog(1, "Reading XML from : '" & sConfigFile & "' failed.", modFileRoutines.StatusCode.AppStartError)
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' Does nothing for cmNothing. Otherwise it clears all tabs, leaving one new tab as ResetTabs
    ''' does, blanks that tab and shows the log-off dialog modally unless bHidden is set. It then
    ''' writes an AppState value to the registry and acts: cmEnd exits, cmRestart restarts the
    ''' application, and cmReboot, cmPowerOff and cmWinLogOff call PFdotNet; any other mode stops
    ''' after the dialog.
    ''' </summary>
    Sub CloseBrowser(ByVal nCloseMode As CloseMode, Optional ByVal bHidden As Boolean = False)
        Dim lRet As Long
        Dim bTmp As Boolean

        If nCloseMode = CloseMode.cmNothing Then
            Exit Sub
        End If

        lRet = ResetTabs()
        ' This works right after ResetTabs because ResetTabs always leaves one focused tab for
        ' GoToURL to use.
        lRet = GoToURL("about:blank")

        Dim tmpLogOff As frmLogOff = New frmLogOff
        If Not bHidden Then tmpLogOff.ShowDialog(frmBrowser)

        Dim PC As PFdotNet = New PFdotNet
        Select Case nCloseMode
            Case CloseMode.cmEnd
                ' Each close path records its own AppState value before acting: "service" for
                ' exit, "restarting" for restart and "shutdown" for the three Windows actions.
                bTmp = SetAppStateFlag("service")
                PC = Nothing
                Application.Exit()
            Case CloseMode.cmRestart
                bTmp = SetAppStateFlag("restarting")
                PC = Nothing
                Application.Restart()
            Case CloseMode.cmReboot
                bTmp = SetAppStateFlag("shutdown")
                PC.RebootPC()
            Case CloseMode.cmPowerOff
                bTmp = SetAppStateFlag("shutdown")
                PC.ShutdownPC()
            Case CloseMode.cmWinLogOff
                bTmp = SetAppStateFlag("shutdown")
                PC.LogOffPC()
            Case Else
                PC = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Starts a support program from a fixed path, minimized with focus, only if that file exists,
    ''' and logs either way. It returns 1 when the program was started and 0 when the file is
    ''' missing. Shell returns without waiting for the program.
    ''' </summary>
    Function CallSupport() As Long
        Dim bTmp As Boolean
        If My.Computer.FileSystem.FileExists("C:\Program Files\CallSupport\CallSupport.exe") Then
            Shell("C:\Program Files\CallSupport\CallSupport.exe", AppWinStyle.MinimizedFocus)
            bTmp = fBootLog(0, "Call Support session started", modFileRoutines.StatusCode.CallSupport)
            Return 1
        Else
            bTmp = fBootLog(1, "Call Support not found on system.", modFileRoutines.StatusCode.CallSupportFailed)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Shows a modal dialog centred on frmBrowser only when bShowMsgs is True, then returns 1; it
    ''' returns 0 when messages are off. The icon is picked by image-list key from the MsgType
    ''' number, so the default mtDefault selects key "1".
    ''' </summary>
    Function ShowMessage(ByVal sText As String, Optional ByVal mtIcon As MsgType = MsgType.mtDefault, Optional ByVal sTitle As String = "") As Long
        If bShowMsgs Then
            Dim tmpMsg As frmMsgBox = New frmMsgBox
            tmpMsg.Text = sTitle
            tmpMsg.MsgIcon.Image = tmpMsg.imglistIcons.Images(CInt(mtIcon).ToString)
            tmpMsg.MsgIcon.Refresh()
            tmpMsg.MsgLabel.Text = sText
            tmpMsg.StartPosition = FormStartPosition.CenterParent
            tmpMsg.ShowDialog(frmBrowser)
            tmpMsg = Nothing
            ShowMessage = 1
        Else
            ShowMessage = 0
        End If

    End Function


#Region "Private Functions"
    ''' <summary>
    ''' Appends the pane to Webs, so MakeNewTab calls it right after adding the tab to keep the
    ''' indices aligned. The pane starts 24 pixels below the tab panel top and runs from the left
    ''' edge to the assistant panel, so its width works out to DisAstPanel.Left. Its height reaches
    ''' the bottom of the form. bEmpty True leaves it without a first navigation.
    ''' </summary>
    Private Function NewWebWnd(ByVal nTab As Integer, ByVal bEmpty As Boolean) As Boolean
        Dim tmpWeb As WebWnd = New WebWnd
        Webs.Add(tmpWeb)
        tmpWeb.TabNumber = nTab
        tmpWeb.Top = lTabTop + 24
        tmpWeb.Left = 0
        tmpWeb.Width = frmBrowser.Width - (frmBrowser.Width - frmBrowser.DisAstPanel.Left)
        tmpWeb.Height = frmBrowser.Height - tmpWeb.Top
        tmpWeb.Parent = frmBrowser
        tmpWeb.Visible = True
        If Not bEmpty Then
            tmpWeb.Navigate("about:blank")
        End If
        tmpWeb = Nothing
    End Function


#End Region

    ''' <summary>
    ''' Writes sState as the AppState string under a per-user key below SOFTWARE, creating that key
    ''' first if it is missing. It always returns True.
    ''' </summary>
    Function SetAppStateFlag(ByVal sState As String) As Boolean
        Dim myReg As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\WatchDog3", True)
        Dim restartReg As RegistryKey

        If myReg Is Nothing Then
            restartReg = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            restartReg.CreateSubKey("Selvalor\WatchDog3").Close()
            restartReg.Close()

            myReg = Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\WatchDog3", True)
        End If
        myReg.SetValue("AppState", sState)
        myReg.Close()

        Return True
    End Function

    ''' <summary>
    ''' Reads the Config and LogPath values from a per-user key below SOFTWARE, creating the key
    ''' when it is missing; an absent value reads as "default". Any other value is decrypted with
    ''' sCryptoKey, so the registry holds the folder paths in encrypted form. Config is a folder;
    ''' LoadDefaults appends the file name.
    ''' </summary>
    Function ReadMyReg() As RegStruct
        Dim myReg As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)
        Dim restartReg As RegistryKey
        Dim tmpStruct As RegStruct

        If myReg Is Nothing Then
            restartReg = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            restartReg.CreateSubKey("Selvalor\SimpleSurf3").Close()
            restartReg.Close()

            myReg = Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\SimpleSurf3", True)
        End If


        'Config file path
        Dim sStringRead As String = myReg.GetValue("Config", "default").ToString
        tmpStruct.sConfigPath = sStringRead
        myReg.Close()


        'Log file path
        myReg = Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)
        ' The key is opened again here because it was closed after Config was read.
        sStringRead = myReg.GetValue("LogPath", "default").ToString
        tmpStruct.sLogPath = sStringRead
        myReg.Close()

        Dim tmpCrypto = New clsCrypto
        If tmpStruct.sConfigPath <> "default" Then
            tmpStruct.sConfigPath = tmpCrypto.DecryptString128Bit(tmpStruct.sConfigPath, sCryptoKey)
        End If
        If tmpStruct.sLogPath <> "default" Then
            tmpStruct.sLogPath = tmpCrypto.DecryptString128Bit(tmpStruct.sLogPath, sCryptoKey)
        End If
        tmpCrypto = Nothing


        Return tmpStruct
    End Function

    ''' <summary>
    ''' Two folder paths, each either a real path or the text "default". For the config path,
    ''' LoadDefaults turns "default" into the application data folder.
    ''' </summary>
    Structure RegStruct
        Public sLogPath As String
        Public sConfigPath As String
    End Structure

End Module
