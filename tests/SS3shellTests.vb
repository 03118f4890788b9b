Imports NUnit.Framework
Imports SS3shell

<TestFixture>
Public Class SS3shellTests
    ''' <summary>
    ''' Shared application data folder, not per-test. SetUp deletes its three files so each test
    ''' starts without them.
    ''' </summary>
    Private ReadOnly sData As String = Module1.fGetApplicationDataPath()
    Private sWork As String

    <SetUp>
    Public Sub SetUp()
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "ss3shell-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sWork)
        IO.Directory.CreateDirectory(sData)
        For Each s As String In {"Shell.xml", "ProgMan.ini", "Error.log"}
            ' File.Delete raises no error when the file is absent.
            IO.File.Delete(IO.Path.Combine(sData, s))
        Next
    End Sub

    ''' <summary>
    ''' Writes Shell.xml with every URL under sBase and every local path in the work folder. sUpdate
    ''' fills the update element.
    ''' </summary>
    Private Sub WriteShellXml(ByVal sBase As String, Optional ByVal sUpdate As String = "True")
        IO.File.WriteAllText(IO.Path.Combine(sData, "Shell.xml"),
            "<Shell><update>" & sUpdate & "</update><updateURL>" & sBase & "update.bin</updateURL>" &
            "<countURL>" & sBase & "count</countURL><updatePath>" & sWork & "/update.bin</updatePath>" &
            "<countPath>" & sWork & "</countPath><blacklistURL>" & sBase & "black.txt</blacklistURL>" &
            "<blacklist>" & sWork & "/badURLs.txt</blacklist></Shell>")
    End Sub

    ''' <summary>Serves each path's text on loopback under the update server's name; other paths give 404.</summary>
    Private Function Serve(ByVal oPages As Dictionary(Of String, String)) As Net.HttpListener
        Dim nPort As Integer = New Random().Next(20000, 40000)
        Dim oListener As New Net.HttpListener
        ' The wildcard host accepts requests whatever host name they carry, which the name in
        ' sBaseURL relies on.
        oListener.Prefixes.Add("http://*:" & nPort & "/")
        oListener.Start()
        Dim oAnswer As AsyncCallback = Nothing
        ' Declared before assignment so the lambda can queue the next accept with itself.
        oAnswer = Sub(ar As IAsyncResult)
                      Try
                          Dim c As Net.HttpListenerContext = oListener.EndGetContext(ar)
                          oListener.BeginGetContext(oAnswer, Nothing)
                          ' "/count" becomes "count", the key used in oPages.
                          Dim sKey As String = c.Request.Url.AbsolutePath.TrimStart("/"c)
                          If oPages.ContainsKey(sKey) Then
                              Dim b As Byte() = Text.Encoding.UTF8.GetBytes(oPages(sKey))
                              c.Response.OutputStream.Write(b, 0, b.Length)
                          Else
                              c.Response.StatusCode = 404
                          End If
                          c.Response.Close()
                      Catch ex As Exception
                      End Try
                  End Sub
        oListener.BeginGetContext(oAnswer, Nothing)
        ' Set as a side effect, so callers read sBaseURL only after Serve returns.
        sBaseURL = "http://www.shellhost.example:" & nPort & "/"
        Return oListener
    End Function
    Private sBaseURL As String

    Private Sub WaitFor(ByVal sFile As String)
        Dim n As Integer = 0
        ' Polls for up to 100 times 100 ms, about 10 s, and returns whether or not the file
        ' appeared; callers assert.
        While Not IO.File.Exists(sFile) AndAlso n < 100
            Threading.Thread.Sleep(100)
            n += 1
        End While
    End Sub

    <Test>
    Public Sub StartLaunchesEachProgManLineAndLogsTheOneThatFails()
        Dim sMarker As String = IO.Path.Combine(sWork, "started")
        ' The first line fails to launch and the second creates the marker. This proves a failure
        ' is logged and the lines after it still run.
        IO.File.WriteAllLines(IO.Path.Combine(sData, "ProgMan.ini"), {"/nonexistent/program", "touch " & sMarker})
        Module1.Main()
        WaitFor(sMarker)
        Assert.That(IO.File.Exists(sMarker), [Is].True)
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(sData, "Error.log")), Does.Contain("Failed to launch /nonexistent/program"))
    End Sub

    <Test>
    Public Sub UpdateFetchesBothFilesAndRecordsTheNewCount()
        Using oServer As Net.HttpListener = Serve(New Dictionary(Of String, String) From {
                {"count", "5"}, {"update.bin", "new update"}, {"black.txt", "bad.example"}})
            WriteShellXml(sBaseURL)
            IO.File.WriteAllText(IO.Path.Combine(sWork, "update.log"), "4")
            Module1.Main()
        End Using
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(sWork, "update.bin")), [Is].EqualTo("new update"))
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(sWork, "badURLs.txt")), [Is].EqualTo("bad.example"))
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(sWork, "update.log")).Trim(), [Is].EqualTo("5"))
        ' ProgMan.ini is missing, so the start logs that it could not read it.
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(sData, "Error.log")), Does.Contain("Failed to read"))
    End Sub

    <Test>
    Public Sub GetSettingsFallsBackOnAMissingElementAndABadCount()
        ' Missing elements make GetSettings return False, with bUpdate False and count -1.
        IO.File.WriteAllText(IO.Path.Combine(sData, "Shell.xml"), "<Shell><update>True</update></Shell>")
        Assert.That(Module1.GetSettings(), [Is].False)
        Assert.That(Module1.MyShell.bUpdate, [Is].False)
        Assert.That(Module1.MyShell.lCount, [Is].EqualTo(-1))

        WriteShellXml("http://www.shellhost.example/")
        Assert.That(Module1.GetSettings(), [Is].True)
        ' With no update.log the count is 0, and so it is for a non-numeric file.
        Assert.That(Module1.MyShell.lCount, [Is].EqualTo(0))
        IO.File.WriteAllText(IO.Path.Combine(sWork, "update.log"), "not a number")
        Assert.That(Module1.GetSettings(), [Is].True)
        Assert.That(Module1.MyShell.lCount, [Is].EqualTo(0))
        ' "12" followed by a line break is read as 12.
        IO.File.WriteAllText(IO.Path.Combine(sWork, "update.log"), "12" & vbCrLf)
        Assert.That(Module1.GetSettings(), [Is].True)
        Assert.That(Module1.MyShell.lCount, [Is].EqualTo(12))
    End Sub

    <Test>
    Public Sub TestForUpdatesReadsTheRemoteCount()
        Using oServer As Net.HttpListener = Serve(New Dictionary(Of String, String) From {{"count", "12"}, {"words", "twelve"}})
            WriteShellXml(sBaseURL)
            IO.File.WriteAllText(IO.Path.Combine(sWork, "update.log"), "12")
            Module1.GetSettings()
            ' Equal counts give NoUpdate. A 404 or a non-numeric body gives TestError.
            Assert.That(Module1.TestForUpdates(), [Is].EqualTo(Module1.UpdateTestResponse.NoUpdate))
            Module1.MyShell.sCountURL = sBaseURL & "missing"
            Assert.That(Module1.TestForUpdates(), [Is].EqualTo(Module1.UpdateTestResponse.TestError))
            Module1.MyShell.sCountURL = sBaseURL & "words"
            Assert.That(Module1.TestForUpdates(), [Is].EqualTo(Module1.UpdateTestResponse.TestError))
        End Using
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Only the work folder is removed; files in sData stay until the next SetUp deletes them.
        IO.Directory.Delete(sWork, True)
    End Sub
End Class
