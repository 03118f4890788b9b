''' <summary>
''' Shared state of the monitor: its settings, the last log-in attempt, the tray and program states,
''' and the settings file and activity log in the program's data folder.
''' </summary>
Module modGlobs
    Public MyWatchDog As WatchDogSettings
    Public LogInAttempt As LogInSettings
    Public tsStatus As TrayState
    Public bAllowClose As Boolean = False
    Public bPaused As Boolean = False

    Enum TrayState
        Running
        Paused
        Service
        Warning
    End Enum

    Enum AppStatus
        Running
        Restarting
        Service
        ClosingWindows
    End Enum

    Structure WatchDogSettings
        Dim sApplicationPath As String
        Dim sUsername As String
        Dim sPassword As String
    End Structure

    Structure LogInSettings
        Dim sUsername As String
        Dim sPassword As String
    End Structure

    ''' <summary>
    ''' Starts from the defaults Form1 warns about ("none", "admin", "asecret"). With no settings
    ''' file, or one that lacks an element, the result is False.
    ''' </summary>
    Public Function loadXMLSettings() As Boolean
        Dim XmlDoc As New XmlDocument
        Dim sFilePath As String = Application.UserAppDataPath & "\WatchDog3.xml"
        MyWatchDog.sApplicationPath = "none"
        MyWatchDog.sUsername = "admin"
        MyWatchDog.sPassword = "asecret"
        Try
            XmlDoc.Load(sFilePath)
            MyWatchDog.sApplicationPath = XmlDoc.DocumentElement.Item("ApplicationPath").InnerText
            MyWatchDog.sUsername = XmlDoc.DocumentElement.Item("Username").InnerText
            MyWatchDog.sPassword = XmlDoc.DocumentElement.Item("Password").InnerText
            XmlDoc = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the same element names loadXMLSettings reads, each value escaped so that any text
    ''' reads back.
    ''' </summary>
    Public Function saveXMLSettings() As Boolean
        Dim sXML As String = ""
        sXML = "<WatchDog3>" & vbCrLf & _
            vbTab & "<ApplicationPath>" & Security.SecurityElement.Escape(MyWatchDog.sApplicationPath) & "</ApplicationPath>" & vbCrLf & _
            vbTab & "<Username>" & Security.SecurityElement.Escape(MyWatchDog.sUsername) & "</Username>" & vbCrLf & _
            vbTab & "<Password>" & Security.SecurityElement.Escape(MyWatchDog.sPassword) & "</Password>" & vbCrLf & _
            "</WatchDog3>"
        Dim sFilePath As String = Application.UserAppDataPath & "\WatchDog3.xml"
        Try
            Dim objWriter As System.IO.StreamWriter
            ' False overwrites any existing file instead of appending to it.
            objWriter = My.Computer.FileSystem.OpenTextFileWriter(sFilePath, False)
            objWriter.WriteLine(sXML)
            objWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one dated line to Activity.log beside the settings.
    ''' </summary>
    Public Function fActivityLog(ByVal sMsg As String) As Boolean
        Dim sFilePath As String = Application.UserAppDataPath & "\Activity.log"
        Try
            Dim objWriter As System.IO.StreamWriter
            objWriter = My.Computer.FileSystem.OpenTextFileWriter(sFilePath, True)
            objWriter.WriteLine(Now.ToString & " " & sMsg)
            objWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
