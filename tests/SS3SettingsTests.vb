Imports NUnit.Framework
Imports SS3Settings

<TestFixture>
Public Class SS3SettingsTests
    ''' <summary>
    ''' Per-test work folder with a new GUID each run. It serves as both config and log root, and
    ''' TearDown deletes it with everything inside.
    ''' </summary>
    Private sWork As String
    ''' <summary>
    ''' Button texts that the timer clicks in order, one per tick. This is how the modal dialogs the
    ''' program opens get answered. Tests assert the queue is empty to prove that every expected
    ''' dialog appeared and took its answer.
    ''' </summary>
    Private oAnswers As New Queue(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it keeps firing inside a modal dialog's
    ''' message loop while PerformClick is blocked waiting for that dialog.
    ''' </summary>
    Private WithEvents oTimer As New Timer With {.Interval = 100}
    Private oServer As Net.HttpListener
    ''' <summary>
    ''' Paths the loopback server was asked for. Listener callbacks run on pool threads, so
    ''' additions are made under SyncLock.
    ''' </summary>
    Private oAsked As New List(Of String)
    Private sBase As String

    <SetUp>
    Public Sub SetUp()
        ' The "N" format gives 32 hex digits with no hyphens, so no two runs share a folder.
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "ss3settings-" & Guid.NewGuid().ToString("N"))
        ' Both paths are set before SetMyRegistry runs, so the program sees this test's folder;
        ' TearDown removes the same registry key.
        MyRegistry.sConfigPath = sWork
        MyRegistry.sLogPath = sWork & "/logs"
        SetMyRegistry()
        ' Both lists start empty in every test; EmptyListsAllowAllAndListsBlockTypesAndOtherSites
        ' depends on that.
        ClearExtensions()
        ClearWebsites()
        oTimer.Start()
    End Sub

    ''' <summary>Clicks, one a tick, the button or radio button of an open window whose text is next in the queue.</summary>
    Private Sub oTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles oTimer.Tick
        If oAnswers.Count = 0 Then Exit Sub
        ' ToList takes a copy, because a click can open or close forms and would otherwise change
        ' OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Peek rather than Dequeue: an answer stays queued until a window offering that text
            ' exists, so a dialog that opens several ticks later still receives it.
            Dim b As ButtonBase = Find(Of ButtonBase)(f, Function(c) c.Text = oAnswers.Peek())
            If b IsNot Nothing Then
                oAnswers.Dequeue()
                ' ButtonBase itself has no PerformClick, so the match is cast to the type that has
                ' one.
                If TypeOf b Is RadioButton Then CType(b, RadioButton).PerformClick() Else CType(b, Button).PerformClick()
                ' Only one click per tick, so a dialog opened by this click is answered on a later
                ' tick, in queue order.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first, pre-order search over the whole control tree. It returns the first control of
    ''' type T that bFits accepts, or Nothing when none does.
    ''' </summary>
    Private Function Find(Of T As Control)(ByVal c As Control, ByVal bFits As Func(Of Control, Boolean)) As T
        For Each o As Control In c.Controls
            If TypeOf o Is T AndAlso bFits(o) Then Return CType(o, T)
            ' Recursing into children reaches controls nested inside panels and user-control
            ' pages.
            Dim r As T = Find(Of T)(o, bFits)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>The window the program opens, the same instance modVerfiy reports to.</summary>
    Private ReadOnly Property Main As frmMain
        Get
            ' The My.Forms default instance stays the same while it is alive, and a new one is
            ' made on the next access after it is disposed.
            Return SS3Settings.My.MyProject.Forms.frmMain
        End Get
    End Property

    Private Function Page(Of T As Control)() As T
        ' Returns the first control of type T anywhere in the main window, so each page type has
        ' to appear there exactly once for the lookup to be unambiguous.
        Return Find(Of T)(Main, Function(c) True)
    End Function

    ''' <summary>
    ''' Answers must be queued before the action that opens the dialogs, because PerformClick does
    ''' not return until they are closed.
    ''' </summary>
    Private Sub Answer(ByVal ParamArray sTexts() As String)
        For Each s As String In sTexts
            oAnswers.Enqueue(s)
        Next
    End Sub

    ''' <summary>Answers each path with 200 on loopback and records the paths asked for.</summary>
    Private Sub Serve()
        ' Random.Next excludes its upper bound, so the port lies in 20000 to 39999.
        Dim nPort As Integer = New Random().Next(20000, 40000)
        oServer = New Net.HttpListener
        ' A localhost prefix keeps the listener on loopback only.
        oServer.Prefixes.Add("http://localhost:" & nPort & "/")
        oServer.Start()
        sBase = "http://localhost:" & nPort & "/"
        ' The variable is declared first so the lambda can refer to itself when it queues the next
        ' accept.
        Dim oReply As AsyncCallback = Nothing
        oReply = Sub(ar As IAsyncResult)
                     Try
                         Dim c As Net.HttpListenerContext = oServer.EndGetContext(ar)
                         ' The next accept is queued before this request is handled, so
                         ' overlapping requests from the URL tests are still served.
                         oServer.BeginGetContext(oReply, Nothing)
                         SyncLock oAsked
                             oAsked.Add(c.Request.Url.AbsolutePath)
                         End SyncLock
                         ' Closing without setting a status sends 200 with an empty body.
                         c.Response.Close()
                     Catch ex As Exception
                     End Try
                 End Sub
        oServer.BeginGetContext(oReply, Nothing)
    End Sub

    ''' <summary>Shows the settings window on a config3.xml in the work folder whose pages all point at the loopback server.</summary>
    Private Function ShowOnLoopback() As frmMain
        Serve()
        CreateDefaultConfig(sWork)
        IO.File.WriteAllText(sWork & "/config3.xml", Text.RegularExpressions.Regex.Replace(Config(), ">(http://[^<]*|about:blank)<", ">" & sBase & "page<"))
        ' The file is rewritten before the window is first shown, so the last-saved settings
        ' already point at the server.
        Dim f As frmMain = Main
        f.Show()
        Return f
    End Function

    Private Function Config() As String
        Return IO.File.ReadAllText(sWork & "/config3.xml")
    End Function

    <Test>
    Public Sub StartWithoutConfigYesCreatesTheDefaultAndFillsThePages()
        ' The fresh folder has no config3.xml, so showing the window asks whether to create one,
        ' and the queued Yes answers that question.
        Answer("Yes")
        Main.Show()
        Assert.That(IO.File.Exists(sWork & "/config3.xml"), [Is].True)
        Assert.That(Page(Of ucBasicWebSettings).TextBox1.Text, [Is].EqualTo(MyConfig.urlHome))
        Assert.That(MyConfig.sUsername, [Is].EqualTo("admin"))
        ' An empty queue proves the question was actually shown and answered.
        Assert.That(oAnswers, [Is].Empty)
    End Sub

    <Test>
    Public Sub SaveTestsEachPageThenWritesRegistryConfigAndLists()
        ShowOnLoopback()
        ' The news page is placed under the server, so a URL test requests "/news" and can be told
        ' apart from the rewritten "/page" entries.
        Page(Of ucBasicWebSettings).TextBox3.Text = sBase & "news"
        Page(Of ucToolbarButtons).bsHome.ButtonText = "Start"
        Page(Of ucAdmin).TextBox1.Text = "boss"
        Page(Of ucAdmin).TextBox2.Text = "letmein"
        AddExtension("exe")
        AddWebsite(sBase & "*")
        ' "Do not verify URLs" starts ticked: no page is requested.
        Answer("OK")
        Main.tsbSaveSettings.PerformClick()
        ' With verification off, the save must not have contacted the server at all.
        Assert.That(oAsked, [Is].Empty)
        ' The admin name must not appear as plain text in the file.
        Assert.That(Config(), Does.Contain("<NewsPage>" & sBase & "news</NewsPage>").And.Contains("<lblHome>Start</lblHome>").And.Not.Contains("boss"))
        ' Unticking the box makes the second save test each page, which produces requests for both
        ' "/news" and "/page".
        Main.CheckBox1.Checked = False
        Answer("OK")
        Main.tsbSaveSettings.PerformClick()
        Assert.That(oAnswers, [Is].Empty)
        Assert.That(oAsked, Does.Contain("/news").And.Contains("/page"))
        ' Registry and config are reloaded from disk, so the asserts check saved values and not
        ' the values still held in memory.
        ReadMyReg()
        LoadDefaults()
        Assert.That(MyConfig.sUsername & " " & MyConfig.sPassword, [Is].EqualTo("boss letmein"))
        Assert.That(IO.File.ReadAllLines(sWork & "/badExtensions.txt"), [Is].EqualTo({"exe"}))
        Assert.That(IO.File.ReadAllLines(sWork & "/goodURLs.txt"), [Is].EqualTo({sBase & "*"}))
        Dim oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3")
        ' The registry Config value is stored encrypted and decrypts back to the work folder.
        Assert.That(New clsCrypto().DecryptString128Bit(oKey.GetValue("Config").ToString, sCryptoKey), [Is].EqualTo(sWork))
    End Sub

    <Test>
    Public Sub SaveWithAFailedTestOrARefusedWarningWritesNothing()
        ShowOnLoopback()
        Main.CheckBox1.Checked = False
        Dim sBefore As String = Config()
        ' Nothing serves this loopback port, so the home page test fails.
        Page(Of ucBasicWebSettings).TextBox1.Text = "http://localhost:1/"
        ' This folder does not exist, which raises the log-path warning.
        Page(Of ucLogsAndFiles).TextBox2.Text = sWork & "/nolog"
        ' Order matters: "No" refuses the warning, and "OK" then closes the result message.
        Answer("No", "OK")
        Main.tsbSaveSettings.PerformClick()
        Assert.That(oAnswers, [Is].Empty)
        ' Last() takes the most recently opened verifying window.
        Dim vForm As frmVerifying = Application.OpenForms.OfType(Of frmVerifying).Last()
        Assert.That(vForm.TB1.Text, Does.Contain("Home Page : Test Failed.").And.Contains("Log file path does not exist").And.Contains("No File type restrictions").And.Contains("User stopped this save"))
        vForm.Close()
        ' A refused save writes nothing: the config text is unchanged, no extension list exists,
        ' and the registry still holds the log path from SetUp.
        Assert.That(Config(), [Is].EqualTo(sBefore))
        Assert.That(IO.File.Exists(sWork & "/badExtensions.txt"), [Is].False)
        Assert.That(ReadMyReg().sLogPath, [Is].EqualTo(sWork & "/logs"))
    End Sub

    <Test>
    Public Sub ResetDefaultsOrLastSavedChangeTheFormAndCancelLeavesIt()
        Dim f As frmMain = ShowOnLoopback()
        Dim oBox As TextBox = Page(Of ucBasicWebSettings).TextBox1
        oBox.Text = "http://www.changed.example/"
        ' Cancel in the reset dialog must leave the edited text untouched.
        Answer("Cancel")
        f.tsbReset.PerformClick()
        Assert.That(oBox.Text, [Is].EqualTo("http://www.changed.example/"))
        ' The first text is a radio option, clicked through the RadioButton branch of the timer;
        ' the two OKs confirm and dismiss.
        Answer("Restore the last saved settings", "OK", "OK")
        f.tsbReset.PerformClick()
        ' "Last saved" means the rewritten loopback file, so the box gets back sBase plus "page".
        Assert.That(oBox.Text, [Is].EqualTo(sBase & "page"))
        Answer("Reset to the default settings", "OK", "OK")
        f.tsbReset.PerformClick()
        Assert.That(oBox.Text, [Is].EqualTo(DefaultReset().urlHome))
        Assert.That(oAnswers, [Is].Empty)
    End Sub

    <Test>
    Public Sub CloseWithUnsavedChangesAsksAndYesSavesAsSaveDoes()
        Dim f As frmMain = ShowOnLoopback()
        Page(Of ucAdmin).TextBox1.Text = "boss"
        Page(Of ucAdmin).TextBox2.Text = "letmein"
        AddExtension("exe")
        f.CheckBox1.Checked = False
        Page(Of ucBasicWebSettings).TextBox3.Text = "http://localhost:1/"
        Page(Of ucToolbarButtons).bsHome.ButtonText = "Start"
        Dim sBefore As String = Config()
        ' A page that fails its test stops the save, and the window stays open with the edits.
        Answer("Yes", "OK")
        ' Closing with unsaved edits asks whether to save. "Yes" runs the same checks as Save, and
        ' "OK" dismisses the result.
        f.Close()
        ' Still visible means the failed save cancelled the close.
        Assert.That(f.Visible, [Is].True)
        Assert.That(Config(), [Is].EqualTo(sBefore))
        ' The news page is moved under the server, so the second attempt passes its test and the
        ' window closes.
        Page(Of ucBasicWebSettings).TextBox3.Text = sBase & "other"
        Answer("Yes", "OK")
        f.Close()
        Assert.That(oAnswers, [Is].Empty)
        Assert.That(Config(), Does.Contain("<NewsPage>" & sBase & "other</NewsPage>").And.Contains("<lblHome>Start</lblHome>"))
    End Sub

    <Test>
    Public Sub WithNoSpeechVoicesTheWindowOpensWithoutError()
        ' espeak-ng's data without its voices, as on a machine that has none.
        Dim oInfo As Process = Process.Start(New ProcessStartInfo("espeak-ng", "--version") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The text after "Data at: " in the version output is the data folder path; element 1 is
        ' the part after the first occurrence, trimmed of the line break.
        Dim sData As String = oInfo.StandardOutput.ReadToEnd().Split({"Data at: "}, StringSplitOptions.None)(1).Trim()
        IO.Directory.CreateDirectory(sWork & "/espeak-ng-data")
        ' Only phoneme and intonation files are copied, with no voices folder, so the engine
        ' starts but lists no voices.
        For Each s As String In {"phontab", "phonindex", "phondata", "intonations"}
            IO.File.Copy(sData & "/" & s, sWork & "/espeak-ng-data/" & s)
        Next
        ' This names the parent folder of espeak-ng-data. TearDown clears it so other tests use
        ' the real data again.
        Environment.SetEnvironmentVariable("ESPEAK_DATA_PATH", sWork)
        Dim oErrors As New List(Of Exception)
        ' Collects exceptions that Windows Forms reports through Application.ThreadException while
        ' the window opens, so they can be asserted instead of lost.
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(o, a) oErrors.Add(a.Exception)
        AddHandler Application.ThreadException, oCatch
        ShowOnLoopback()
        RemoveHandler Application.ThreadException, oCatch
        Assert.That(oErrors, [Is].Empty)
        Dim oPage As ucAccessibility = Page(Of ucAccessibility)()
        Assert.That(oPage.lstBxVoices.Items.Count, [Is].EqualTo(0))
        ' Set Voice then leaves the voice setting as it was.
        Main.tsbUserInterface.PerformClick()
        oPage.checkShowDAst.Checked = True
        oPage.Button1.PerformClick()
        ' With nothing to pick, Set Voice keeps index 0.
        Assert.That(MyConfig.nDAstVoiceIndex, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub LoadDefaultsNeedsTheRequiredElementsOnlyAndAsksForAMissingFile()
        CreateDefaultConfig(sWork)
        Dim s As String = Config()
        ' One optional element is removed and one number is made non-numeric. Both fall back to
        ' defaults and the load still returns 1.
        IO.File.WriteAllText(sWork & "/config3.xml", s.Replace("<LogOffPC>False</LogOffPC>", "").Replace("<AllowedTime>600</AllowedTime>", "<AllowedTime>ten</AllowedTime>"))
        ' Preset to True so the assert proves the missing element was replaced by its default
        ' False.
        MyConfig.bLogOffPC = True
        Assert.That(LoadDefaults(), [Is].EqualTo(1))
        Assert.That(MyConfig.bLogOffPC, [Is].False)
        ' The non-numeric "ten" falls back to 600.
        Assert.That(MyConfig.nAllowedTime, [Is].EqualTo(600))
        ' A plain password, as the default file holds it, is kept when it does not decrypt.
        Assert.That(MyConfig.sPassword, [Is].EqualTo("asecret"))
        ' Renaming a required element makes LoadDefaults return 0.
        IO.File.WriteAllText(sWork & "/config3.xml", s.Replace("<HomePage>", "<Home2>").Replace("</HomePage>", "</Home2>"))
        Assert.That(LoadDefaults(), [Is].EqualTo(0))
        ' A non-boolean value fails the load, unlike the bad number above.
        IO.File.WriteAllText(sWork & "/config3.xml", s.Replace("<Back>True</Back>", "<Back>maybe</Back>"))
        Assert.That(LoadDefaults(), [Is].EqualTo(0))
        IO.File.Delete(sWork & "/config3.xml")
        ' The file is now missing, so each call asks a question. "Yes" makes the first call return
        ' 2, and "No" makes the second return 3.
        Answer("Yes", "No")
        Assert.That(LoadDefaults(), [Is].EqualTo(2))
        Assert.That(LoadDefaults(), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub SaveCurrentConfigThenLoadDefaultsGivesTheSameConfig()
        MyConfig = DefaultReset()
        MyConfig.sUsername = "boss"
        MyConfig.btnZoomIN.AutoSize = False
        MyConfig.nAllowedTime = 90
        MyConfig.dnMailPlus3.plusTitle = "Mail three"
        ' The ampersand and angle brackets check that values are escaped on save and restored on
        ' load.
        MyConfig.urlHome = "http://www.example.com/find?q=a&b=<c>"
        Dim oSaved As ConfigStruct = MyConfig
        Assert.That(SaveCurrentConfig(sWork), [Is].EqualTo(1))
        MyConfig = New ConfigStruct
        Assert.That(LoadDefaults(), [Is].EqualTo(1))
        ' The whole structure is compared, so every field has to survive the save and load round
        ' trip.
        Assert.That(MyConfig, [Is].EqualTo(oSaved))
    End Sub

    <Test>
    Public Sub CryptoRoundTripsAndPlainTextGivesError()
        Dim c As New clsCrypto
        Dim sSecret As String = c.EncryptString128Bit("C:\Simple Surf 3", sCryptoKey)
        Assert.That(sSecret, [Is].Not.EqualTo("C:\Simple Surf 3"))
        Assert.That(c.DecryptString128Bit(sSecret, sCryptoKey), [Is].EqualTo("C:\Simple Surf 3"))
        ' A string that was never encrypted gives an "#ERROR" result instead of throwing, and so
        ' does decrypting with another key.
        Assert.That(c.DecryptString128Bit("asecret", sCryptoKey), Does.StartWith("#ERROR"))
        Assert.That(c.DecryptString128Bit(sSecret, "another key"), Does.StartWith("#ERROR"))
    End Sub

    <Test>
    Public Sub VerifyURLWantsTwoDotsAPathAndNoBackslash()
        ' A leading "*" scheme is accepted. A host with one dot ("example.com") or a backslash in
        ' the path is rejected.
        Assert.That(VerifyURL("http://www.example.com/*"), [Is].True)
        Assert.That(VerifyURL("https://www.example.com/a"), [Is].True)
        Assert.That(VerifyURL("*://www.example.com/*"), [Is].True)
        Assert.That(VerifyURL("http://example.com/*"), [Is].False)
        Assert.That(VerifyURL("http://www.example.com/a\b"), [Is].False)
    End Sub

    <Test>
    Public Sub ImportsKeepTwoToFourLetterTypesAndMakeSitesIntoPatterns()
        Dim sFile As String = IO.Path.Combine(sWork, "import.txt")
        ' Entries are split on commas and dots are stripped: "*.exe, .zip" gives exe and zip,
        ' "(a)" has one letter and "jpeg2" has five, and "tiff" is kept, which makes 3.
        IO.File.WriteAllLines(sFile, {"*.exe, .zip", "(a)", "jpeg2", "tiff"})
        Assert.That(ImportFilesFromFile(sFile), [Is].EqualTo(1))
        Assert.That(RFSFilesCount(), [Is].EqualTo(3))
        ' A bare host becomes a pattern covering its pages, a URL with "*" is kept, and "nodots"
        ' is rejected, which makes 2.
        IO.File.WriteAllLines(sFile, {"www.example.com", "https://www.example.org/news/*", "nodots"})
        Assert.That(ImportSitesFromFile(sFile), [Is].EqualTo(1))
        Assert.That(RFSURLsCount(), [Is].EqualTo(2))
        Assert.That(AllowWebsite("http://www.example.com/page"), [Is].True)
        Assert.That(AllowWebsite("https://www.example.org/news/today"), [Is].True)
        Assert.That(AllowWebsite("http://nodots/"), [Is].False)
        ' A file with nothing valid returns 2 and leaves both lists as they were. A missing file
        ' returns 0.
        IO.File.WriteAllLines(sFile, {"a", "jpeg2"})
        Assert.That(ImportFilesFromFile(sFile), [Is].EqualTo(2))
        Assert.That(ImportSitesFromFile(sFile), [Is].EqualTo(2))
        Assert.That(RFSFilesCount() & " " & RFSURLsCount(), [Is].EqualTo("3 2"))
        Assert.That(ImportFilesFromFile(sFile & ".missing"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub EmptyListsAllowAllAndListsBlockTypesAndOtherSites()
        ' With both lists empty, everything is allowed.
        Assert.That(AllowExtension("http://www.example.com/setup.exe") And AllowWebsite("http://www.example.com/"), [Is].True)
        LoadDefaultExtension()
        AddWebsite("http://www.example.com/*")
        ' Extension checks ignore case and the query string, and host matching ignores case.
        Assert.That(AllowExtension("http://www.example.com/SETUP.EXE"), [Is].False)
        Assert.That(AllowExtension("http://www.example.com/setup.exe?v=2"), [Is].False)
        Assert.That(AllowExtension("http://www.example.com/page.html"), [Is].True)
        Assert.That(AllowWebsite("http://WWW.example.com/a"), [Is].True)
        Assert.That(AllowWebsite("http://www.other.com/a"), [Is].False)
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Leftover answers from a failed test are cleared so they cannot answer the close
        ' question.
        oAnswers.Clear()
        ' "No" declines a save if closing the window asks; the timer is still running at this
        ' point to click it.
        Answer("No")
        ' Checked first, because reading Main after the window has been disposed would create a
        ' new one.
        If Application.OpenForms.OfType(Of frmMain).Any() Then Main.Close()
        oAnswers.Clear()
        oTimer.Stop()
        If oServer IsNot Nothing Then oServer.Close()
        oServer = Nothing
        oAsked.Clear()
        Environment.SetEnvironmentVariable("ESPEAK_DATA_PATH", Nothing)
        If IO.Directory.Exists(sWork) Then IO.Directory.Delete(sWork, True)
        ' Passing False means a key that is already missing raises no error.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Selvalor\SimpleSurf3", False)
    End Sub
End Class
