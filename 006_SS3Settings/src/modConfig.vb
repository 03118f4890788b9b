Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml
''' <summary>
''' Holds the program's settings as module-level state that every caller shares. MyRegistry carries
''' the two folder paths kept under the current user's registry key, and MyConfig carries the
''' settings read from config3.xml in the config folder. ReadMyReg's result should be stored in
''' MyRegistry before LoadDefaults runs, because LoadDefaults builds the file path from
''' MyRegistry.sConfigPath. SaveCurrentConfig and CreateDefaultConfig write the same element names
''' that LoadDefaults reads. This module declares the Backup and LastSaved copies but never assigns
''' them.
''' </summary>
Module modConfig
    'windows registry stuff below
    Public MyRegistry As RegStruct
    ''' <summary>
    ''' Structures are value types, so assigning MyRegistry to BackupReg or LastSavedReg copies both
    ''' paths. Later edits to one do not show in the other.
    ''' </summary>
    Public BackupReg As RegStruct
    ''' <summary>
    ''' Same value-copy rule as BackupReg. Nothing in this module reads or writes it.
    ''' </summary>
    Public LastSavedReg As RegStruct

    'load registry entries to get path for files etc....
    Public Function ReadMyReg() As RegStruct
        Dim MyReg As Microsoft.Win32.RegistryKey
        ' Created only after both raw registry values are read, and used only for the two
        ' decrypts.
        Dim tmpCrypt As clsCrypto
        ' A local structure, so the caller receives its own copy. ReadMyReg never writes
        ' MyRegistry itself; the caller decides whether to store the result there.
        Dim tmpRS As RegStruct

        'load log path
        MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)

        'check to see if key exists
        If MyReg Is Nothing Then ' does not exist, so create it!
            ' CreateSubKey makes every missing level of the path in one call.
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            ' The relative path is resolved under the SOFTWARE key opened just above, so the new
            ' key lands at the same place the full-path OpenSubKey calls look.
            MyReg.CreateSubKey("Selvalor\SimpleSurf3")
            ' Closing the parent handle does not remove the subkey just made. The new key is then
            ' opened again by its full path, with write access, so the rest of the method works
            ' the same whether or not the key existed before.
            MyReg.Close()
            ' Registry key names are case-insensitive, so this differently cased path opens the
            ' key just created.
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\SimpleSurf3", True)
        End If

        ' GetValue returns its second argument when the value is absent, so a never-set path reads
        ' as "default".
        tmpRS.sConfigPath = MyReg.GetValue("Config", "default").ToString

        'reset up registry
        MyReg.Close()
        ' A fresh handle on the same key. The LogPath read behaves like the Config read above: a
        ' missing value gives the "default" placeholder instead of throwing.
        MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)
        ' Like sConfigPath, this is encrypted text when present. The placeholder check below
        ' decides whether it is decrypted.
        tmpRS.sLogPath = MyReg.GetValue("LogPath", "default").ToString
        tmpCrypt = New clsCrypto
        ' The setters below always store paths encrypted; only the placeholder is left as is.
        If tmpRS.sConfigPath <> "default" Then
            ' Decrypts with the shared sCryptoKey, the same key fSetConfigPath uses to encrypt, so
            ' a value written by fSetConfigPath reads back as the folder it was given. A stored
            ' literal "default" is never decrypted and is treated as the placeholder.
            tmpRS.sConfigPath = tmpCrypt.DecryptString128Bit(tmpRS.sConfigPath, sCryptoKey)
        End If
        If tmpRS.sLogPath <> "default" Then
            ' Same rule as the Config value. Both paths are decrypted independently, so one can be
            ' a real folder while the other is still "default".
            tmpRS.sLogPath = tmpCrypt.DecryptString128Bit(tmpRS.sLogPath, sCryptoKey)
        End If

        ' Drops only this reference; the crypto object holds no state that the later calls depend
        ' on.
        tmpCrypt = Nothing

        ' Example: on a first run with an empty key, both fields come back as "default".
        ' LoadDefaults then replaces the config placeholder with a folder under the
        ' application-data path.
        Return tmpRS
    End Function

    'sets registry values according to contents of MyRegistry record
    Public Function SetMyRegistry() As Long
        ' Receives the two Boolean results. In Visual Basic, True converts to -1 and False to 0
        ' when stored in a Long.
        Dim tmpBool As Long
        ' Config is written first, then LogPath. Each setter is called with the current MyRegistry
        ' value, so it checks that same folder, creates it if missing, and writes the encrypted
        ' path back to the registry.
        tmpBool = fSetConfigPath(MyRegistry.sConfigPath)
        tmpBool = fSetLogPath(MyRegistry.sLogPath)
        ' Always 1. A folder that could not be created shows up only as an empty path in
        ' MyRegistry after the call.
        Return 1
    End Function

    ' sets LogPath entry in windows registry
    Public Function fSetLogPath(Optional ByVal sPath As String = "default") As Boolean
        ' Takes a folder path, or no argument to reuse MyRegistry.sLogPath, makes sure the folder
        ' exists, and stores an encrypted path under the LogPath value. The text written to the
        ' registry is always MyRegistry.sLogPath, which this function changes only when the folder
        ' had to be created: the new path on success, "" on failure.
        Dim MyReg As Microsoft.Win32.RegistryKey
        Dim tmpCrypt As clsCrypto
        Dim tmpBool As Boolean

        ' Stays True unless folder creation throws. A folder that already exists and one created
        ' successfully both count as success.
        tmpBool = True

        ' Example: fSetLogPath() with no argument, or with the literal "default", checks and
        ' creates the folder already held in MyRegistry.sLogPath.
        If sPath = "default" Then sPath = MyRegistry.sLogPath
        ' DirectoryExists("") is False and creating "" throws, so an empty path ends in the
        ' failure branch.
        If My.Computer.FileSystem.DirectoryExists(sPath) = False Then ' create log path as needs to be there
            Try
                ' CreateDirectory also makes any missing parent folders, so a deep path such as
                ' "C:\A\B\Logs" needs only this one call.
                My.Computer.FileSystem.CreateDirectory(sPath)
                MyRegistry.sLogPath = sPath
            Catch ex As Exception
                ' Blanking the field means the registry write below stores an encrypted empty
                ' string, not the folder that could not be made.
                MyRegistry.sLogPath = ""
                tmpBool = False
            End Try
        End If
        'load registry key
        MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)

        'check to see if key exists
        If MyReg Is Nothing Then ' does not exist, so create it!
            ' Same create-then-reopen sequence as ReadMyReg, so either function can be the first
            ' to touch the key.
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            MyReg.CreateSubKey("Selvalor\SimpleSurf3")
            MyReg.Close()
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\SimpleSurf3", True)
        End If

        'reset up registry to save the Log Path
        tmpCrypt = New clsCrypto
        ' Encrypted with sCryptoKey so that ReadMyReg can decrypt it. SetValue given a String
        ' stores a string value named LogPath, replacing any earlier one.
        MyReg.SetValue("LogPath", tmpCrypt.EncryptString128Bit(MyRegistry.sLogPath, sCryptoKey))

        MyReg.Close()
        tmpCrypt = Nothing

        ' False only when the folder was missing and CreateDirectory threw. The registry is
        ' written in both cases.
        Return tmpBool
    End Function

    ' sets Config entry in windows registry
    Public Function fSetConfigPath(Optional ByVal sPath As String = "default") As Boolean
        ' Mirrors fSetLogPath for the Config value: the same "default" fallback to MyRegistry,
        ' folder creation, blanking on failure and encrypted write. LoadDefaults later appends
        ' "\config3.xml" to the folder stored here, so it should be passed without a trailing
        ' backslash.
        Dim MyReg As Microsoft.Win32.RegistryKey
        Dim tmpCrypt As clsCrypto
        Dim tmpBool As Boolean
        tmpBool = True
        If sPath = "default" Then
            sPath = MyRegistry.sConfigPath
        End If
        ' An existing folder skips straight to the registry write and leaves
        ' MyRegistry.sConfigPath as it was.
        If My.Computer.FileSystem.DirectoryExists(sPath) = False Then ' create config path as needs to be there
            Try
                My.Computer.FileSystem.CreateDirectory(sPath)
                ' MyRegistry is updated only here, after a successful create, so the registry
                ' write below stores the new folder.
                MyRegistry.sConfigPath = sPath
            Catch ex As Exception
                ' An empty path is stored instead of the failed one, and the function reports
                ' False.
                MyRegistry.sConfigPath = ""
                tmpBool = False
            End Try
        End If
        'load registry key
        MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Selvalor\SimpleSurf3", True)

        'check to see if key exists
        If MyReg Is Nothing Then ' does not exist, so create it!
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            MyReg.CreateSubKey("Selvalor\SimpleSurf3")
            MyReg.Close()
            MyReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SelvaLor\SimpleSurf3", True)
        End If

        'reset up registry
        tmpCrypt = New clsCrypto
        ' The value name "Config" must match the name ReadMyReg reads.
        MyReg.SetValue("Config", tmpCrypt.EncryptString128Bit(MyRegistry.sConfigPath, sCryptoKey))
        MyReg.Close()
        tmpCrypt = Nothing

        ' True when the folder existed or was created; False when CreateDirectory threw.
        Return tmpBool
    End Function


    ''' <summary>
    ''' Returns Application.UserAppDataPath without its last segment, which is the version folder in
    ''' that company\product\version path. Every occurrence of sRemove is then deleted; with the
    ''' default empty sRemove, the trimmed path is returned unchanged. Example: "C:\AD\Co\Prod\V"
    ''' gives "C:\AD\Co\Prod".
    ''' </summary>
    Public Function fGetApplicationDataPath(Optional ByVal sRemove As String = "") As String
        ' Index of the character being tested, counted down from the last character.
        Dim i As Integer
        Dim sPath As String
        Dim RetPath As String
        ' Reading this property creates the versioned folder when it is missing, so the trimmed
        ' parent below exists afterwards.
        sPath = Application.UserAppDataPath
        RetPath = ""
        ' loop backwards through path to find the last \
        For i = (sPath.Length - 1) To 0 Step -1
            ' Scanning from the end finds the last separator first. For "C:\AD\Co\Prod\V" (length
            ' 15) the scan starts at index 14, finds "\" at index 13, and Left(sPath, 13) gives
            ' "C:\AD\Co\Prod".
            If sPath(i) = "\" Then
                ' Left(sPath, i) stops before the backslash at index i, so the result has no
                ' trailing separator.
                RetPath = Left(sPath, i)
                ' Stopping at the first match from the end leaves every earlier separator in the
                ' result.
                Exit For
            End If
        Next

        ' A path with no backslash is returned whole.
        If RetPath = "" Then
            ' Example: a bare "AppData" with no separator comes back unchanged before the Replace
            ' step.
            RetPath = sPath
        End If

        ' Replace is case-sensitive and removes the text anywhere in the path, not only at the
        ' end. Removing the last segment's name leaves the backslash before it, e.g. "C:\AD\Co\"
        ' for sRemove "Prod".
        RetPath = Replace(RetPath, sRemove, "")
        ' Callers that append a folder name directly rely on sRemove matching the last remaining
        ' segment, which leaves the trailing backslash in place; with the default empty sRemove
        ' the path has no trailing separator.
        Return RetPath
    End Function


    ''' <summary>
    ''' One field per setting. Each new field needs a read in LoadDefaults (inside its own Try if
    ''' older files lack it), a write in SaveCurrentConfig, a value in DefaultReset and an element
    ''' in CreateDefaultConfig.
    ''' </summary>
    Structure ConfigStruct
        ''' <summary>
        ''' Each button field is a ButtonStruct, saved as four elements named after the button
        ''' rather than after the field.
        ''' </summary>
        Dim btnBack As ButtonStruct
        Dim btnForward As ButtonStruct
        Dim btnStop As ButtonStruct
        Dim btnRefresh As ButtonStruct
        Dim btnHome As ButtonStruct
        Dim btnPrint As ButtonStruct
        Dim btnSearch As ButtonStruct
        Dim btnSearchPlus As ButtonStruct
        Dim btnNews As ButtonStruct
        Dim btnMail As ButtonStruct
        Dim btnMailPlus As ButtonStruct
        Dim btnNewTab As ButtonStruct
        Dim btnUp As ButtonStruct
        Dim btnDown As ButtonStruct
        Dim btnCustom1 As ButtonStruct
        Dim btnCustom2 As ButtonStruct
        Dim btnCustom3 As ButtonStruct
        Dim btnLogOff As ButtonStruct
        Dim btnZoomOUT As ButtonStruct
        Dim btnZoomIN As ButtonStruct
        Dim btnZoomRST As ButtonStruct
        ''' <summary>
        ''' The URL and label strings are written through SecurityElement.Escape and read back as
        ''' InnerText, so any text round-trips unchanged.
        ''' </summary>
        Dim urlHome As String
        Dim urlNews As String
        Dim urlNewTab As String
        Dim urlMail As String
        Dim urlSearch As String
        ''' <summary>
        ''' Four name/page pairs for mail and four for search, numbered 1 to 4 in the file.
        ''' LoadDefaults requires all eight pairs.
        ''' </summary>
        Dim dnMailPlus1 As PlusStruct
        Dim dnMailPlus2 As PlusStruct
        Dim dnMailPlus3 As PlusStruct
        Dim dnMailPlus4 As PlusStruct
        Dim dnSearchPlus1 As PlusStruct
        Dim dnSearchPlus2 As PlusStruct
        Dim dnSearchPlus3 As PlusStruct
        Dim dnSearchPlus4 As PlusStruct
        Dim urlCustom1 As String
        Dim urlCustom2 As String
        Dim urlCustom3 As String
        Dim bShowToolBar As Boolean
        Dim bShowAddressbar As Boolean
        Dim bTabMenu As Boolean
        Dim bTabDblClick As Boolean
        Dim bMailLinks As Boolean
        Dim bShowMsgs As Boolean
        ''' <summary>
        ''' Saved escaped under MailServer. An empty value is allowed and reads back as "".
        ''' </summary>
        Dim sMailServer As String
        Dim sKioskID As String
        ''' <summary>
        ''' Kept as plain text in memory. Only the file copy is encrypted, by SaveCurrentConfig.
        ''' </summary>
        Dim sUsername As String
        Dim sPassword As String
        ''' <summary>
        ''' Saved as decimal text and converted back to Integer on load, so non-numeric text in the
        ''' file fails the whole load.
        ''' </summary>
        Dim nScrSvrGrace As Integer
        Dim bLogOffPC As Boolean
        Dim sDisclaimerURL As String
        Dim bFocusTab As Boolean
        Dim bRestrictTime As Boolean
        ''' <summary>
        ''' 600 when absent from the file, when its text will not convert, and in DefaultReset.
        ''' </summary>
        Dim nAllowedTime As Integer
        ''' <summary>
        ''' The four DAst fields are read in one Try and fall back together.
        ''' </summary>
        Dim bDAst As Boolean
        Dim bDAstVoice As Boolean
        Dim nDAstVoiceIndex As Integer
        Dim bDAstZoom As Boolean
    End Structure

    ''' <summary>
    ''' Saved as four elements per button: visibility under the button's element name, and Text,
    ''' AutoSize and Image under that name prefixed with "lbl", "as" and "im".
    ''' </summary>
    Structure ButtonStruct
        Dim Text As String
        Dim Image As String
        ''' <summary>
        ''' Saved under the button's bare element name, e.g. Back. Joining a Boolean with &amp;
        ''' writes "True" or "False".
        ''' </summary>
        Dim Visible As Boolean
        ''' <summary>
        ''' Saved under the "as" prefix, e.g. asBack.
        ''' </summary>
        Dim AutoSize As Boolean
    End Structure

    ''' <summary>
    ''' Saved as NameN/PageN element pairs, e.g. SearchName2 and SearchPage2.
    ''' </summary>
    Structure PlusStruct
        Dim plusTitle As String
        ''' <summary>
        ''' Stored escaped, as typed. Nothing in this module checks it is a valid address.
        ''' </summary>
        Dim plusURL As String
    End Structure

    ''' <summary>
    ''' Both are folder paths without a trailing backslash, or "default" when the registry holds no
    ''' value.
    ''' </summary>
    Structure RegStruct
        ''' <summary>
        ''' Filled from the LogPath registry value. Nothing in this module's load or save of
        ''' config3.xml uses it.
        ''' </summary>
        Dim sLogPath As String
        ''' <summary>
        ''' The folder that holds config3.xml, badExtensions.txt and goodURLs.txt.
        ''' </summary>
        Dim sConfigPath As String
    End Structure

    ''' <summary>
    ''' This one key encrypts and decrypts both the registry paths and the admin fields in
    ''' config3.xml. Values already stored were written with it.
    ''' </summary>
    Public sCryptoKey As String = "<crypto-key>"

    ''' <summary>
    ''' Filled field by field by LoadDefaults and read by SaveCurrentConfig. DefaultReset returns a
    ''' separate structure, which only takes effect once a caller assigns it here.
    ''' </summary>
    Public MyConfig As ConfigStruct
    ''' <summary>
    ''' Assigning MyConfig to either copy duplicates every field, nested button and pair structures
    ''' included.
    ''' </summary>
    Public BackUpConfig As ConfigStruct
    ''' <summary>
    ''' Same copy semantics as BackUpConfig. This module only declares it.
    ''' </summary>
    Public LastSavedConfig As ConfigStruct

    ' loads Simple Surf 3 Settings from config3.xml
    Public Function LoadDefaults() As Long
        ' Starts as the folder and becomes the full file path in either branch below.
        Dim sConfigPath As String
        Dim xmlDoc As System.Xml.XmlDocument
        ' Receives the list loaders' results, which do not change this function's return value.
        Dim retVal As Boolean
        ' Read from MyRegistry, so ReadMyReg's result should already be assigned there. An unset
        ' field would turn into the bare path "\config3.xml".
        sConfigPath = MyRegistry.sConfigPath
        ' "default" is the placeholder ReadMyReg returns when the registry has no Config value.
        ' Any other value is taken as a folder without a trailing backslash.
        If sConfigPath = "default" Then
            ' Example: if Application.UserAppDataPath is "C:\AD\Co\Simple Surf 3 Settings\V", the
            ' helper returns "C:\AD\Co\" and this gives "C:\AD\Co\Simple Surf 3\config3.xml".
            sConfigPath = fGetApplicationDataPath("Simple Surf 3 Settings") & "Simple Surf 3\config3.xml"
            ' MyRegistry.sConfigPath becomes the folder, e.g. "C:\AD\Co\Simple Surf 3", even when
            ' the file then turns out to be missing. The list loads below use this value.
            MyRegistry.sConfigPath = Replace(sConfigPath, "\config3.xml", "")
        Else
            ' Example: a registry folder "D:\Kiosk" gives "D:\Kiosk\config3.xml". A stored folder
            ' ending in a backslash would give a doubled separator.
            sConfigPath = sConfigPath & "\config3.xml"
        End If
        ' When the file is missing, nothing in MyConfig is touched. 2 means the user asked for a
        ' default file and 3 that they declined. This function does not create the file.
        If My.Computer.FileSystem.FileExists(sConfigPath) = False Then
            ' MsgBox runs on the calling thread and blocks until the user answers.
            Dim MyMsg As MsgBoxResult
            MyMsg = MsgBox("Unable to find file:" & vbNewLine & _
            vbNewLine & _
            sConfigPath & vbNewLine & _
            vbNewLine & _
            "Do you wish to create a default configuration file?", _
            MsgBoxStyle.Critical + MsgBoxStyle.YesNo + vbDefaultButton1, _
            "Configuration file missing")
            If MyMsg = MsgBoxResult.Yes Then ' create new config file
                Return 2
            Else
                Return 3
            End If
        End If


        ' A new document on each call, so nothing from an earlier load is carried over.
        xmlDoc = New XmlDocument
        ' With no resolver, loading does not fetch DTDs or other external resources the file
        ' refers to.
        xmlDoc.XmlResolver = Nothing

        Try
            ' Load throws on an unreadable or malformed file. The outer Catch then returns 0 with
            ' MyConfig unchanged, since no field has been assigned yet.
            xmlDoc.Load(sConfigPath)

            ' Every element read outside an inner Try is required. DocumentElement(name) gives
            ' Nothing for a missing child, the InnerText call then throws, and the outer Catch
            ' returns 0. MyConfig is then left part old, part new.
            MyConfig.btnBack.Visible = xmlDoc.DocumentElement("Back").InnerText
            MyConfig.btnBack.Text = xmlDoc.DocumentElement("lblBack").InnerText
            ' Boolean fields take the element text through Visual Basic's implicit conversion.
            ' "True"/"False" in any letter case, or a numeric string, is accepted. Any other text
            ' throws and fails the whole load.
            MyConfig.btnBack.AutoSize = xmlDoc.DocumentElement("asBack").InnerText
            ' Image is kept as raw text. An empty element such as <imBack/> gives "".
            MyConfig.btnBack.Image = xmlDoc.DocumentElement("imBack").InnerText
            MyConfig.btnForward.Visible = xmlDoc.DocumentElement("Forward").InnerText
            MyConfig.btnForward.Text = xmlDoc.DocumentElement("lblForward").InnerText
            MyConfig.btnForward.AutoSize = xmlDoc.DocumentElement("asForward").InnerText
            MyConfig.btnForward.Image = xmlDoc.DocumentElement("imForward").InnerText
            MyConfig.btnStop.Visible = xmlDoc.DocumentElement("Stop").InnerText
            MyConfig.btnStop.Text = xmlDoc.DocumentElement("lblStop").InnerText
            MyConfig.btnStop.AutoSize = xmlDoc.DocumentElement("asStop").InnerText
            MyConfig.btnStop.Image = xmlDoc.DocumentElement("imStop").InnerText

            ' Every button group from here to Custom3 is required, so any missing element fails
            ' the load.
            MyConfig.btnRefresh.Visible = xmlDoc.DocumentElement("Refresh").InnerText
            MyConfig.btnRefresh.Text = xmlDoc.DocumentElement("lblRefresh").InnerText
            MyConfig.btnRefresh.AutoSize = xmlDoc.DocumentElement("asRefresh").InnerText
            MyConfig.btnRefresh.Image = xmlDoc.DocumentElement("imRefresh").InnerText
            MyConfig.btnHome.Visible = xmlDoc.DocumentElement("Home").InnerText
            MyConfig.btnHome.Text = xmlDoc.DocumentElement("lblHome").InnerText
            MyConfig.btnHome.AutoSize = xmlDoc.DocumentElement("asHome").InnerText
            MyConfig.btnHome.Image = xmlDoc.DocumentElement("imHome").InnerText
            MyConfig.btnPrint.Visible = xmlDoc.DocumentElement("Print").InnerText
            MyConfig.btnPrint.Text = xmlDoc.DocumentElement("lblPrint").InnerText
            MyConfig.btnPrint.AutoSize = xmlDoc.DocumentElement("asPrint").InnerText
            MyConfig.btnPrint.Image = xmlDoc.DocumentElement("imPrint").InnerText
            ' Element names here do not follow the field names: btnSearch is SimpleSearch and
            ' btnMail is SimpleMail, while their labels are lblSearch and lblMail.
            ' SaveCurrentConfig and CreateDefaultConfig must use the same names.
            MyConfig.btnSearch.Visible = xmlDoc.DocumentElement("SimpleSearch").InnerText
            MyConfig.btnSearch.Text = xmlDoc.DocumentElement("lblSearch").InnerText
            MyConfig.btnSearch.AutoSize = xmlDoc.DocumentElement("asSearch").InnerText
            MyConfig.btnSearch.Image = xmlDoc.DocumentElement("imSearch").InnerText
            MyConfig.btnSearchPlus.Visible = xmlDoc.DocumentElement("SearchPlus").InnerText
            MyConfig.btnSearchPlus.Text = xmlDoc.DocumentElement("lblSearchPlus").InnerText
            MyConfig.btnSearchPlus.AutoSize = xmlDoc.DocumentElement("asSearchPlus").InnerText
            MyConfig.btnSearchPlus.Image = xmlDoc.DocumentElement("imSearchPlus").InnerText
            MyConfig.btnNews.Visible = xmlDoc.DocumentElement("News").InnerText
            MyConfig.btnNews.Text = xmlDoc.DocumentElement("lblNews").InnerText
            MyConfig.btnNews.AutoSize = xmlDoc.DocumentElement("asNews").InnerText
            MyConfig.btnNews.Image = xmlDoc.DocumentElement("imNews").InnerText
            MyConfig.btnMail.Visible = xmlDoc.DocumentElement("SimpleMail").InnerText
            MyConfig.btnMail.Text = xmlDoc.DocumentElement("lblMail").InnerText
            MyConfig.btnMail.AutoSize = xmlDoc.DocumentElement("asMail").InnerText
            MyConfig.btnMail.Image = xmlDoc.DocumentElement("imMail").InnerText
            MyConfig.btnMailPlus.Visible = xmlDoc.DocumentElement("MailPlus").InnerText
            MyConfig.btnMailPlus.Text = xmlDoc.DocumentElement("lblMailPlus").InnerText
            MyConfig.btnMailPlus.AutoSize = xmlDoc.DocumentElement("asMailPlus").InnerText
            MyConfig.btnMailPlus.Image = xmlDoc.DocumentElement("imMailPlus").InnerText
            MyConfig.btnNewTab.Visible = xmlDoc.DocumentElement("NewTab").InnerText
            MyConfig.btnNewTab.Text = xmlDoc.DocumentElement("lblNewTab").InnerText
            MyConfig.btnNewTab.AutoSize = xmlDoc.DocumentElement("asNewTab").InnerText
            MyConfig.btnNewTab.Image = xmlDoc.DocumentElement("imNewTab").InnerText
            ' Down is read before Up, but file order does not matter: DocumentElement(name)
            ' returns the first child with that name wherever it sits.
            MyConfig.btnDown.Visible = xmlDoc.DocumentElement("Down").InnerText
            MyConfig.btnDown.Text = xmlDoc.DocumentElement("lblDown").InnerText
            MyConfig.btnDown.AutoSize = xmlDoc.DocumentElement("asDown").InnerText
            MyConfig.btnDown.Image = xmlDoc.DocumentElement("imDown").InnerText
            MyConfig.btnUp.Visible = xmlDoc.DocumentElement("Up").InnerText
            MyConfig.btnUp.Text = xmlDoc.DocumentElement("lblUp").InnerText
            MyConfig.btnUp.AutoSize = xmlDoc.DocumentElement("asUp").InnerText
            MyConfig.btnUp.Image = xmlDoc.DocumentElement("imUp").InnerText
            MyConfig.btnLogOff.Visible = xmlDoc.DocumentElement("LogOff").InnerText
            MyConfig.btnLogOff.Text = xmlDoc.DocumentElement("lblLogOff").InnerText
            MyConfig.btnLogOff.AutoSize = xmlDoc.DocumentElement("asLogOff").InnerText
            MyConfig.btnLogOff.Image = xmlDoc.DocumentElement("imLogOff").InnerText
            ' The custom buttons are required here even though DefaultReset leaves their labels
            ' empty. An empty element still gives InnerText "".
            MyConfig.btnCustom1.Visible = xmlDoc.DocumentElement("Custom1").InnerText
            MyConfig.btnCustom1.Text = xmlDoc.DocumentElement("lblCustom1").InnerText
            MyConfig.btnCustom1.AutoSize = xmlDoc.DocumentElement("asCustom1").InnerText
            MyConfig.btnCustom1.Image = xmlDoc.DocumentElement("imCustom1").InnerText
            MyConfig.btnCustom2.Visible = xmlDoc.DocumentElement("Custom2").InnerText
            MyConfig.btnCustom2.Text = xmlDoc.DocumentElement("lblCustom2").InnerText
            MyConfig.btnCustom2.AutoSize = xmlDoc.DocumentElement("asCustom2").InnerText
            MyConfig.btnCustom2.Image = xmlDoc.DocumentElement("imCustom2").InnerText
            MyConfig.btnCustom3.Visible = xmlDoc.DocumentElement("Custom3").InnerText
            MyConfig.btnCustom3.Text = xmlDoc.DocumentElement("lblCustom3").InnerText
            MyConfig.btnCustom3.AutoSize = xmlDoc.DocumentElement("asCustom3").InnerText
            MyConfig.btnCustom3.Image = xmlDoc.DocumentElement("imCustom3").InnerText

            Try
                ' If any one of the four zoom-out elements is missing or unreadable, all four fall
                ' back to these defaults, including any already read. Files without these elements
                ' still load.
                MyConfig.btnZoomOUT.Visible = xmlDoc.DocumentElement("Zout").InnerText
                MyConfig.btnZoomOUT.Text = xmlDoc.DocumentElement("lblZout").InnerText
                MyConfig.btnZoomOUT.AutoSize = xmlDoc.DocumentElement("asZout").InnerText
                MyConfig.btnZoomOUT.Image = xmlDoc.DocumentElement("imZout").InnerText
            Catch ex As Exception ' sso new for v3.0
                MyConfig.btnZoomOUT.Visible = True
                MyConfig.btnZoomOUT.Text = "Zoom Out"
                MyConfig.btnZoomOUT.AutoSize = True
                MyConfig.btnZoomOUT.Image = ""
            End Try
            ' Zoom in and zoom reset follow the same pattern. Each group has its own Try, so one
            ' bad group does not reset the others.
            Try
                MyConfig.btnZoomIN.Visible = xmlDoc.DocumentElement("Zin").InnerText
                MyConfig.btnZoomIN.Text = xmlDoc.DocumentElement("lblZin").InnerText
                MyConfig.btnZoomIN.AutoSize = xmlDoc.DocumentElement("asZin").InnerText
                MyConfig.btnZoomIN.Image = xmlDoc.DocumentElement("imZin").InnerText
            Catch ex As Exception
                MyConfig.btnZoomIN.Visible = True
                MyConfig.btnZoomIN.Text = "Zoom In"
                MyConfig.btnZoomIN.AutoSize = True
                MyConfig.btnZoomIN.Image = ""
            End Try

            Try
                MyConfig.btnZoomRST.Visible = xmlDoc.DocumentElement("Zrst").InnerText
                MyConfig.btnZoomRST.Text = xmlDoc.DocumentElement("lblZrst").InnerText
                MyConfig.btnZoomRST.AutoSize = xmlDoc.DocumentElement("asZrst").InnerText
                MyConfig.btnZoomRST.Image = xmlDoc.DocumentElement("imZrst").InnerText
            Catch ex As Exception
                ' Same fallback values as DefaultReset gives the reset button.
                MyConfig.btnZoomRST.Visible = True
                MyConfig.btnZoomRST.Text = "Normal"
                MyConfig.btnZoomRST.AutoSize = True
                MyConfig.btnZoomRST.Image = ""
            End Try

            ' Same all-or-nothing fallback: a bad DAstVoiceIndex, which must convert to Integer,
            ' also resets the three flags read before it. The fallback values match DefaultReset.
            Try
                MyConfig.bDAst = xmlDoc.DocumentElement("DAst").InnerText
                MyConfig.bDAstVoice = xmlDoc.DocumentElement("DAstVoice").InnerText
                MyConfig.bDAstZoom = xmlDoc.DocumentElement("DAstZoom").InnerText
                MyConfig.nDAstVoiceIndex = xmlDoc.DocumentElement("DAstVoiceIndex").InnerText
            Catch ex As Exception
                MyConfig.bDAst = False
                MyConfig.bDAstVoice = False
                MyConfig.bDAstZoom = True
                MyConfig.nDAstVoiceIndex = 0
            End Try

            ' All eight name/page pairs are required. A file holding only some of them fails the
            ' load after the optional groups above have already been assigned.
            MyConfig.dnSearchPlus1.plusTitle = xmlDoc.DocumentElement("SearchName1").InnerText
            MyConfig.dnSearchPlus1.plusURL = xmlDoc.DocumentElement("SearchPage1").InnerText
            MyConfig.dnSearchPlus2.plusTitle = xmlDoc.DocumentElement("SearchName2").InnerText
            MyConfig.dnSearchPlus2.plusURL = xmlDoc.DocumentElement("SearchPage2").InnerText
            MyConfig.dnSearchPlus3.plusTitle = xmlDoc.DocumentElement("SearchName3").InnerText
            MyConfig.dnSearchPlus3.plusURL = xmlDoc.DocumentElement("SearchPage3").InnerText
            MyConfig.dnSearchPlus4.plusTitle = xmlDoc.DocumentElement("SearchName4").InnerText
            MyConfig.dnSearchPlus4.plusURL = xmlDoc.DocumentElement("SearchPage4").InnerText
            MyConfig.dnMailPlus1.plusTitle = xmlDoc.DocumentElement("MailName1").InnerText
            MyConfig.dnMailPlus1.plusURL = xmlDoc.DocumentElement("MailPage1").InnerText
            MyConfig.dnMailPlus2.plusTitle = xmlDoc.DocumentElement("MailName2").InnerText
            MyConfig.dnMailPlus2.plusURL = xmlDoc.DocumentElement("MailPage2").InnerText
            MyConfig.dnMailPlus3.plusTitle = xmlDoc.DocumentElement("MailName3").InnerText
            MyConfig.dnMailPlus3.plusURL = xmlDoc.DocumentElement("MailPage3").InnerText
            MyConfig.dnMailPlus4.plusTitle = xmlDoc.DocumentElement("MailName4").InnerText
            MyConfig.dnMailPlus4.plusURL = xmlDoc.DocumentElement("MailPage4").InnerText

            ' The page addresses are taken as stored text; nothing here checks their form.
            MyConfig.urlHome = xmlDoc.DocumentElement("HomePage").InnerText
            MyConfig.urlNews = xmlDoc.DocumentElement("NewsPage").InnerText
            MyConfig.urlNewTab = xmlDoc.DocumentElement("NewTabPage").InnerText
            MyConfig.urlMail = xmlDoc.DocumentElement("MailPage").InnerText
            MyConfig.urlSearch = xmlDoc.DocumentElement("SearchPage").InnerText

            MyConfig.urlCustom1 = xmlDoc.DocumentElement("urlCustom1").InnerText
            MyConfig.urlCustom2 = xmlDoc.DocumentElement("urlCustom2").InnerText
            MyConfig.urlCustom3 = xmlDoc.DocumentElement("urlCustom3").InnerText

            ' Read raw. The decrypt step below replaces each value with its plain text only when
            ' decryption succeeds.
            MyConfig.sUsername = xmlDoc.DocumentElement("AdminUN").InnerText
            MyConfig.sPassword = xmlDoc.DocumentElement("AdminPW").InnerText
            MyConfig.sMailServer = xmlDoc.DocumentElement("MailServer").InnerText
            ' The kiosk name is plain text in the file and is never decrypted.
            MyConfig.sKioskID = xmlDoc.DocumentElement("KioskName").InnerText

            ' These six flags are required and use the same Boolean conversion as the button
            ' fields.
            MyConfig.bShowToolBar = xmlDoc.DocumentElement("ShowToolBar").InnerText
            MyConfig.bShowAddressbar = xmlDoc.DocumentElement("ShowAddressBar").InnerText
            MyConfig.bTabDblClick = xmlDoc.DocumentElement("TabDblClick").InnerText
            MyConfig.bTabMenu = xmlDoc.DocumentElement("TabMenu").InnerText
            MyConfig.bMailLinks = xmlDoc.DocumentElement("MailLinks").InnerText
            MyConfig.bShowMsgs = xmlDoc.DocumentElement("ShowMsgs").InnerText
            ' Required, and must be numeric text because it converts to Integer.
            MyConfig.nScrSvrGrace = xmlDoc.DocumentElement("ScrSvrGrace").InnerText

            ' decrypts stored info, non encrypted info is kept as is (for backward compatibility)

            Dim tmpCrypt As New clsCrypto
            ' Holds each decrypt result until it has passed the "#ERROR" test.
            Dim tmpStr As String
            ' decrypts username
            tmpStr = tmpCrypt.DecryptString128Bit(MyConfig.sUsername, sCryptoKey)
            ' Left(tmpStr, 6) compares the first six characters with "#ERROR". On a match the
            ' field keeps the text read from the file, so a plain-text name still works. Example:
            ' if decrypting "admin" returns text beginning "#ERROR", sUsername stays "admin".
            If Left(tmpStr, 6) <> "#ERROR" Then
                MyConfig.sUsername = tmpStr
            End If
            ' decrypts password
            tmpStr = tmpCrypt.DecryptString128Bit(MyConfig.sPassword, sCryptoKey)
            ' Same test as the username, applied on its own, so one field can be decrypted while
            ' the other stays plain text.
            If Left(tmpStr, 6) <> "#ERROR" Then
                MyConfig.sPassword = tmpStr
            End If
            tmpCrypt = Nothing

            ' LogOffPC
            Try
                ' Files without this element still load; a missing or non-Boolean value gives
                ' False.
                MyConfig.bLogOffPC = xmlDoc.DocumentElement("LogOffPC").InnerText
            Catch ex As Exception ' sso new for v2.0
                MyConfig.bLogOffPC = False
            End Try

            ' load disclaimerURL  v 2.1
            Try
                ' Optional. A missing element gives an empty disclaimer address.
                MyConfig.sDisclaimerURL = xmlDoc.DocumentElement("Disclaimer").InnerText
            Catch ex As Exception ' sso new for v2.0
                MyConfig.sDisclaimerURL = ""
            End Try
            ' load bFocusTab v2.1
            Try
                ' Optional. A missing or non-Boolean value gives False.
                MyConfig.bFocusTab = xmlDoc.DocumentElement("FocusTab").InnerText
            Catch ex As Exception ' if this not set default to FALSE
                MyConfig.bFocusTab = False
            End Try

            ' load bRestrictTime default to FALSE
            Try
                ' Optional, with the same False fallback as FocusTab.
                MyConfig.bRestrictTime = xmlDoc.DocumentElement("RestrictTime").InnerText
            Catch ex As Exception ' if this not set default to FALSE
                MyConfig.bRestrictTime = False
            End Try
            ' load nAllowedTime default to 600
            Try
                ' A missing or non-numeric value gives 600, the same as DefaultReset.
                MyConfig.nAllowedTime = xmlDoc.DocumentElement("AllowedTime").InnerText
            Catch ex As Exception ' if this not set default to 600
                MyConfig.nAllowedTime = 600
            End Try

            ' The document is released before the list files are read. Both list paths use
            ' MyRegistry.sConfigPath, which the "default" branch above has already set to the
            ' folder.
            xmlDoc = Nothing
            ' load list of bad extensions
            retVal = LoadExtensions(MyRegistry.sConfigPath & "\badExtensions.txt")

            ' load list of good websites
            retVal = LoadWebsites(MyRegistry.sConfigPath & "\goodURLs.txt")

            ' Returned even when a list file fails to load, because retVal is not checked.
            ' Exceptions thrown by the list loaders still reach the Catch and give 0.
            Return 1
        Catch ex As Exception
            ' Example: a file missing only HomePage leaves the buttons, pairs and optional fields
            ' already read in MyConfig, while the page addresses and later fields keep their old
            ' values.
            xmlDoc = Nothing
            ' A failed load leaves MyConfig holding whatever fields were assigned before the
            ' failure.
            Return 0
        End Try
    End Function
    ' resets MyConfig to defaults only
    Public Function DefaultReset() As ConfigStruct
        ' Builds and returns a fresh structure without touching MyConfig; the caller assigns it.
        ' Every field is set, so nothing from an earlier load can show through.
        Dim tmpConfig As ConfigStruct

        ' The standard buttons start visible with AutoSize off. The three zoom buttons below start
        ' with AutoSize on, matching the fallbacks in LoadDefaults.
        tmpConfig.btnBack.Visible = True
        tmpConfig.btnBack.Text = "Back"
        tmpConfig.btnBack.AutoSize = False
        tmpConfig.btnBack.Image = ""

        tmpConfig.btnForward.Visible = True
        tmpConfig.btnForward.Text = "Forward"
        tmpConfig.btnForward.AutoSize = False
        tmpConfig.btnForward.Image = ""

        tmpConfig.btnStop.Visible = True
        tmpConfig.btnStop.Text = "Stop"
        tmpConfig.btnStop.AutoSize = False
        tmpConfig.btnStop.Image = ""

        tmpConfig.btnRefresh.Visible = True
        tmpConfig.btnRefresh.Text = "Refresh"
        tmpConfig.btnRefresh.AutoSize = False
        tmpConfig.btnRefresh.Image = ""

        tmpConfig.btnHome.Visible = True
        tmpConfig.btnHome.Text = "Home"
        tmpConfig.btnHome.AutoSize = False
        tmpConfig.btnHome.Image = ""

        tmpConfig.btnPrint.Visible = True
        tmpConfig.btnPrint.Text = "Print"
        tmpConfig.btnPrint.AutoSize = False
        tmpConfig.btnPrint.Image = ""

        tmpConfig.btnSearch.Visible = True
        tmpConfig.btnSearch.Text = "Search"
        tmpConfig.btnSearch.AutoSize = False
        tmpConfig.btnSearch.Image = ""

        ' Search+ and Mail+ start hidden, while the plain Search and Mail buttons start visible.
        tmpConfig.btnSearchPlus.Visible = False
        tmpConfig.btnSearchPlus.Text = "Search+"
        tmpConfig.btnSearchPlus.AutoSize = False
        tmpConfig.btnSearchPlus.Image = ""

        tmpConfig.btnNews.Visible = True
        tmpConfig.btnNews.Text = "News"
        tmpConfig.btnNews.AutoSize = False
        tmpConfig.btnNews.Image = ""

        tmpConfig.btnMail.Visible = True
        tmpConfig.btnMail.Text = "Mail"
        tmpConfig.btnMail.AutoSize = False
        tmpConfig.btnMail.Image = ""

        tmpConfig.btnMailPlus.Visible = False
        tmpConfig.btnMailPlus.Text = "Mail+"
        tmpConfig.btnMailPlus.AutoSize = False
        tmpConfig.btnMailPlus.Image = ""

        tmpConfig.btnNewTab.Visible = True
        tmpConfig.btnNewTab.Text = "New Tab"
        tmpConfig.btnNewTab.AutoSize = False
        tmpConfig.btnNewTab.Image = ""

        tmpConfig.btnDown.Visible = True
        tmpConfig.btnDown.Text = "Down"
        tmpConfig.btnDown.AutoSize = False
        tmpConfig.btnDown.Image = ""

        tmpConfig.btnUp.Visible = True
        tmpConfig.btnUp.Text = "Up"
        tmpConfig.btnUp.AutoSize = False
        tmpConfig.btnUp.Image = ""

        tmpConfig.btnLogOff.Visible = True
        tmpConfig.btnLogOff.Text = "Log Off"
        tmpConfig.btnLogOff.AutoSize = False
        tmpConfig.btnLogOff.Image = ""

        ' The three custom buttons start hidden, with empty labels, no image and no address.
        tmpConfig.btnCustom1.Visible = False
        tmpConfig.btnCustom1.Text = ""
        tmpConfig.btnCustom1.AutoSize = False
        tmpConfig.btnCustom1.Image = ""

        tmpConfig.btnCustom2.Visible = False
        tmpConfig.btnCustom2.Text = ""
        tmpConfig.btnCustom2.AutoSize = False
        tmpConfig.btnCustom2.Image = ""

        tmpConfig.btnCustom3.Visible = False
        tmpConfig.btnCustom3.Text = ""
        tmpConfig.btnCustom3.AutoSize = False
        tmpConfig.btnCustom3.Image = ""

        tmpConfig.btnZoomOUT.Visible = True
        tmpConfig.btnZoomOUT.Text = "Zoom Out"
        tmpConfig.btnZoomOUT.AutoSize = True
        tmpConfig.btnZoomOUT.Image = ""

        tmpConfig.btnZoomIN.Visible = True
        tmpConfig.btnZoomIN.Text = "Zoom In"
        tmpConfig.btnZoomIN.AutoSize = True
        tmpConfig.btnZoomIN.Image = ""

        tmpConfig.btnZoomRST.Visible = True
        tmpConfig.btnZoomRST.Text = "Normal"
        tmpConfig.btnZoomRST.AutoSize = True
        tmpConfig.btnZoomRST.Image = ""

        tmpConfig.bDAst = False
        tmpConfig.bDAstVoice = False
        tmpConfig.bDAstZoom = True
        tmpConfig.nDAstVoiceIndex = 0

        ' The eight drop-down entries use the same names and pages that CreateDefaultConfig
        ' writes.
        tmpConfig.dnSearchPlus1.plusTitle = "Yahoo!"
        tmpConfig.dnSearchPlus1.plusURL = "http://www.yahoo.co.uk"
        tmpConfig.dnSearchPlus2.plusTitle = "Google"
        tmpConfig.dnSearchPlus2.plusURL = "http://www.google.co.uk"
        tmpConfig.dnSearchPlus3.plusTitle = "MSN"
        tmpConfig.dnSearchPlus3.plusURL = "http://www.msn.co.uk"
        tmpConfig.dnSearchPlus4.plusTitle = "Ask"
        tmpConfig.dnSearchPlus4.plusURL = "http://www.ask.co.uk"
        tmpConfig.dnMailPlus1.plusTitle = "Hotmail"
        tmpConfig.dnMailPlus1.plusURL = "http://www.hotmail.co.uk"
        tmpConfig.dnMailPlus2.plusTitle = "GMail"
        tmpConfig.dnMailPlus2.plusURL = "http://mail.google.com"
        tmpConfig.dnMailPlus3.plusTitle = "Yahoo! Mail"
        tmpConfig.dnMailPlus3.plusURL = "http://mail.yahoo.co.uk"
        tmpConfig.dnMailPlus4.plusTitle = "Mail 2 Web"
        tmpConfig.dnMailPlus4.plusURL = "http://www.mail2web.com"

        tmpConfig.urlHome = "http://www.selvalor.co.uk"
        tmpConfig.urlNews = "http://www.bbc.co.uk/news"
        ' "about:blank" opens an empty page in each new tab.
        tmpConfig.urlNewTab = "about:blank"
        tmpConfig.urlMail = "http://www.hotmail.com"
        tmpConfig.urlSearch = "http://www.yahoo.co.uk"
        tmpConfig.urlCustom1 = ""
        tmpConfig.urlCustom2 = ""
        tmpConfig.urlCustom3 = ""

        ' Held in plain text here; SaveCurrentConfig encrypts them when writing.
        tmpConfig.sUsername = "admin"
        tmpConfig.sPassword = "asecret"
        tmpConfig.sMailServer = ""
        tmpConfig.sKioskID = "Kiosk"

        tmpConfig.bShowToolBar = True
        tmpConfig.bShowAddressbar = True
        tmpConfig.bTabDblClick = True
        tmpConfig.bTabMenu = True
        tmpConfig.bMailLinks = False
        tmpConfig.bShowMsgs = True
        ' Five, the same value CreateDefaultConfig writes to ScrSvrGrace.
        tmpConfig.nScrSvrGrace = 5
        tmpConfig.bLogOffPC = False
        tmpConfig.sDisclaimerURL = ""
        tmpConfig.bFocusTab = False
        tmpConfig.bRestrictTime = False ' do not restrict time
        tmpConfig.nAllowedTime = 600
        Return tmpConfig
    End Function
    ' creates default config3.xml in sPath
    Public Function CreateDefaultConfig(ByVal sPath As String) As Long
        ' Writes a complete file line by line, including every element that LoadDefaults reads
        ' outside an inner Try. The text is fixed and does not come from DefaultReset or MyConfig.
        Dim MyFile As System.IO.StreamWriter

        Try
            ' The folder may not exist yet when the browser has never run.
            My.Computer.FileSystem.CreateDirectory(sPath)
            ' Append is False, so any existing config3.xml in the folder is replaced, not added
            ' to.
            MyFile = My.Computer.FileSystem.OpenTextFileWriter(sPath & "\config3.xml", False)

            ' No XML declaration is written; XmlDocument.Load accepts a file that starts directly
            ' with the root element.
            MyFile.WriteLine("<Config>")

            MyFile.WriteLine("    <Back>True</Back>")
            MyFile.WriteLine("    <lblBack>Back</lblBack>")
            MyFile.WriteLine("    <asBack>false</asBack>")
            ' Self-closing image elements read back as an empty InnerText.
            MyFile.WriteLine("    <imBack/>")
            MyFile.WriteLine("    <Forward>True</Forward>")
            MyFile.WriteLine("    <lblForward>Forward</lblForward>")
            MyFile.WriteLine("    <asForward>false</asForward>")
            MyFile.WriteLine("    <imForward/>")
            MyFile.WriteLine("    <Stop>True</Stop>")
            MyFile.WriteLine("    <lblStop>Stop</lblStop>")
            MyFile.WriteLine("    <asStop>false</asStop>")
            MyFile.WriteLine("    <imStop/>")
            MyFile.WriteLine("    <Refresh>True</Refresh>")
            MyFile.WriteLine("    <lblRefresh>Refresh</lblRefresh>")
            MyFile.WriteLine("    <asRefresh>false</asRefresh>")
            MyFile.WriteLine("    <imRefresh/>")
            MyFile.WriteLine("    <Home>True</Home>")
            MyFile.WriteLine("    <lblHome>Home</lblHome>")
            MyFile.WriteLine("    <asHome>false</asHome>")
            MyFile.WriteLine("    <imHome/>")
            MyFile.WriteLine("    <Print>True</Print>")
            MyFile.WriteLine("    <lblPrint>Print</lblPrint>")
            MyFile.WriteLine("    <asPrint>false</asPrint>")
            MyFile.WriteLine("    <imPrint/>")
            ' SimpleSearch and SimpleMail are the visibility elements that LoadDefaults maps to
            ' btnSearch and btnMail.
            MyFile.WriteLine("    <SimpleSearch>False</SimpleSearch>")
            MyFile.WriteLine("    <lblSearch>Search</lblSearch>")
            MyFile.WriteLine("    <asSearch>false</asSearch>")
            MyFile.WriteLine("    <imSearch/>")
            MyFile.WriteLine("    <SearchPlus>True</SearchPlus>")
            MyFile.WriteLine("    <lblSearchPlus>Search+</lblSearchPlus>")
            MyFile.WriteLine("    <asSearchPlus>true</asSearchPlus>")
            MyFile.WriteLine("    <imSearchPlus/>")
            MyFile.WriteLine("    <News>True</News>")
            MyFile.WriteLine("    <lblNews>News</lblNews>")
            MyFile.WriteLine("    <asNews>false</asNews>")
            MyFile.WriteLine("    <imNews/>")
            MyFile.WriteLine("    <SimpleMail>False</SimpleMail>")
            MyFile.WriteLine("    <lblMail>Mail</lblMail>")
            MyFile.WriteLine("    <asMail>false</asMail>")
            MyFile.WriteLine("    <imMail/>")
            MyFile.WriteLine("    <MailPlus>True</MailPlus>")
            MyFile.WriteLine("    <lblMailPlus>Mail+</lblMailPlus>")
            MyFile.WriteLine("    <asMailPlus>false</asMailPlus>")
            MyFile.WriteLine("    <imMailPlus/>")
            MyFile.WriteLine("    <NewTab>True</NewTab>")
            MyFile.WriteLine("    <lblNewTab>New Tab</lblNewTab>")
            MyFile.WriteLine("    <asNewTab>false</asNewTab>")
            MyFile.WriteLine("    <imNewTab/>")
            MyFile.WriteLine("    <Down>True</Down>")
            MyFile.WriteLine("    <lblDown>Down</lblDown>")
            MyFile.WriteLine("    <asDown>false</asDown>")
            MyFile.WriteLine("    <imDown/>")
            MyFile.WriteLine("    <Up>True</Up>")
            MyFile.WriteLine("    <lblUp>Up</lblUp>")
            MyFile.WriteLine("    <asUp>false</asUp>")
            MyFile.WriteLine("    <imUp/>")
            ' The zoom groups are optional to LoadDefaults but written here, so a new file carries
            ' them.
            MyFile.WriteLine("    <Zout>True</Zout>")
            MyFile.WriteLine("    <lblZout>Zoom Out</lblZout>")
            MyFile.WriteLine("    <asZout>True</asZout>")
            MyFile.WriteLine("    <imZout/>")
            MyFile.WriteLine("    <Zin>True</Zin>")
            MyFile.WriteLine("    <lblZin>Zoom In</lblZin>")
            MyFile.WriteLine("    <asZin>True</asZin>")
            MyFile.WriteLine("    <imZin/>")
            MyFile.WriteLine("    <Zrst>True</Zrst>")
            MyFile.WriteLine("    <lblZrst>Normal</lblZrst>")
            MyFile.WriteLine("    <asZrst>True</asZrst>")
            MyFile.WriteLine("    <imZrst/>")
            MyFile.WriteLine("    <LogOff>true</LogOff>")
            MyFile.WriteLine("    <lblLogOff>Log Off</lblLogOff>")
            MyFile.WriteLine("    <asLogOff>false</asLogOff>")
            MyFile.WriteLine("    <imLogOff/>")

            ' The page addresses each sit in their own element, which LoadDefaults looks up by
            ' name.
            MyFile.WriteLine("    <HomePage>http://www.selvalor.co.uk</HomePage>")
            MyFile.WriteLine("    <NewsPage>http://news.bbc.co.uk</NewsPage>")
            MyFile.WriteLine("    <SearchPage>http://www.yahoo.co.uk</SearchPage>")
            MyFile.WriteLine("    <MailPage>http://www.hotmail.com</MailPage>")
            MyFile.WriteLine("    <SearchName1>Yahoo!</SearchName1>")
            MyFile.WriteLine("    <SearchPage1>http://www.yahoo.co.uk</SearchPage1>")
            MyFile.WriteLine("    <SearchName2>Google</SearchName2>")
            MyFile.WriteLine("    <SearchPage2>http://www.google.co.uk</SearchPage2>")
            MyFile.WriteLine("    <SearchName3>MSN</SearchName3>")
            MyFile.WriteLine("    <SearchPage3>http://www.msn.co.uk</SearchPage3>")
            MyFile.WriteLine("    <SearchName4>Ask</SearchName4>")
            MyFile.WriteLine("    <SearchPage4>http://www.ask.co.uk</SearchPage4>")
            MyFile.WriteLine("    <MailName1>Hotmail</MailName1>")
            MyFile.WriteLine("    <MailPage1>http://www.hotmail.co.uk</MailPage1>")
            MyFile.WriteLine("    <MailName2>GMail</MailName2>")
            MyFile.WriteLine("    <MailPage2>http://mail.google.com</MailPage2>")
            MyFile.WriteLine("    <MailName3>Yahoo! Mail</MailName3>")
            MyFile.WriteLine("    <MailPage3>http://mail.yahoo.co.uk</MailPage3>")
            MyFile.WriteLine("    <MailName4>Mail 2 Web</MailName4>")
            MyFile.WriteLine("    <MailPage4>http://www.mail2web.com</MailPage4>")

            ' Within each custom group the elements appear in a different order from the standard
            ' buttons. Lookup by name makes the order irrelevant.
            MyFile.WriteLine("    <Custom1>false</Custom1>")
            MyFile.WriteLine("    <urlCustom1>about:blank</urlCustom1>")
            MyFile.WriteLine("    <lblCustom1>Custom1</lblCustom1>")
            MyFile.WriteLine("    <imCustom1/>")
            MyFile.WriteLine("    <asCustom1>false</asCustom1>")
            MyFile.WriteLine("    <Custom2>false</Custom2>")
            MyFile.WriteLine("    <urlCustom2>about:blank</urlCustom2>")
            MyFile.WriteLine("    <lblCustom2>Custom2</lblCustom2>")
            MyFile.WriteLine("    <imCustom2/>")
            MyFile.WriteLine("    <asCustom2>false</asCustom2>")
            MyFile.WriteLine("    <Custom3>false</Custom3>")
            MyFile.WriteLine("    <urlCustom3>about:blank</urlCustom3>")
            MyFile.WriteLine("    <lblCustom3>Custom3</lblCustom3>")
            MyFile.WriteLine("    <imCustom3/>")
            MyFile.WriteLine("    <asCustom3>false</asCustom3>")

            MyFile.WriteLine("    <NewTabPage>about:blank</NewTabPage>")
            MyFile.WriteLine("    <ShowToolBar>true</ShowToolBar>")
            MyFile.WriteLine("    <ShowAddressBar>true</ShowAddressBar>")
            MyFile.WriteLine("    <KioskName>Kiosk</KioskName>")
            MyFile.WriteLine("    <TabMenu>true</TabMenu>")
            MyFile.WriteLine("    <TabDblClick>true</TabDblClick>")
            ' LoadDefaults reads no element with this name.
            MyFile.WriteLine("    <REDUNDANTBrowserMenu>true</REDUNDANTBrowserMenu>")
            MyFile.WriteLine("    <MailLinks>true</MailLinks>")
            MyFile.WriteLine("    <MailServer>smtp.hotchilli.com</MailServer>")
            MyFile.WriteLine("    <ScrSvrGrace>5</ScrSvrGrace>")
            ' The admin name is also written in plain text; the next SaveCurrentConfig writes both
            ' admin fields encrypted.
            MyFile.WriteLine("    <AdminUN>admin</AdminUN>")
            ' Written in plain text. LoadDefaults keeps it as is when decryption reports "#ERROR".
            MyFile.WriteLine("    <AdminPW>asecret</AdminPW>")

            MyFile.WriteLine("    <ShowMsgs>True</ShowMsgs>")
            MyFile.WriteLine("    <LogOffPC>False</LogOffPC>")
            MyFile.WriteLine("    <Disclaimer></Disclaimer>")
            MyFile.WriteLine("    <FocusTab>False</FocusTab>")
            MyFile.WriteLine("    <RestrictTime>False</RestrictTime>")
            MyFile.WriteLine("    <AllowedTime>600</AllowedTime>")
            ' The four DAst elements complete the optional group that LoadDefaults reads in one
            ' Try.
            MyFile.WriteLine("    <DAst>False</DAst>")
            MyFile.WriteLine("    <DAstVoice>False</DAstVoice>")
            MyFile.WriteLine("    <DAstZoom>False</DAstZoom>")
            MyFile.WriteLine("    <DAstVoiceIndex>0</DAstVoiceIndex>")

            MyFile.WriteLine("</Config>")

            ' Close flushes the writer, so the file is complete on disk only after this line.
            MyFile.Close()

            Return 1
        Catch ex As Exception
            ' Returns 0 on any failure, such as a folder that cannot be created or a file that
            ' cannot be opened.
            Return 0
        End Try
    End Function


    ' saves current settings to config3.xml in sPath
    Public Function SaveCurrentConfig(ByVal sPath As String) As Long
        ' Opened inside the Try, so a failure to open leads straight to the Catch.
        Dim MyFile As System.IO.StreamWriter
        Dim tmpCrypt As clsCrypto

        ' Writes every MyConfig field to config3.xml in sPath, then exports the two list files
        ' beside it. sPath is a folder without a trailing backslash, the same form as
        ' MyRegistry.sConfigPath. Unlike CreateDefaultConfig, it does not create the folder, so a
        ' missing folder makes the open throw and the function return 0.
        tmpCrypt = New clsCrypto
        Try
            ' Append is False, so the whole file is rewritten from MyConfig each time.
            MyFile = My.Computer.FileSystem.OpenTextFileWriter(sPath & "\config3.xml", False)

            ' Text is escaped, so an "&" or "<" in a URL or label reads back as it was typed.
            MyFile.WriteLine("<Config>")
            ' LoadDefaults reads no version element, so this value has no effect on loading.
            MyFile.WriteLine("    <version>3.0.1.17</version>")
            ' A Boolean joined with & becomes "True" or "False", which the Boolean conversion in
            ' LoadDefaults turns back into the same value.
            MyFile.WriteLine("    <Back>" & MyConfig.btnBack.Visible & "</Back>")
            MyFile.WriteLine("    <lblBack>" & Security.SecurityElement.Escape(MyConfig.btnBack.Text) & "</lblBack>")
            MyFile.WriteLine("    <asBack>" & MyConfig.btnBack.AutoSize & "</asBack>")
            MyFile.WriteLine("    <imBack>" & Security.SecurityElement.Escape(MyConfig.btnBack.Image) & "</imBack>")

            MyFile.WriteLine("    <Forward>" & MyConfig.btnForward.Visible & "</Forward>")
            MyFile.WriteLine("    <lblForward>" & Security.SecurityElement.Escape(MyConfig.btnForward.Text) & "</lblForward>")
            MyFile.WriteLine("    <asForward>" & MyConfig.btnForward.AutoSize & "</asForward>")
            MyFile.WriteLine("    <imForward>" & Security.SecurityElement.Escape(MyConfig.btnForward.Image) & "</imForward>")

            MyFile.WriteLine("    <Stop>" & MyConfig.btnStop.Visible & "</Stop>")
            MyFile.WriteLine("    <lblStop>" & Security.SecurityElement.Escape(MyConfig.btnStop.Text) & "</lblStop>")
            MyFile.WriteLine("    <asStop>" & MyConfig.btnStop.AutoSize & "</asStop>")
            MyFile.WriteLine("    <imStop>" & Security.SecurityElement.Escape(MyConfig.btnStop.Image) & "</imStop>")

            MyFile.WriteLine("    <Refresh>" & MyConfig.btnRefresh.Visible & "</Refresh>")
            MyFile.WriteLine("    <lblRefresh>" & Security.SecurityElement.Escape(MyConfig.btnRefresh.Text) & "</lblRefresh>")
            MyFile.WriteLine("    <asRefresh>" & MyConfig.btnRefresh.AutoSize & "</asRefresh>")
            MyFile.WriteLine("    <imRefresh>" & Security.SecurityElement.Escape(MyConfig.btnRefresh.Image) & "</imRefresh>")

            MyFile.WriteLine("    <Home>" & MyConfig.btnHome.Visible & "</Home>")
            MyFile.WriteLine("    <lblHome>" & Security.SecurityElement.Escape(MyConfig.btnHome.Text) & "</lblHome>")
            MyFile.WriteLine("    <asHome>" & MyConfig.btnHome.AutoSize & "</asHome>")
            MyFile.WriteLine("    <imHome>" & Security.SecurityElement.Escape(MyConfig.btnHome.Image) & "</imHome>")

            MyFile.WriteLine("    <Print>" & MyConfig.btnPrint.Visible & "</Print>")
            MyFile.WriteLine("    <lblPrint>" & Security.SecurityElement.Escape(MyConfig.btnPrint.Text) & "</lblPrint>")
            MyFile.WriteLine("    <asPrint>" & MyConfig.btnPrint.AutoSize & "</asPrint>")
            MyFile.WriteLine("    <imPrint>" & Security.SecurityElement.Escape(MyConfig.btnPrint.Image) & "</imPrint>")

            ' SimpleSearch and SimpleMail must match the names LoadDefaults reads for these two
            ' buttons.
            MyFile.WriteLine("    <SimpleSearch>" & MyConfig.btnSearch.Visible & "</SimpleSearch>")
            MyFile.WriteLine("    <lblSearch>" & Security.SecurityElement.Escape(MyConfig.btnSearch.Text) & "</lblSearch>")
            MyFile.WriteLine("    <asSearch>" & MyConfig.btnSearch.AutoSize & "</asSearch>")
            MyFile.WriteLine("    <imSearch>" & Security.SecurityElement.Escape(MyConfig.btnSearch.Image) & "</imSearch>")
            MyFile.WriteLine("    <SearchPlus>" & MyConfig.btnSearchPlus.Visible & "</SearchPlus>")
            MyFile.WriteLine("    <lblSearchPlus>" & Security.SecurityElement.Escape(MyConfig.btnSearchPlus.Text) & "</lblSearchPlus>")
            MyFile.WriteLine("    <asSearchPlus>" & MyConfig.btnSearchPlus.AutoSize & "</asSearchPlus>")
            MyFile.WriteLine("    <imSearchPlus>" & Security.SecurityElement.Escape(MyConfig.btnSearchPlus.Image) & "</imSearchPlus>")

            MyFile.WriteLine("    <News>" & MyConfig.btnNews.Visible & "</News>")
            MyFile.WriteLine("    <lblNews>" & Security.SecurityElement.Escape(MyConfig.btnNews.Text) & "</lblNews>")
            MyFile.WriteLine("    <asNews>" & MyConfig.btnNews.AutoSize & "</asNews>")
            MyFile.WriteLine("    <imNews>" & Security.SecurityElement.Escape(MyConfig.btnNews.Image) & "</imNews>")

            MyFile.WriteLine("    <SimpleMail>" & MyConfig.btnMail.Visible & "</SimpleMail>")
            MyFile.WriteLine("    <lblMail>" & Security.SecurityElement.Escape(MyConfig.btnMail.Text) & "</lblMail>")
            MyFile.WriteLine("    <asMail>" & MyConfig.btnMail.AutoSize & "</asMail>")
            MyFile.WriteLine("    <imMail>" & Security.SecurityElement.Escape(MyConfig.btnMail.Image) & "</imMail>")
            MyFile.WriteLine("    <MailPlus>" & MyConfig.btnMailPlus.Visible & "</MailPlus>")
            MyFile.WriteLine("    <lblMailPlus>" & Security.SecurityElement.Escape(MyConfig.btnMailPlus.Text) & "</lblMailPlus>")
            MyFile.WriteLine("    <asMailPlus>" & MyConfig.btnMailPlus.AutoSize & "</asMailPlus>")
            MyFile.WriteLine("    <imMailPlus>" & Security.SecurityElement.Escape(MyConfig.btnMailPlus.Image) & "</imMailPlus>")

            MyFile.WriteLine("    <NewTab>" & MyConfig.btnNewTab.Visible & "</NewTab>")
            MyFile.WriteLine("    <lblNewTab>" & Security.SecurityElement.Escape(MyConfig.btnNewTab.Text) & "</lblNewTab>")
            MyFile.WriteLine("    <asNewTab>" & MyConfig.btnNewTab.AutoSize & "</asNewTab>")
            MyFile.WriteLine("    <imNewTab>" & Security.SecurityElement.Escape(MyConfig.btnNewTab.Image) & "</imNewTab>")

            MyFile.WriteLine("    <Down>" & MyConfig.btnDown.Visible & "</Down>")
            MyFile.WriteLine("    <lblDown>" & Security.SecurityElement.Escape(MyConfig.btnDown.Text) & "</lblDown>")
            MyFile.WriteLine("    <asDown>" & MyConfig.btnDown.AutoSize & "</asDown>")
            MyFile.WriteLine("    <imDown>" & Security.SecurityElement.Escape(MyConfig.btnDown.Image) & "</imDown>")
            MyFile.WriteLine("    <Up>" & MyConfig.btnUp.Visible & "</Up>")
            MyFile.WriteLine("    <lblUp>" & Security.SecurityElement.Escape(MyConfig.btnUp.Text) & "</lblUp>")
            MyFile.WriteLine("    <asUp>" & MyConfig.btnUp.AutoSize & "</asUp>")
            MyFile.WriteLine("    <imUp>" & Security.SecurityElement.Escape(MyConfig.btnUp.Image) & "</imUp>")

            ' The zoom groups are always written, so a file saved here never needs the fallbacks
            ' in LoadDefaults.
            MyFile.WriteLine("    <Zout>" & MyConfig.btnZoomOUT.Visible & "</Zout>")
            MyFile.WriteLine("    <lblZout>" & Security.SecurityElement.Escape(MyConfig.btnZoomOUT.Text) & "</lblZout>")
            MyFile.WriteLine("    <asZout>" & MyConfig.btnZoomOUT.AutoSize & "</asZout>")
            MyFile.WriteLine("    <imZout>" & Security.SecurityElement.Escape(MyConfig.btnZoomOUT.Image) & "</imZout>")
            MyFile.WriteLine("    <Zin>" & MyConfig.btnZoomIN.Visible & "</Zin>")
            MyFile.WriteLine("    <lblZin>" & Security.SecurityElement.Escape(MyConfig.btnZoomIN.Text) & "</lblZin>")
            MyFile.WriteLine("    <asZin>" & MyConfig.btnZoomIN.AutoSize & "</asZin>")
            MyFile.WriteLine("    <imZin>" & Security.SecurityElement.Escape(MyConfig.btnZoomIN.Image) & "</imZin>")
            MyFile.WriteLine("    <Zrst>" & MyConfig.btnZoomRST.Visible & "</Zrst>")
            MyFile.WriteLine("    <lblZrst>" & Security.SecurityElement.Escape(MyConfig.btnZoomRST.Text) & "</lblZrst>")
            MyFile.WriteLine("    <asZrst>" & MyConfig.btnZoomRST.AutoSize & "</asZrst>")
            MyFile.WriteLine("    <imZrst>" & Security.SecurityElement.Escape(MyConfig.btnZoomRST.Image) & "</imZrst>")
            MyFile.WriteLine("    <LogOff>" & MyConfig.btnLogOff.Visible & "</LogOff>")
            MyFile.WriteLine("    <lblLogOff>" & Security.SecurityElement.Escape(MyConfig.btnLogOff.Text) & "</lblLogOff>")
            MyFile.WriteLine("    <asLogOff>" & MyConfig.btnLogOff.AutoSize & "</asLogOff>")
            MyFile.WriteLine("    <imLogOff>" & Security.SecurityElement.Escape(MyConfig.btnLogOff.Image) & "</imLogOff>")

            MyFile.WriteLine("    <HomePage>" & Security.SecurityElement.Escape(MyConfig.urlHome) & "</HomePage>")
            MyFile.WriteLine("    <NewsPage>" & Security.SecurityElement.Escape(MyConfig.urlNews) & "</NewsPage>")
            MyFile.WriteLine("    <SearchPage>" & Security.SecurityElement.Escape(MyConfig.urlSearch) & "</SearchPage>")
            MyFile.WriteLine("    <MailPage>" & Security.SecurityElement.Escape(MyConfig.urlMail) & "</MailPage>")
            MyFile.WriteLine("    <SearchName1>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus1.plusTitle) & "</SearchName1>")
            MyFile.WriteLine("    <SearchPage1>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus1.plusURL) & "</SearchPage1>")
            MyFile.WriteLine("    <SearchName2>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus2.plusTitle) & "</SearchName2>")
            MyFile.WriteLine("    <SearchPage2>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus2.plusURL) & "</SearchPage2>")
            MyFile.WriteLine("    <SearchName3>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus3.plusTitle) & "</SearchName3>")
            MyFile.WriteLine("    <SearchPage3>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus3.plusURL) & "</SearchPage3>")
            MyFile.WriteLine("    <SearchName4>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus4.plusTitle) & "</SearchName4>")
            MyFile.WriteLine("    <SearchPage4>" & Security.SecurityElement.Escape(MyConfig.dnSearchPlus4.plusURL) & "</SearchPage4>")
            MyFile.WriteLine("    <MailName1>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus1.plusTitle) & "</MailName1>")
            MyFile.WriteLine("    <MailPage1>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus1.plusURL) & "</MailPage1>")
            MyFile.WriteLine("    <MailName2>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus2.plusTitle) & "</MailName2>")
            MyFile.WriteLine("    <MailPage2>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus2.plusURL) & "</MailPage2>")
            MyFile.WriteLine("    <MailName3>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus3.plusTitle) & "</MailName3>")
            MyFile.WriteLine("    <MailPage3>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus3.plusURL) & "</MailPage3>")
            MyFile.WriteLine("    <MailName4>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus4.plusTitle) & "</MailName4>")
            MyFile.WriteLine("    <MailPage4>" & Security.SecurityElement.Escape(MyConfig.dnMailPlus4.plusURL) & "</MailPage4>")

            ' Each custom button also saves its own address element, urlCustom1 to urlCustom3.
            MyFile.WriteLine("    <Custom1>" & MyConfig.btnCustom1.Visible & "</Custom1>")
            MyFile.WriteLine("    <urlCustom1>" & Security.SecurityElement.Escape(MyConfig.urlCustom1) & "</urlCustom1>")
            MyFile.WriteLine("    <lblCustom1>" & Security.SecurityElement.Escape(MyConfig.btnCustom1.Text) & "</lblCustom1>")
            MyFile.WriteLine("    <imCustom1>" & Security.SecurityElement.Escape(MyConfig.btnCustom1.Image) & "</imCustom1>")
            MyFile.WriteLine("    <asCustom1>" & MyConfig.btnCustom1.AutoSize & "</asCustom1>")
            MyFile.WriteLine("    <Custom2>" & MyConfig.btnCustom2.Visible & "</Custom2>")
            MyFile.WriteLine("    <urlCustom2>" & Security.SecurityElement.Escape(MyConfig.urlCustom2) & "</urlCustom2>")
            MyFile.WriteLine("    <lblCustom2>" & Security.SecurityElement.Escape(MyConfig.btnCustom2.Text) & "</lblCustom2>")
            MyFile.WriteLine("    <imCustom2>" & Security.SecurityElement.Escape(MyConfig.btnCustom2.Image) & "</imCustom2>")
            MyFile.WriteLine("    <asCustom2>" & MyConfig.btnCustom2.AutoSize & "</asCustom2>")
            MyFile.WriteLine("    <Custom3>" & MyConfig.btnCustom3.Visible & "</Custom3>")
            MyFile.WriteLine("    <urlCustom3>" & Security.SecurityElement.Escape(MyConfig.urlCustom3) & "</urlCustom3>")
            MyFile.WriteLine("    <lblCustom3>" & Security.SecurityElement.Escape(MyConfig.btnCustom3.Text) & "</lblCustom3>")
            MyFile.WriteLine("    <imCustom3>" & Security.SecurityElement.Escape(MyConfig.btnCustom3.Image) & "</imCustom3>")
            MyFile.WriteLine("    <asCustom3>" & MyConfig.btnCustom3.AutoSize & "</asCustom3>")

            MyFile.WriteLine("    <NewTabPage>" & Security.SecurityElement.Escape(MyConfig.urlNewTab) & "</NewTabPage>")
            ' Written as "True" or "False", like the button flags.
            MyFile.WriteLine("    <ShowToolBar>" & MyConfig.bShowToolBar & "</ShowToolBar>")
            MyFile.WriteLine("    <ShowAddressBar>" & MyConfig.bShowAddressbar & "</ShowAddressBar>")
            MyFile.WriteLine("    <KioskName>" & Security.SecurityElement.Escape(MyConfig.sKioskID) & "</KioskName>")
            MyFile.WriteLine("    <TabMenu>" & MyConfig.bTabMenu & "</TabMenu>")
            MyFile.WriteLine("    <TabDblClick>" & MyConfig.bTabDblClick & "</TabDblClick>")
            MyFile.WriteLine("    <REDUNDANTBrowserMenu>true</REDUNDANTBrowserMenu>")
            MyFile.WriteLine("    <MailLinks>" & MyConfig.bMailLinks & "</MailLinks>")
            MyFile.WriteLine("    <MailServer>" & Security.SecurityElement.Escape(MyConfig.sMailServer) & "</MailServer>")
            ' Written as decimal text, e.g. 5, which reads back through Integer conversion.
            MyFile.WriteLine("    <ScrSvrGrace>" & MyConfig.nScrSvrGrace & "</ScrSvrGrace>")
            ' The admin name and password are always written encrypted. After a save, LoadDefaults
            ' takes the decrypt path rather than the plain-text fallback.
            MyFile.WriteLine("    <AdminUN>" & tmpCrypt.EncryptString128Bit(MyConfig.sUsername, sCryptoKey) & "</AdminUN>")
            MyFile.WriteLine("    <AdminPW>" & tmpCrypt.EncryptString128Bit(MyConfig.sPassword, sCryptoKey) & "</AdminPW>")

            MyFile.WriteLine("    <ShowMsgs>" & MyConfig.bShowMsgs & "</ShowMsgs>")
            ' The optional fields are always written, so a saved file loads without any of their
            ' fallbacks.
            MyFile.WriteLine("    <LogOffPC>" & MyConfig.bLogOffPC & "</LogOffPC>")
            MyFile.WriteLine("    <Disclaimer>" & Security.SecurityElement.Escape(MyConfig.sDisclaimerURL) & "</Disclaimer>")
            MyFile.WriteLine("    <FocusTab>" & MyConfig.bFocusTab & "</FocusTab>")
            MyFile.WriteLine("    <RestrictTime>" & MyConfig.bRestrictTime & "</RestrictTime>")
            ' Decimal text, read back as Integer, with 600 as the fallback.
            MyFile.WriteLine("    <AllowedTime>" & MyConfig.nAllowedTime & "</AllowedTime>")

            MyFile.WriteLine("    <DAst>" & MyConfig.bDAst & "</DAst>")
            MyFile.WriteLine("    <DAstVoice>" & MyConfig.bDAstVoice & "</DAstVoice>")
            MyFile.WriteLine("    <DAstZoom>" & MyConfig.bDAstZoom & "</DAstZoom>")
            ' Integer text, so the DAst group reads back without falling to its defaults.
            MyFile.WriteLine("    <DAstVoiceIndex>" & MyConfig.nDAstVoiceIndex & "</DAstVoiceIndex>")

            MyFile.WriteLine("</Config>")

            ' The XML file is closed before the list exports, so its content is on disk even if an
            ' export throws and the function returns 0.
            MyFile.Close()
            ' The crypto object is needed only for the two admin fields above.
            tmpCrypt = Nothing

            ' save bad extensions list
            Call ExportFilesToFile(sPath & "\badExtensions.txt")
            ' save good websites list
            Call ExportSitesToFile(sPath & "\goodURLs.txt")
            ' Reached only after both exports return without throwing.
            Return 1
        Catch ex As Exception
            tmpCrypt = Nothing
            ' Returns 0 on a failure to open or write config3.xml, or on an exception from either
            ' list export.
            Return 0
        End Try

    End Function


End Module
