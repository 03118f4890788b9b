''' <summary>
''' The kiosk browser's main window. Its buttons, menu items and address box hand each job to the
''' modGlobal function their names name.
''' </summary>
Public Class frmBrowser
    ''' <summary>
    ''' Created on the first Speak click and then kept, so SetVoice runs only once for the form's
    ''' life and a later change to nVoiceIndex does not reach a voice already made.
    ''' </summary>
    Private MyVoice As VoiceSynth

    Private Sub frmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each start hands the watch back to WatchDog3, which stops watching after a restart,
        ' service or shutdown state.
        SetAppStateFlag("running")
        ' Every flag and page address read below is read only after LoadDefaults has run, so
        ' moving any of these lines above it would use whatever the values were before.
        LoadDefaults()
        ' The assistant panel's left edge is where every web window stops.
        DisAstPanel.Visible = bDAssistant
        ' With the panel hidden, its left edge is moved to the client width so the tabs take the
        ' whole window; for example, a client width of 1024 gives a TabPanel 1024 wide.
        If Not bDAssistant Then DisAstPanel.Left = ClientSize.Width
        TabPanel.Width = DisAstPanel.Left
        ' These three zoom buttons on the assistant panel share their Click handlers with the
        ' toolbar zoom buttons, so hiding them removes only the duplicates.
        btnDAZoomIN.Visible = bDAZoomButs
        btnDAZoomOUT.Visible = bDAZoomButs
        btnDAZoomRST.Visible = bDAZoomButs
        btnDASpeak.Visible = bVoiceSynth
        ' MaxTabs must come after TabPanel.Width is set, because it is given the width that is
        ' left once the assistant panel has taken its share.
        MaxTabs(TabPanel.Width)

        ' Tabs are addressed from 1: the first tab made is focused as tab 1, and btnNewTab_Click
        ' focuses Tabs.Count for the newest.
        MakeNewTab()
        FocusTab(1)
        ' A non-empty disclaimer address replaces the home page at start; home is then reached
        ' only through the Home button.
        If sDisclaimerURL <> "" Then
            GoToURL(sDisclaimerURL)
        Else
            GoToURL(sHome)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the toolbar button and the context-menu item, so both always do the
    ''' same thing.
    ''' </summary>
    Private Sub btnBACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBACK.Click, cmsbwrBack.Click
        GoBack()
    End Sub

    Private Sub btnFORWARD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFORWARD.Click, cmsbwrForward.Click
        GoForward()
    End Sub

    Private Sub btnSTOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTOP.Click
        WebStop()
    End Sub

    Private Sub btnREFRESH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREFRESH.Click, cmsbwrRefresh.Click
        WebRefresh()
    End Sub

    Private Sub btnHOME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHOME.Click, cmsbwrHome.Click
        GoToURL(sHome)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintPage()
    End Sub

    Private Sub btnNEWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNEWS.Click
        GoToURL(sNews)
    End Sub

    ''' <summary>
    ''' Search, mail, the custom buttons and the search+ and mail+ items go to the page LoadDefaults
    ''' put in their Tag.
    ''' </summary>
    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEARCH.Click, btnMail.Click, btnCustom1.Click, btnCustom2.Click, btnCustom3.Click, ddSearch1.Click, ddSearch2.Click, ddSearch3.Click, ddSearch4.Click, ddMail1.Click, ddMail2.Click, ddMail3.Click, ddMail4.Click
        ' Tag is read late-bound from whichever control raised the click, so every control in the
        ' Handles list needs its Tag set before it can lead anywhere.
        GoToURL(sender.Tag)
    End Sub

    Private Sub btnNewTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTab.Click, cmsNewTab.Click
        ' This follows the same order as on load (make the tab, focus it, then navigate); after a
        ' third tab, for example, Tabs.Count is 3 and tab 3 is focused before sNewTabPage loads.
        MakeNewTab()
        FocusTab(Tabs.Count)
        GoToURL(sNewTabPage)
    End Sub

    Private Sub TabPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPanel.DoubleClick
        ' A double-click on the tab strip reuses the new-tab handler, and does so only when
        ' bDoTabDoubleClick is set.
        If bDoTabDoubleClick Then btnNewTab_Click(sender, e)
    End Sub

    Private Sub btnScrollDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScrollDown.Click
        ScrollDown()
    End Sub

    Private Sub btnScrollUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScrollUp.Click
        ScrollUp()
    End Sub

    Private Sub btnZoomIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIN.Click, btnDAZoomIN.Click
        ZoomIN()
    End Sub

    Private Sub btnZoomOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOUT.Click, btnDAZoomOUT.Click
        ZoomOUT()
    End Sub

    Private Sub btnZoomRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomRST.Click, btnDAZoomRST.Click
        ZoomRST()
    End Sub

    Private Sub btnDASpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDASpeak.Click
        If MyVoice Is Nothing Then
            MyVoice = New VoiceSynth
            MyVoice.SetVoice(nVoiceIndex)
        End If
        MyVoice.Say(GetText())
    End Sub

    Private Sub btnDAUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDAUp.Click
        ' The assistant arrows pass a direction to SmoothScroll, while the toolbar scroll buttons
        ' call ScrollUp and ScrollDown instead.
        SmoothScroll(SmoothScrollDirection.SSD_Up)
    End Sub

    Private Sub btnDADown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDADown.Click
        SmoothScroll(SmoothScrollDirection.SSD_Down)
    End Sub

    Private Sub btnDALeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDALeft.Click
        SmoothScroll(SmoothScrollDirection.SSD_Left)
    End Sub

    Private Sub btnDARight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDARight.Click
        SmoothScroll(SmoothScrollDirection.SSD_Right)
    End Sub

    Private Sub TabLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabLeft.Click
        ' Each arrow moves the tab strip one step, with -1 to the left and 1 to the right.
        ScrollTabs(-1)
    End Sub

    Private Sub TabRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabRight.Click
        ScrollTabs(1)
    End Sub

    Private Sub NavCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NavCombo.KeyDown
        ' Only the Enter key navigates, and the typed text goes to GoToURL just as it was entered.
        If e.KeyCode = Keys.Enter Then GoToURL(NavCombo.Text)
    End Sub

    ''' <summary>
    ''' Log Off ends the session: the PC logs off when the config asks for it, else the browser
    ''' starts again.
    ''' </summary>
    Private Sub btnLOGOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLOGOFF.Click
        If bLogOffPC Then
            ' A Windows log-off ends the whole session; the restart below only starts the browser
            ' again.
            CloseBrowser(CloseMode.cmWinLogOff)
        Else
            CloseBrowser(CloseMode.cmRestart)
        End If
    End Sub

End Class
