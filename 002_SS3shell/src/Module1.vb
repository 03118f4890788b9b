' Runs at startup: reads the shell settings from Shell.xml, and if updating is enabled it checks a
' remote count and downloads the update and blacklist files when that count is larger. It then
' launches each program listed in ProgMan.ini. GetSettings fills the shared MyShell structure,
' which TestForUpdates, Main and IncUpdateLog all read. TestForUpdates leaves the remote count in
' sLastUpdate, and IncUpdateLog then writes it to update.log. GetSettings reads that file as the
' local count on the next run.
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml

Module Module1
    Structure ShellSettings
        Public bUpdate As Boolean
        Public sUpdatePath As String
        Public sUpdateURL As String
        Public sBlackPath As String
        Public sBlackURL As String
        Public sCountURL As String
        Public sCountPath As String
        Public lCount As Long
    End Structure

    Enum UpdateTestResponse
        NoUpdate = 0
        UpdateAvailable = 1
        NoNetwork = 2
        TestError = 3
    End Enum

    ''' <summary>
    ''' Set only when TestForUpdates finds a larger remote count. IncUpdateLog writes it, so
    ''' IncUpdateLog must run after that result.
    ''' </summary>
    Dim sLastUpdate As String

    Public MyShell As ShellSettings

    Public Sub Main()
        ' Updates are fetched before the programs start; a failed update still starts them.
        Try
            ' AndAlso skips the network check when the settings could not be read, so the fallback
            ' count of -1 is never compared.
            If GetSettings() AndAlso MyShell.bUpdate Then
                If TestForUpdates() = UpdateTestResponse.UpdateAvailable Then
                    ' Waits up to 100000 ms to connect and overwrites any existing file at the
                    ' target path.
                    My.Computer.Network.DownloadFile(MyShell.sUpdateURL, MyShell.sUpdatePath, "", "", False, 100000, True)
                    My.Computer.Network.DownloadFile(MyShell.sBlackURL, MyShell.sBlackPath, "", "", False, 100000, True)
                    ' Runs only after both downloads succeed, because a failed download throws
                    ' past it into the empty Catch.
                    IncUpdateLog()
                End If
            End If
        Catch ex As Exception
        End Try
        StartApps()
    End Sub
    ''' <summary>
    ''' Returns the per-user application data path with its last segment removed. For example,
    ''' ...\Roaming\Co\Prod\1.0 becomes ...\Roaming\Co\Prod. If the path has no backslash, it is
    ''' kept whole.
    ''' </summary>
    Public Function fGetApplicationDataPath(Optional ByVal sRemove As String = "") As String
        Dim i As Integer
        Dim path As String = Application.UserAppDataPath
        Dim NewPath As String = ""
        For i = path.Length - 1 To 0 Step -1
            If path(i) = "\" Then
                NewPath = Left(path, i)
                Exit For
            End If
        Next
        If NewPath = "" Then NewPath = path
        NewPath = Replace(NewPath, sRemove, "")
        Return NewPath
    End Function

    Public Function GetSettings() As Boolean
        ' Create a new XML document.
        Dim xmlDoc As XmlDocument
        Dim sXMLFile As String

        Try
            ' Load the XML file.
            sXMLFile = fGetApplicationDataPath() & "\Shell.xml"
            xmlDoc = New XmlDocument()
            xmlDoc.Load(sXMLFile)

            ' The text is converted implicitly to Boolean. A missing element or text that is not a
            ' Boolean throws and reaches the fallback below.
            MyShell.bUpdate = xmlDoc.DocumentElement.Item("update").InnerText
            MyShell.sUpdateURL = xmlDoc.DocumentElement.Item("updateURL").InnerText
            MyShell.sCountURL = xmlDoc.DocumentElement.Item("countURL").InnerText
            MyShell.sUpdatePath = xmlDoc.DocumentElement.Item("updatePath").InnerText
            MyShell.sCountPath = xmlDoc.DocumentElement.Item("countPath").InnerText
            MyShell.sBlackURL = xmlDoc.DocumentElement.Item("blacklistURL").InnerText
            MyShell.sBlackPath = xmlDoc.DocumentElement.Item("blacklist").InnerText
            xmlDoc = Nothing

            ' update.log holds the last applied count on its first line. If the file is missing or
            ' unreadable, the local count is 0, so any positive remote count counts as an update.
            If My.Computer.FileSystem.FileExists(MyShell.sCountPath & "\update.log") Then
                Dim sFile As String = MyShell.sCountPath & "\update.log", sLine As String = "-1"
                Dim reader As StreamReader
                Try
                    reader = My.Computer.FileSystem.OpenTextFileReader(sFile)
                    sLine = reader.ReadLine()
                    reader.Close()
                    MyShell.lCount = CLng(sLine)
                Catch ex As Exception
                    MyShell.lCount = 0
                End Try
            Else
                MyShell.lCount = 0
            End If
            Return True
        Catch ex As Exception
            MyShell.bUpdate = False
            MyShell.sUpdateURL = ""
            MyShell.sCountURL = ""
            MyShell.sUpdatePath = ""
            MyShell.sCountPath = ""
            MyShell.sBlackURL = ""
            MyShell.sBlackPath = ""
            ' A count of -1 marks that the settings failed to load.
            MyShell.lCount = -1
            Return False
        End Try
    End Function

    Public Sub StartApps()
        Dim sProgMan As String = fGetApplicationDataPath() & "\ProgMan.ini", _
            sLogError As String = fGetApplicationDataPath() & "\Error.log"
        Dim sReader As StreamReader
        Dim sApp As String = ""
        Dim sWriter As StreamWriter
        Try
            sReader = My.Computer.FileSystem.OpenTextFileReader(sProgMan)
            ' Each line is one command line. A launch failure is logged and the loop moves on to
            ' the next line.
            Do Until sReader.EndOfStream
                sApp = sReader.ReadLine()
                Try
                    Shell(sApp, AppWinStyle.NormalFocus)
                Catch ex As Exception
                    sWriter = My.Computer.FileSystem.OpenTextFileWriter(sLogError, True)
                    sWriter.WriteLine(Now & " Failed to launch " & sApp)
                    sWriter.Close()
                End Try
            Loop
            sReader.Close()
        Catch ex As Exception
            sWriter = My.Computer.FileSystem.OpenTextFileWriter(sLogError, True)
            sWriter.WriteLine(Now & " Failed to read " & sProgMan)
            sWriter.Close()
        End Try
    End Sub

    Public Function TestForUpdates() As UpdateTestResponse
        Dim sCount As String
        If Not My.Computer.Network.IsAvailable Then Return UpdateTestResponse.NoNetwork
        If Not My.Computer.Network.Ping("www.shellhost.example") Then Return UpdateTestResponse.NoNetwork
        sCount = Inet.HTTPGET(MyShell.sCountURL)
        ' A reply starting with "#", or one that is not a number, is reported as a test error
        ' instead of being parsed.
        If Left(sCount, 1) = "#" Or Not IsNumeric(sCount) Then Return UpdateTestResponse.TestError
        ' Only a strictly larger remote count is an update, e.g. remote 5 over local 4.
        If CLng(sCount) > MyShell.lCount Then
            sLastUpdate = sCount
            Return UpdateTestResponse.UpdateAvailable
        Else
            Return UpdateTestResponse.NoUpdate
        End If
    End Function

    Public Function IncUpdateLog() As Boolean
        Try
            ' Passing False replaces the file, so it holds only the newest count, which
            ' GetSettings parses on the next start.
            Dim sWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(MyShell.sCountPath & "\update.log", False)
            sWriter.WriteLine(sLastUpdate)
            sWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
