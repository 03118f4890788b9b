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
        MyWatchDog.sApplicationPath = "none"
        MyWatchDog.sUsername = "admin"
        MyWatchDog.sPassword = "asecret"
        Try
            Dim xSettings As XElement = XElement.Load(fGetDataPath("WatchDog3.xml"))
            MyWatchDog.sApplicationPath = xSettings.Element("ApplicationPath").Value
            MyWatchDog.sUsername = xSettings.Element("Username").Value
            MyWatchDog.sPassword = xSettings.Element("Password").Value
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the same element names loadXMLSettings reads.
    ''' </summary>
    Public Function saveXMLSettings() As Boolean
        Try
            Dim xSettings As New XElement("WatchDog3", New XElement("ApplicationPath", MyWatchDog.sApplicationPath), _
                New XElement("Username", MyWatchDog.sUsername), New XElement("Password", MyWatchDog.sPassword))
            xSettings.Save(fGetDataPath("WatchDog3.xml"))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one dated line to Activity.log beside the settings.
    ''' </summary>
    Public Function fActivityLog(ByVal sMsg As String) As Boolean
        Try
            IO.File.AppendAllText(fGetDataPath("Activity.log"), Now.ToString & " " & sMsg & vbCrLf)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A file in the program's data folder (Application.UserAppDataPath, which exists once read).
    ''' </summary>
    Public Function fGetDataPath(ByVal sFile As String) As String
        Return IO.Path.Combine(Application.UserAppDataPath, sFile)
    End Function
End Module
