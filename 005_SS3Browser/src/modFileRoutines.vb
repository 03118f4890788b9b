Module modFileRoutines

    ''' <summary>
    ''' Values are written as numbers into bootlog.sev, so renumbering changes what existing logs
    ''' mean.
    ''' </summary>
    Public Enum StatusCode
        AppStarting = 1000
        AppLoadSettings = 1001
        AppStartComplete = 1002
        AppLogOff = 1003
        AppClose = 1004
        AppRestart = 1005
        AdminLogIn = 1020
        AdminOK = 1021
        AdminCancel = 1022
        AdminBadPW = 1023
        AdminTimeOut = 1024
        CallSupport = 1030
        CallSupportFailed = 1031
        PCReboot = 1010
        PCShutdown = 1011

        AppStartError = 5001
    End Enum

    ''' <summary>
    ''' An empty path switches off both URL and boot logging.
    ''' </summary>
    Dim sMyLogPath As String = fGetApplicationDataPath() & "\Logs"

    ''' <summary>
    ''' Returns False only when the folder could not be created; the registry is written in either
    ''' case.
    ''' </summary>
    Public Function fSetLogPath(Optional ByVal sPath As String = "default") As Boolean
        'need to return if there was no path specified (or an incorrect path)
        fSetLogPath = True

        ' Figure out where LogPath is stored
        If sPath = "default" Then sPath = sMyLogPath

        If My.Computer.FileSystem.DirectoryExists(sPath) = False Then
            'need to create a new directory
            Try
                My.Computer.FileSystem.CreateDirectory(sPath)
                sMyLogPath = sPath
            Catch exfdire As Exception
                ' Clearing the path disables logging, and the empty path is then stored in the
                ' registry below.
                sMyLogPath = ""
                fSetLogPath = False
            End Try
        Else
            'the path exists already
            sMyLogPath = sPath
        End If

        '===========LogPath has been set, now write to the registry

        Dim regkey1 As Microsoft.Win32.RegistryKey
        Dim objcrypto As clsCrypto

        regkey1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)

        If regkey1 Is Nothing Then
            regkey1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)

            regkey1.CreateSubKey("Selvalor\SimpleSurf3").Close()
            regkey1.Close()
            ' Registry key names are not case-sensitive, so this opens the key just created.
            regkey1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\SimpleSurf3", True)
        End If

        objcrypto = New clsCrypto

        regkey1.SetValue("LogPath", objcrypto.EncryptString128Bit(sMyLogPath, sCryptoKey))
        regkey1.Close()
        objcrypto = Nothing

    End Function

    Public Function fLogURL(ByVal sURL As String, ByVal sStatus As String) As Boolean
        Dim sFilename As String
        Dim sDataLine As String
        Dim sTime As String
        Dim fWebLog As System.IO.StreamWriter
        Dim sDataLineNew As String
        Dim sFilenameNew As String
        Dim sTimeNew As String
        Dim sStatusNew As String

        If sMyLogPath = "" Then ' no logging
            fLogURL = False
        Else ' logs get written, including website path and status as saved in database (0=good, other=bad)
            sTime = Format(Now, "dd/MM/yy HH:mm:ss")
            sDataLine = sTime & vbTab & vbTab & sStatus & vbTab & sURL
            sFilename = sMyLogPath & "\Web_" & Format(Now, "MMddyyyy") & ".txt"

            ''' reformatting log data to match other logs
            sStatusNew = "OK:"
            ' Any status other than "0", including an empty one, counts as banned.
            If sStatus <> "0" Then
                sStatusNew = "BANNED:"
            End If

            sTimeNew = Format(Now, "yyyy-MM-dd HH:mm:ss")
            sDataLineNew = sTimeNew & vbTab & sStatusNew & vbTab & sURL
            ' Year-first name, so the newer logs sort by date.
            sFilenameNew = sMyLogPath & "\web" & Format(Now, "yyyy-MM-dd") & ".log"

            ' Each visit goes to two daily files, the older tab-separated format and the newer
            ' ASCII one; if the first write fails, the second is skipped and False is returned.
            Try
                fWebLog = My.Computer.FileSystem.OpenTextFileWriter(sFilename, True)
                fWebLog.WriteLine(sDataLine)
                fWebLog.Close()

                fWebLog = My.Computer.FileSystem.OpenTextFileWriter(sFilenameNew, True, System.Text.ASCIIEncoding.ASCII)
                fWebLog.WriteLine(sDataLineNew)
                fWebLog.Close()
            Catch exlog As Exception
                fLogURL = False
                Exit Function
            End Try
            fLogURL = True
        End If
    End Function

    Public Function fBootLog(ByVal nErrorState As Integer, ByVal sMsg As String, ByVal scStatus As StatusCode) As Boolean
        Dim sTime As String
        Dim sFileName As String
        Dim fFileHandle As System.IO.StreamWriter

        If sMyLogPath = "" Then ' no boot logging
            fBootLog = False
        Else
            Try
                sTime = Format(Now, "dd/MM/yy|HH:mm:ss")
                sFileName = "bootlog.sev"
                fFileHandle = My.Computer.FileSystem.OpenTextFileWriter(sMyLogPath & "\" & sFileName, True)
                ' Five pipe-separated fields, since the time format holds a pipe between date and
                ' time; for example AdminOK is written as 1021.
                fFileHandle.WriteLine(sTime & "|" & nErrorState.ToString & "|" & CInt(scStatus).ToString & "|" & sMsg)
                fFileHandle.Close()
            Catch exlog As Exception
                fBootLog = False
                Exit Function
            End Try
            fBootLog = True
        End If
    End Function

    Public Function fGetApplicationDataPath(Optional ByVal sRemove As String = "") As String
        'This function will create the "Application data" directory for the current application.

        '       The application data...version directory
        '       is not created when the application starts.  However, choosing the 
        '       .UserAppDataPath property creates the folder for the app + version.
        Dim VelnemexBrowserPath As String = System.Windows.Forms.Application.UserAppDataPath
        Dim sFolder As String = "" ' used to store foldername and path
        Dim k As Integer
        For k = VelnemexBrowserPath.Length - 1 To 0 Step -1
            If VelnemexBrowserPath.Chars(k) = "\" Then
                sFolder = Left(VelnemexBrowserPath, k)
                Exit For
            End If
        Next

        ' With no backslash the whole path is kept.
        If sFolder = "" Then sFolder = VelnemexBrowserPath
        sFolder = Replace(sFolder, sRemove, "")

        fGetApplicationDataPath = sFolder

    End Function

    Public Function fLogPath() As String
        'needs to be used instead of the old global variable
        fLogPath = sMyLogPath

    End Function

End Module
