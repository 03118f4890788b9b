Imports NUnit.Framework
Imports SS3Browser

''' <summary>
''' The tests drive SS3Browser against a local HTTP server. They share the config and list files in
''' sData, the registry keys, the log files and modGlobal's Tabs and Webs collections, so each test
''' that opens a window writes its config and lists first.
''' </summary>
<TestFixture>
Public Class SS3BrowserTests
    ''' <summary>
    ''' The browser reads config3.xml and the three list files from this folder when it starts.
    ''' </summary>
    Private ReadOnly sData As String = modFileRoutines.fGetApplicationDataPath()
    Private oServer As Net.HttpListener
    Private sBase As String

    ''' <summary>Serves "<title>path</title>text of path" for every path but /missing (404), on loopback; /slow after 3 s.</summary>
    <OneTimeSetUp>
    Public Sub Serve()
        ' Next's upper bound is exclusive, so the port falls between 20000 and 39999.
        Dim nPort As Integer = New Random().Next(20000, 40000)
        oServer = New Net.HttpListener
        oServer.Prefixes.Add("http://127.0.0.1:" & nPort & "/")
        oServer.Start()
        Dim oAnswer As AsyncCallback = Nothing
        ' The delegate is declared first and assigned afterwards, so that the lambda can pass
        ' itself to BeginGetContext for the next request.
        oAnswer = Sub(ar As IAsyncResult)
                      Try
                          Dim c As Net.HttpListenerContext = oServer.EndGetContext(ar)
                          ' The next accept is queued before this request is answered, so a /slow
                          ' request sleeping 3 s does not hold up other requests.
                          oServer.BeginGetContext(oAnswer, Nothing)
                          ' The title is the path without its leading slash: /home gives the title
                          ' home, which Caption later compares against.
                          Dim sPath As String = c.Request.Url.AbsolutePath.TrimStart("/"c)
                          ' /missing still sends a body, but with status 404;
                          ' ButtonsGoWhereTheyShould expects that address to be logged as BANNED.
                          If sPath = "missing" Then c.Response.StatusCode = 404
                          If sPath = "slow" Then Threading.Thread.Sleep(3000)
                          ' Every page is the same template, so a tab's caption names the path it
                          ' loaded.
                          Dim b As Byte() = Text.Encoding.UTF8.GetBytes("<html><title>" & sPath & "</title><body>text of " & sPath & "</body></html>")
                          c.Response.OutputStream.Write(b, 0, b.Length)
                          c.Response.Close()
                      Catch ex As Exception
                      End Try
                  End Sub
        oServer.BeginGetContext(oAnswer, Nothing)
        sBase = "http://127.0.0.1:" & nPort & "/"
    End Sub

    <OneTimeTearDown>
    Public Sub StopServing()
        ' Closing the listener also ends the pending accept, whose EndGetContext then throws into
        ' the empty Catch.
        oServer.Close()
        Global.SS3Browser.My.MyProject.Forms.frmBrowser = Nothing
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Selvalor\SimpleSurf3", False)
    End Sub

    ''' <summary>A config3.xml with every element LoadDefaults reads, changed by sSet ("Element=value" each).</summary>
    Private Sub WriteConfig(ByVal ParamArray sSet() As String)
        Dim x As New XElement("Config")
        ' Each toolbar button gets its own flag (Search and Mail carry a Simple prefix) set to
        ' True, plus lbl, as and im elements holding its name, False and an empty string.
        For Each s As String In {"Back", "Forward", "Stop", "Refresh", "Home", "Print", "Search", "SearchPlus", "News", "Mail", "MailPlus", "NewTab", "Down", "Up", "LogOff", "Custom1", "Custom2", "Custom3", "Zout", "Zin", "Zrst"}
            x.Add(New XElement(If(s = "Search" Or s = "Mail", "Simple" & s, s), "True"), New XElement("lbl" & s, s), New XElement("as" & s, "False"), New XElement("im" & s, ""))
        Next
        For i As Integer = 1 To 4
            ' Four search and mail entries, with every MailPage left empty; urlCustom exists only
            ' for 1 to 3.
            x.Add(New XElement("SearchName" & i, "S" & i), New XElement("SearchPage" & i, sBase & "search" & i), New XElement("MailName" & i, "M" & i), New XElement("MailPage" & i, ""))
            If i < 4 Then x.Add(New XElement("urlCustom" & i, sBase & "custom" & i))
        Next
        ' The defaults come first and sSet after them, so SetElementValue lets an entry from the
        ' caller overwrite the default of the same name.
        For Each s As String In {"ShowToolBar=True", "ShowAddressBar=True", "HomePage=" & sBase & "home", "NewsPage=" & sBase & "news", "NewTabPage=" & sBase & "newtab",
                                 "SearchPage=" & sBase & "search", "MailPage=" & sBase & "mail", "KioskName=Kiosk", "TabMenu=True", "TabDblClick=True", "MailLinks=False",
                                 "MailServer=127.0.0.1", "ScrSvrGrace=5", "AdminUN=admin", "AdminPW=asecret", "ShowMsgs=False", "Disclaimer=", "DAst=True", "DAstVoice=False",
                                 "DAstZoom=True", "DAstVoiceIndex=0"}.Concat(sSet)
            ' The element name is cut at the first = and the value is the rest, so a URL
            ' containing = stays whole.
            x.SetElementValue(s.Split("="c)(0), s.Substring(s.IndexOf("="c) + 1))
        Next
        IO.Directory.CreateDirectory(sData)
        x.Save(IO.Path.Combine(sData, "config3.xml"))
    End Sub

    Private Sub WriteLists(ByVal sGood As String, ByVal sBad As String, ByVal sExt As String)
        ' Empty strings give empty lists, which let every address and extension through.
        IO.File.WriteAllText(IO.Path.Combine(sData, "goodURLs.txt"), sGood)
        IO.File.WriteAllText(IO.Path.Combine(sData, "badURLs.txt"), sBad)
        IO.File.WriteAllText(IO.Path.Combine(sData, "badExtensions.txt"), sExt)
    End Sub

    Private Sub WaitFor(ByVal bDone As Func(Of Boolean))
        ' Polls for up to 10 s, pumping messages so page loads and their events run on this
        ' thread; on timeout it simply returns and leaves the failure to the assertion that
        ' follows.
        Dim tEnd As Date = Now.AddSeconds(10)
        While Not bDone() AndAlso Now < tEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Function Caption(Optional ByVal nTab As Integer = 0) As String
        ' Tabs is 1-based, so 0 stands for the current tab, nCurTab.
        Return CType(modGlobal.Tabs(If(nTab = 0, modGlobal.nCurTab, nTab)), WebTab).TabCaption
    End Function

    ''' <summary>Starts a new main window the way the program does and waits for its first page.</summary>
    Private Function StartBrowser(ByVal sFirst As String) As frmBrowser
        ' With the default instance cleared, the next read of My.Forms.frmBrowser builds a fresh
        ' window.
        Global.SS3Browser.My.MyProject.Forms.frmBrowser = Nothing
        modGlobal.Tabs = New Collection
        modGlobal.Webs = New Collection
        ' Removing the browser's registry key keeps values from an earlier test from carrying
        ' over.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Selvalor\SimpleSurf3", False)
        Dim f As frmBrowser = Global.SS3Browser.My.MyProject.Forms.frmBrowser
        f.Show()
        ' Tab 1's caption comes from the page title, so it equals sFirst once that page has
        ' loaded.
        WaitFor(Function() Caption(1) = sFirst)
        Return f
    End Function

    Private Function LogText(ByVal sFile As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(modFileRoutines.fLogPath(), sFile))
    End Function

    <Test>
    Public Sub StartFollowsTheConfigAndOpensTheHomePage()
        WriteConfig("News=False", "DAstZoom=False")
        WriteLists("", "", "")
        ' Sets the state the watchdog would leave; a start of the browser must change it.
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Selvalor\WatchDog3", "AppState", "restarting")
        Dim f As frmBrowser = StartBrowser("home")
        ' The start hands the watch back to WatchDog3.
        Assert.That(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selvalor\WatchDog3", "AppState", ""), [Is].EqualTo("running"))
        Assert.That(Caption(), [Is].EqualTo("home"))
        Assert.That(f.NavCombo.Text, [Is].EqualTo(sBase & "home"))
        ' News=False hides the news button and DAstZoom=False the zoom-in button.
        Assert.That(f.btnNEWS.Visible, [Is].False)
        Assert.That(f.btnDAZoomIN.Visible, [Is].False)
        Assert.That(f.Text, [Is].EqualTo("Simple Surf"))
        ' Boot log lines carry |level|code|message: level 0 and code 1002 mark a config that was
        ' read.
        Assert.That(LogText("bootlog.sev"), Does.Contain("|0|1002|Reading XML from : '" & sData & "\config3.xml' complete."))
        ' The web log has one file per day, named by today's date, and records each allowed visit
        ' as OK, a tab and the address.
        Assert.That(LogText("web" & Format(Now, "yyyy-MM-dd") & ".log"), Does.Contain("OK:" & vbTab & sBase & "home"))

        ' With a disclaimer set, the first page is the disclaimer rather than the home page.
        WriteConfig("Disclaimer=" & sBase & "terms")
        f = StartBrowser("terms")
        ' The disclaimer page locks the bar until the user leaves it.
        Assert.That(f.AddressBar.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub ButtonsGoWhereTheyShould()
        WriteConfig()
        WriteLists("", "", "")
        Dim f As frmBrowser = StartBrowser("home")
        ' Buttons alternate with the path each should reach; a string waits for the current tab to
        ' show that caption before the next click. Back from search3 returns to custom2, and
        ' Forward goes back to search3.
        For Each o As Object In {f.btnNEWS, "news", f.btnSEARCH, "search", f.btnMail, "mail", f.btnCustom2, "custom2", f.ddSearch3, "search3", f.btnBACK, "custom2", f.btnFORWARD, "search3", f.btnHOME, "home"}
            If TypeOf o Is String Then
                WaitFor(Function() Caption() = o)
                Assert.That(Caption(), [Is].EqualTo(o))
            Else
                ' Late-bound, so the same call works for toolbar buttons and drop-down items.
                o.PerformClick()
            End If
        Next
        ' MailPage1 is written empty, and its drop-down item must be hidden.
        Assert.That(f.ddMail1.Visible, [Is].False)
        ' The server answers /missing with 404, and the navigation error is what gets logged as
        ' BANNED.
        modGlobal.GoToURL(sBase & "missing")
        WaitFor(Function() LogText("web" & Format(Now, "yyyy-MM-dd") & ".log").Contains("BANNED:" & vbTab & sBase & "missing"))
        Assert.That(LogText("web" & Format(Now, "yyyy-MM-dd") & ".log"), Does.Contain("BANNED:" & vbTab & sBase & "missing"))
    End Sub

    <Test>
    Public Sub RestrictedPagesAreStopped()
        WriteConfig()
        ' The allow list holds anything on the test server plus mailto: links; /bad is banned, and
        ' so is the .pdf extension.
        WriteLists(sBase & "*" & vbCrLf & "mailto:*", sBase & "bad", ".pdf")
        StartBrowser("home")
        For Each s As String In {"http://localhost/", sBase & "bad", sBase & "file.pdf"}
            modGlobal.GoToURL(s)
            Assert.That(Caption(), [Is].EqualTo("home"), s)
        Next
        ' A mailto: link on the page passes the lists, but with MailLinks False it is refused.
        Dim nLogged As Integer = LogText("web" & Format(Now, "yyyy-MM-dd") & ".log").Length
        ' Calling the control directly raises BeforeNavigate2, as a click on a link in the page
        ' would.
        CType(modGlobal.Webs(modGlobal.nCurTab), WebWnd).AxWebBrowser1.Navigate2("mailto:desk@lib.example")
        Assert.That(Caption(), [Is].EqualTo("home"))
        Assert.That(LogText("web" & Format(Now, "yyyy-MM-dd") & ".log").Substring(nLogged), Does.Not.Contain("mailto:"))
    End Sub

    <Test>
    Public Sub TabsOpenFocusAndClose()
        WriteConfig()
        WriteLists("", "", "")
        Dim f As frmBrowser = StartBrowser("home")
        ' 348 pixels hold two tabs; the positions below put them 150 apart, after 24 pixels for
        ' the left arrow.
        modGlobal.MaxTabs(348)
        f.btnNewTab.PerformClick()
        WaitFor(Function() Caption() = "newtab")
        ' The new tab becomes tab 2 and the current tab.
        Assert.That({modGlobal.Tabs.Count, modGlobal.nCurTab}, [Is].EqualTo({2, 2}))
        Assert.That(Caption(1), [Is].EqualTo("home"))
        ' The right arrow stays hidden while every tab fits.
        Assert.That(f.TabRight.Visible, [Is].False)
        ' Two tabs fit, so a third scrolls the strip to show the last two after the left arrow.
        f.cmsNewTab.PerformClick()
        Assert.That({f.TabLeft.Visible, f.TabRight.Visible, modGlobal.Tabs(1).Visible}, [Is].EqualTo({True, True, False}))
        Assert.That({modGlobal.Tabs(2).TabLeft, modGlobal.Tabs(3).TabLeft}, [Is].EqualTo({24, 174}))
        f.TabLeft.PerformClick()
        ' Scrolling left once shows tab 1 again at 0 and hides the left arrow.
        Assert.That({f.TabLeft.Visible, modGlobal.Tabs(1).Visible, modGlobal.Tabs(1).TabLeft}, [Is].EqualTo({False, True, 0}))
        modGlobal.FocusTab(1)
        Assert.That(f.NavCombo.Text, [Is].EqualTo(sBase & "home"))
        ' Closing tab 1 renumbers the rest, and the remaining tab becomes tab 1 and the current
        ' one.
        modGlobal.CloseTab(1)
        Assert.That({modGlobal.Tabs.Count, modGlobal.nCurTab}, [Is].EqualTo({2, 1}))
        Assert.That(Caption(), [Is].EqualTo("newtab"))
        ' ResetTabs leaves one tab, on the home page.
        modGlobal.ResetTabs()
        WaitFor(Function() Caption() = "home")
        Assert.That(modGlobal.Tabs.Count, [Is].EqualTo(1))
        Assert.That(Caption(), [Is].EqualTo("home"))
        ' A pop-up's tab, stopped before its first page arrives, has no document and no caption.
        modGlobal.MakeNewTab(True)
        modGlobal.FocusTab(2)
        modGlobal.GoToURL(sBase & "slow")
        f.btnSTOP.PerformClick()
        ' Stop cancels the download; when it completes, the control raises only DownloadComplete,
        ' which ends Loading... without a page.
        WaitFor(Function() Caption() <> "Loading...")
        Assert.That(Caption(), [Is].Empty)
    End Sub

    <Test>
    Public Sub AdminActionsNeedTheRightPassword()
        WriteConfig()
        WriteLists("", "", "")
        StartBrowser("home")
        ' With the key gone, any write that the command makes shows up as a new key.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Selvalor\WatchDog3", False)
        ' A wrong password must write nothing, so the key stays absent.
        modURLControl.ProcessActionCommand("action:shutdown=admin+wrong")
        Assert.That(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\WatchDog3"), [Is].Null)
        modURLControl.ProcessActionCommand("action:callsupport")
        ' With no support program present, the command logs level 1, code 1031.
        Assert.That(LogText("bootlog.sev"), Does.Contain("|1|1031|Call Support not found on system."))
        modURLControl.ProcessActionCommand("action:shutdown=admin+asecret")
        ' The right credentials write shutdown to AppState and leave one tab.
        Assert.That(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selvalor\WatchDog3", "AppState", ""), [Is].EqualTo("shutdown"))
        Assert.That(modGlobal.Tabs.Count, [Is].EqualTo(1))
        ' Before a config is read, the old built-in admin/asecret opens nothing.
        Dim d As AppDomain = AppDomain.CreateDomain("unread", Nothing, AppDomain.CurrentDomain.SetupInformation)
        d.DoCallBack(AddressOf ShutDownBeforeAnyConfig)
        ' running, the value the domain set before the command, shows the command did nothing.
        Assert.That(d.GetData("AppState"), [Is].EqualTo("running"))
        AppDomain.Unload(d)
    End Sub

    Private Shared Sub ShutDownBeforeAnyConfig()
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Selvalor\WatchDog3", "AppState", "running")
        modURLControl.ProcessActionCommand("action:shutdown=admin+asecret")
        AppDomain.CurrentDomain.SetData("AppState", Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Selvalor\WatchDog3", "AppState", ""))
    End Sub

    <Test>
    Public Sub MailLinkSendsThroughTheMailServer()
        WriteConfig()
        ' Reads the config here, so that the mail code takes MailServer=127.0.0.1.
        modGlobal.LoadDefaults()
        Dim sGot As New Text.StringBuilder
        ' Port 25 on loopback, where the mail code is expected to connect.
        Dim oSmtp As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 25)
        oSmtp.Start()
        ' A minimal SMTP server for one client: it greets with 220, records every line and answers
        ' 354 to DATA, then stays quiet through the message until the lone dot; every other line
        ' gets 250, until QUIT.
        oSmtp.BeginAcceptTcpClient(Sub(ar As IAsyncResult)
                                       Using c As Net.Sockets.TcpClient = oSmtp.EndAcceptTcpClient(ar), r As New IO.StreamReader(c.GetStream()), w As New IO.StreamWriter(c.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                                           w.WriteLine("220 test")
                                           Dim sLine As String = r.ReadLine(), bData As Boolean = False
                                           While sLine IsNot Nothing AndAlso Not sLine.StartsWith("QUIT")
                                               SyncLock sGot
                                                   sGot.AppendLine(sLine)
                                               End SyncLock
                                               If sLine.StartsWith("DATA") Then
                                                   bData = True
                                                   w.WriteLine("354 go")
                                               ElseIf Not bData Or sLine = "." Then
                                                   bData = False
                                                   w.WriteLine("250 ok")
                                               End If
                                               sLine = r.ReadLine()
                                           End While
                                           w.WriteLine("221 bye")
                                       End Using
                                   End Sub, Nothing)
        ' Fills in and sends the form the link opens, as a visitor would.
        Dim oTimer As New Timer With {.Interval = 100}
        ' Polls every 100 ms until frmMail is open, then fills it in and sends once; stopping the
        ' timer first keeps a later tick from sending again.
        AddHandler oTimer.Tick, Sub()
                                    Dim m As frmMail = Application.OpenForms.OfType(Of frmMail).FirstOrDefault()
                                    If m Is Nothing Then Return
                                    oTimer.Stop()
                                    Assert.That(m.TextBox2.ReadOnly And m.TextBox3.ReadOnly, [Is].True)
                                    m.TextBox1.Text = "visitor@kiosk.example"
                                    m.TextBox4.Text = "When do you open?"
                                    m.btnSend.PerformClick()
                                    m.Close()
                                End Sub
        oTimer.Start()
        ' The link's %20 is decoded, so the message carries Subject: Opening hours.
        modMail.SendThisMail("mailto:desk@lib.example?subject=Opening%20hours")
        oSmtp.Stop()
        Assert.That(sGot.ToString(), Does.Contain("RCPT TO:<desk@lib.example>").And.Contain("Subject: Opening hours").And.Contain("When do you open?"))
    End Sub

    <Test>
    Public Sub ListsFilterTheirLinesAndMatchWholeAddresses()
        Dim sWork As String = IO.Path.Combine(IO.Path.GetTempPath(), "ss3browser-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sWork)
        ' The blank line, the lone * and a. are not kept as patterns: other.example and a. are
        ' refused below, which a kept * or a. would allow.
        IO.File.WriteAllLines(IO.Path.Combine(sWork, "good"), {"http://*.good.example/*", "", "*", "a."})
        IO.File.WriteAllLines(IO.Path.Combine(sWork, "bad"), {"http://www.good.example/bad", "http://www.good.example/private/*"})
        ' *.PDF catches file.pdf despite the case and the query string, and a bare zip catches
        ' x.zip.
        IO.File.WriteAllLines(IO.Path.Combine(sWork, "ext"), {"*.PDF", ".exe", "zip"})
        Assert.That(modURLControl.LoadWebsites(IO.Path.Combine(sWork, "good")), [Is].True)
        Assert.That(modURLControl.LoadBlacklist(IO.Path.Combine(sWork, "bad")), [Is].True)
        Assert.That(modURLControl.LoadExtensions(IO.Path.Combine(sWork, "ext")), [Is].True)
        Assert.That(modURLControl.AllowWebsite("http://www.good.example/page"), [Is].True)
        ' about:blank passes though no pattern lists it.
        Assert.That(modURLControl.AllowWebsite("about:blank"), [Is].True)
        Assert.That(modURLControl.AllowWebsite("a."), [Is].False)
        Assert.That(modURLControl.AllowWebsite("http://other.example/"), [Is].False)
        ' Ban patterns ignore case and must match the whole address: /bad is refused while /page
        ' on the same host passes.
        Assert.That(modURLControl.AllowWebsite("HTTP://WWW.GOOD.EXAMPLE/BAD"), [Is].False)
        Assert.That(modURLControl.AllowWebsite("http://www.good.example/private/page"), [Is].False)
        Assert.That(modURLControl.AllowExtension("http://a/file.pdf"), [Is].False)
        Assert.That(modURLControl.AllowExtension("http://a/x.zip"), [Is].False)
        Assert.That(modURLControl.AllowExtension("http://a/file.pdf?x=1"), [Is].False)
        ' A missing file empties the list, and an empty list lets everything through.
        Assert.That(modURLControl.LoadWebsites(IO.Path.Combine(sWork, "none")), [Is].False)
        Assert.That(modURLControl.LoadBlacklist(IO.Path.Combine(sWork, "none")), [Is].False)
        Assert.That(modURLControl.LoadExtensions(IO.Path.Combine(sWork, "none")), [Is].False)
        Assert.That(modURLControl.AllowWebsite("http://other.example/"), [Is].True)
        Assert.That(modURLControl.AllowExtension("http://a/file.pdf"), [Is].True)
        IO.Directory.Delete(sWork, True)
    End Sub

    <Test>
    Public Sub SortMailToSplitsAddressAndSubject()
        ' The Subject key matches regardless of case, and %20 is decoded to a space.
        Dim d As modMail.MailData = modMail.SortMailTo("mailto:desk@lib.example?Subject=Opening%20hours")
        Assert.That(d.MailTo, [Is].EqualTo("desk@lib.example"))
        Assert.That(d.Subject, [Is].EqualTo("Opening hours"))
        d = modMail.SortMailTo("mailto:desk@lib.example")
        Assert.That(d.MailTo, [Is].EqualTo("desk@lib.example"))
        Assert.That(d.Subject, [Is].Empty)
        ' Text without the mailto: prefix throws ArgumentException.
        Assert.Throws(Of ArgumentException)(Sub() modMail.SortMailTo("mail"))
    End Sub

    <Test>
    Public Sub TabStripAndProgressBarRules()
        ' 1024 pixels hold six tabs.
        Assert.That(modGlobal.MaxTabs(1024), [Is].EqualTo(6))
        ' Uses the default window that is already there, or builds one.
        Dim f As frmBrowser = Global.SS3Browser.My.MyProject.Forms.frmBrowser
        ' Observed rules: a first argument of 0 gives a maximum of 10 with value 5, 3 and 7 give 7
        ' for both, and negative arguments give 0 for both.
        Assert.That(modGlobal.SetProgressBar(0, 5), [Is].True)
        Assert.That({f.NavProgBar.Maximum, f.NavProgBar.Value}, [Is].EqualTo({10, 5}))
        modGlobal.SetProgressBar(3, 7)
        Assert.That({f.NavProgBar.Maximum, f.NavProgBar.Value}, [Is].EqualTo({7, 7}))
        modGlobal.SetProgressBar(-1, -4)
        Assert.That({f.NavProgBar.Maximum, f.NavProgBar.Value}, [Is].EqualTo({0, 0}))
    End Sub

    <Test>
    Public Sub LoadDefaultsKeepsOptionalElementsAndReportsAFailure()
        WriteConfig()
        Dim sFile As String = IO.Path.Combine(sData, "config3.xml")
        Dim x As XElement = XElement.Load(sFile)
        ' Zin and DAstVoiceIndex are optional: without them LoadDefaults still returns 1, leaves
        ' btnZoomIN's text as it was and turns bDAssistant off.
        x.Element("Zin").Remove()
        x.Element("DAstVoiceIndex").Remove()
        ' AdminUN is stored encrypted with sCryptoKey and decrypts to boss; AdminPW, written as
        ' plain text, is taken as written.
        x.Element("AdminUN").Value = New clsCrypto().EncryptString128Bit("boss", modGlobal.sCryptoKey)
        x.Save(sFile)
        Dim f As frmBrowser = Global.SS3Browser.My.MyProject.Forms.frmBrowser
        f.btnZoomIN.Text = "before"
        Assert.That(modGlobal.LoadDefaults(), [Is].EqualTo(1))
        Assert.That(f.btnZoomIN.Text, [Is].EqualTo("before"))
        Assert.That(modGlobal.bDAssistant, [Is].False)
        Assert.That(modGlobal.sAUN, [Is].EqualTo("boss"))
        Assert.That(modGlobal.sAPW, [Is].EqualTo("asecret"))

        ' HomePage is required: without it LoadDefaults returns 0 and writes level 1, code 5001 as
        ' the last line of the boot log.
        x.Element("HomePage").Remove()
        x.Save(sFile)
        Assert.That(modGlobal.LoadDefaults(), [Is].EqualTo(0))
        Assert.That(LogText("bootlog.sev"), Does.EndWith("|1|5001|Reading XML from : '" & sData & "\config3.xml' failed." & Environment.NewLine))
    End Sub
End Class
