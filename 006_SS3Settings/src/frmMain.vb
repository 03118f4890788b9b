''' <summary>
''' Loads the shared MyConfig and MyRegistry values, shows them in four settings panels, and writes
''' them back when asked. Load places the four user controls in SettingsPanel, reads the registry,
''' loads or recreates the configuration file, records that state in LastSavedConfig and
''' LastSavedReg, and then fills every control through PopulateForm. The toolbar buttons bring one
''' panel to the front. Save Settings copies the URL boxes into MyConfig, runs VerifyAll, and only
''' then writes the registry, the config file and the two list files. Reset leaves the recorded
''' saved state alone, so closing afterwards still sees unsaved changes and asks.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' The four panel controls are created with the form, but they get no parent or position until
    ''' Load places them. Every handler below reads or writes their child controls directly.
    ''' </summary>
    Dim oWeb As New ucWebSettings()
    Dim oGUI As New ucUserInterface()
    Dim oLogs As New ucLogsAndFiles()
    Dim oAdmin As New ucAdmin()

    ''' <summary>
    ''' Answering Yes saves as Save Settings does, and closing stops when that save does not go
    ''' through; answering No drops the unsaved changes. The comparison is against the state
    ''' recorded at load or at the last successful save. Load's own exits have nothing to save.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'warn user if they made changes the have not saved
        If e.CloseReason <> CloseReason.ApplicationExitCall AndAlso (MyConfig.Equals(LastSavedConfig) = False Or MyRegistry.Equals(LastSavedReg) = False) Then
            ' The box offers only Yes and No, so closing can be stopped only by a save that does
            ' not go through.
            Dim wResponse As MsgBoxResult = MsgBox("You have made changes to your configuration but not saved them. Closing this application will loose all changes you have made." + ControlChars.CrLf + ControlChars.CrLf + "Do you want to save your changes before you quit?", vbExclamation + vbYesNo, "Simple Surf 3 Settings")

            If wResponse = MsgBoxResult.Yes Then 'user clicks the yes option
                ' The closing event's sender and args are passed on to the click handler, which
                ' uses neither, so it runs exactly as a toolbar click would.
                tsbSaveSettings_Click(sender, e)
                ' Save Settings moves the saved copies only when it saved.
                e.Cancel = MyConfig.Equals(LastSavedConfig) = False Or MyRegistry.Equals(LastSavedReg) = False
            End If
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set up forms and read custom buttons
        oWeb.Parent = SettingsPanel
        oWeb.Top = 0
        oWeb.Left = 0
        oWeb.Visible = False
        oGUI.Parent = SettingsPanel
        oGUI.Top = 0
        oGUI.Left = 0
        oGUI.Visible = False
        oLogs.Parent = SettingsPanel
        oLogs.Top = 0
        oLogs.Left = 0
        oLogs.Visible = False
        oAdmin.Parent = SettingsPanel
        oAdmin.Top = 0
        oAdmin.Left = 0
        oAdmin.Visible = False
        ' The registry is read first because sConfigPath, where config3.xml lives, comes from it.
        ' The corrupt-file message and CreateDefaultConfig both use that path.
        MyRegistry = ReadMyReg()

        'load default configuraion
        Dim wRes = LoadDefaults()
        ' LoadDefaults returns 0 for a corrupt file, 1 for a good load, 2 for a missing file and 3
        ' when the app should quit. Cases 0 (after OK) and 2 write a default config3.xml into
        ' sConfigPath and load again, so MyConfig holds those defaults. Any other value falls
        ' through and continues with whatever LoadDefaults left in MyConfig.
        Select Case wRes
            Case 0 'configuration file is corrupt so ask the user what to do
                Dim wResponse As MsgBoxResult = MsgBox("Configuration file:" + ControlChars.CrLf + MyRegistry.sConfigPath + "\config3.xml" + ControlChars.CrLf + "is corrupt." + ControlChars.CrLf + ControlChars.CrLf + "Click OK to create a default configuration or Cancel to exit this wizard.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical, "Configuration file missing")
                If wResponse = MsgBoxResult.Ok Then
                    CreateDefaultConfig(MyRegistry.sConfigPath)
                    Dim wRes3 = LoadDefaults()
                Else
                    ' Exit Sub is needed because Application.Exit does not end this handler.
                    ' Without it, the backup copies and PopulateForm would still run.
                    Application.Exit()
                    Exit Sub
                End If
            Case 1 'nothing to do
            Case 2 'no XML file so create a default config.xml
                CreateDefaultConfig(MyRegistry.sConfigPath)
                Dim wRes2 = LoadDefaults() ' load the necessary defautls
            Case 3 'user did not see file not found. It appear now and application has no defaults so exit
                Application.Exit()
                Exit Sub
        End Select

        'intialize backup copies of configurations
        LastSavedConfig = MyConfig
        ' All four copies start from the state just loaded, so a form that closes untouched finds
        ' MyConfig equal to LastSavedConfig and does not prompt. PopulateForm runs after this
        ' point, so filling the controls is not counted as a change.
        BackUpConfig = MyConfig
        LastSavedReg = MyRegistry
        BackupReg = MyRegistry

        'put current configuration into form
        wRes = PopulateForm()
        ' Mono's AutoSize shrinks the window at each layout, and Mono paints a transparent tool
        ' strip black in an 11-point font: keep the designed size, the form's colour and font.
        Me.AutoSize = False
        ToolStrip1.BackColor = Me.BackColor
        ToolStrip1.Font = Me.Font

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The check box works in reverse. Ticking it sets the shared bVerify flag to False, and
        ' clearing it sets bVerify back to True.
        bVerify = Not CheckBox1.Checked
    End Sub

    Private Sub tsbLogsandFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLogsandFiles.Click
        ' BringToFront sets the stacking order inside SettingsPanel. The last panel clicked is on
        ' top, even if an earlier one is still Visible.
        oLogs.BringToFront()
        oLogs.Visible = True
    End Sub

    Private Sub tsbAdminstrator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdminstrator.Click
        oAdmin.BringToFront()
        oAdmin.Visible = True
    End Sub

    Private Sub tsbUserInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUserInterface.Click
        oGUI.BringToFront()
        oGUI.Visible = True
    End Sub

    ''' <summary>
    ''' The order matters. ValidateButtonSettings and the three URL text boxes are copied into
    ''' MyConfig first, so that VerifyAll checks what the user typed. If verification fails, those
    ''' copied values stay in MyConfig, so a later close still finds unsaved changes.
    ''' </summary>
    Private Sub tsbSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveSettings.Click
        'get buttons info from GUI One
        oGUI.ValidateButtonSettings()
        'get web addresses from basic settings control
        MyConfig.urlHome = oWeb.UcBasicWebSettings1.TextBox1.Text
        MyConfig.urlNewTab = oWeb.UcBasicWebSettings1.TextBox2.Text
        MyConfig.urlNews = oWeb.UcBasicWebSettings1.TextBox3.Text

        ' Nothing is written unless VerifyAll returns True. The registry, config file and both
        ' lists are then written together.
        Dim bResult As Boolean = VerifyAll()
        If bResult = False Then
            'error so no save
            MsgBox("Your settings have not been saved due to errors.", vbCritical, "Simple Surf 3 Settings")
        Else
            'no error so save current configuration
            Dim iResult As Long
            ' SetMyRegistry runs first. The config file and both list files are written into the
            ' folder named by MyRegistry.sConfigPath, for example <sConfigPath>\goodURLs.txt. The
            ' returned codes are stored in iResult, each one replacing the last, and no branch
            ' tests them.
            iResult = SetMyRegistry()
            iResult = SaveCurrentConfig(MyRegistry.sConfigPath)

            'save whitelists
            iResult = ExportFilesToFile(MyRegistry.sConfigPath + "\badExtensions.txt")
            ' badExtensions.txt and goodURLs.txt are the same files that Reset reloads. Saving
            ' here is what makes a Reset return to these contents.
            iResult = ExportSitesToFile(MyRegistry.sConfigPath + "\goodURLs.txt")

            'backup the saved config
            LastSavedConfig = MyConfig
            ' These are updated only on this branch, after the writes. FormClosing compares
            ' against them after calling this handler, and that comparison is how it learns
            ' whether the save happened.
            LastSavedReg = MyRegistry
            MsgBox("Your settings have been saved.", vbInformation, "Simple Surf 3 Settings")
        End If
    End Sub

    Private Sub tsbWebPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWebPages.Click
        oWeb.BringToFront()
        oWeb.Visible = True
        ' The custom button pictures show each btnCustom Visible flag as it is now. The flags can
        ' be changed on the User Interface panel, so the pictures are redrawn each time this panel
        ' is shown, not only at load.
        RedrawCustomButtons()
    End Sub

    Private Sub tsbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbReset.Click
        'save in case reset canceled 
        Dim SaveMyConfig As ConfigStruct = MyConfig
        Dim SaveMyReg As RegStruct = MyRegistry

        'reset and restore dialog
        Dim oResetBox As New frmDBoxReset()

        ' Modal and owned by this form, so the main window stays blocked until the dialog returns
        ' OK or Cancel. Any other result changes nothing here.
        Dim result As DialogResult = oResetBox.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.Cancel Then
            MyConfig = SaveMyConfig
            MyRegistry = SaveMyReg
        ElseIf result = Windows.Forms.DialogResult.OK Then
            'reset selected so 
            Me.Refresh()
            ' The wait cursor covers reloading both list files and refilling every control.
            ' Me.Refresh just before it repaints the form after the dialog closes.
            Me.Cursor = Cursors.WaitCursor
            'reload the badExtensions file
            Dim bRes = LoadExtensions(MyRegistry.sConfigPath + "\badExtensions.txt")

            'reload the goodURLs file
            bRes = LoadWebsites(MyRegistry.sConfigPath + "\goodURLs.txt")

            'write current defaults into form
            Dim wRes = PopulateForm()

            Me.Cursor = Cursors.Default
            Me.Refresh()
            ' The saved copies are left unchanged, so the reset values count as unsaved. Closing
            ' now prompts until Save Settings is used.
            MsgBox("Your current settings have been reset." + ControlChars.CrLf + ControlChars.CrLf + _
                   "No changes have be made to your saved configuration, click 'Save Settings' to make this change perminant.", vbInformation, "Simple Surf 3 Settings")
        End If

    End Sub

    ''' <summary>
    ''' Pushes MyConfig and MyRegistry into every control on the four panels. Load calls it once,
    ''' and Reset calls it again after the dialog returns OK. It always returns 1.
    ''' </summary>
    Private Function PopulateForm() As Long
        'Basic Web Settings
        oWeb.UcBasicWebSettings1.TextBox1.Text = MyConfig.urlHome
        oWeb.UcBasicWebSettings1.TextBox2.Text = MyConfig.urlNewTab
        oWeb.UcBasicWebSettings1.TextBox3.Text = MyConfig.urlNews
        ' The disclaimer box is ticked whenever sDisclaimerURL is not empty. The URL itself is not
        ' shown here.
        oWeb.UcBasicWebSettings1.cbDisclaimer.Checked = (MyConfig.sDisclaimerURL <> "")
        'search and Mail Settings
        'Search

        oWeb.UcSearchSettings1.RadioButton1.Checked = MyConfig.btnSearch.Visible
        oWeb.UcSearchSettings1.RadioButton2.Checked = MyConfig.btnSearchPlus.Visible
        oWeb.UcSearchSettings1.TextBox1.Text = MyConfig.dnSearchPlus1.plusURL
        oWeb.UcSearchSettings1.TextBox6.Text = MyConfig.dnSearchPlus1.plusTitle
        oWeb.UcSearchSettings1.TextBox3.Text = MyConfig.dnSearchPlus2.plusURL
        oWeb.UcSearchSettings1.TextBox7.Text = MyConfig.dnSearchPlus2.plusTitle
        oWeb.UcSearchSettings1.TextBox4.Text = MyConfig.dnSearchPlus3.plusURL
        oWeb.UcSearchSettings1.TextBox8.Text = MyConfig.dnSearchPlus3.plusTitle
        oWeb.UcSearchSettings1.TextBox5.Text = MyConfig.dnSearchPlus4.plusURL
        oWeb.UcSearchSettings1.TextBox9.Text = MyConfig.dnSearchPlus4.plusTitle
        oWeb.UcSearchSettings1.TextBox2.Text = MyConfig.urlSearch
        'Mail
        oWeb.UcMailSettings1.RadioButton1.Checked = MyConfig.btnMail.Visible
        oWeb.UcMailSettings1.RadioButton2.Checked = MyConfig.btnMailPlus.Visible
        oWeb.UcMailSettings1.TextBox1.Text = MyConfig.dnMailPlus1.plusURL
        oWeb.UcMailSettings1.TextBox6.Text = MyConfig.dnMailPlus1.plusTitle
        oWeb.UcMailSettings1.TextBox3.Text = MyConfig.dnMailPlus2.plusURL
        oWeb.UcMailSettings1.TextBox7.Text = MyConfig.dnMailPlus2.plusTitle
        oWeb.UcMailSettings1.TextBox4.Text = MyConfig.dnMailPlus3.plusURL
        oWeb.UcMailSettings1.TextBox8.Text = MyConfig.dnMailPlus3.plusTitle
        oWeb.UcMailSettings1.TextBox5.Text = MyConfig.dnMailPlus4.plusURL
        oWeb.UcMailSettings1.TextBox9.Text = MyConfig.dnMailPlus4.plusTitle
        oWeb.UcMailSettings1.TextBox2.Text = MyConfig.urlMail

        'custom buttons
        oWeb.UcCustomButtons1.TextBox1.Text = MyConfig.urlCustom1.ToString
        oWeb.UcCustomButtons1.TextBox2.Text = MyConfig.urlCustom2.ToString
        oWeb.UcCustomButtons1.TextBox3.Text = MyConfig.urlCustom3.ToString

        'Log and File locations
        oLogs.TextBox1.Text = MyRegistry.sConfigPath
        oLogs.TextBox2.Text = MyRegistry.sLogPath

        'Administrator
        oAdmin.TextBox1.Text = MyConfig.sUsername
        oAdmin.TextBox2.Text = MyConfig.sPassword
        oAdmin.TextBox3.Text = MyConfig.sKioskID
        oAdmin.TextBox4.Text = MyConfig.sMailServer
        oAdmin.CheckBox1.Checked = MyConfig.bMailLinks

        'User Interface Settings Basic

        '- checkbox settings
        oGUI.UcBasicGUI1.CheckBox1.Checked = MyConfig.bShowToolBar
        oGUI.UcBasicGUI1.CheckBox2.Checked = MyConfig.bShowAddressbar
        oGUI.UcBasicGUI1.CheckBox3.Checked = MyConfig.bShowMsgs
        oGUI.UcBasicGUI1.CheckBox4.Checked = MyConfig.bTabMenu
        oGUI.UcBasicGUI1.CheckBox6.Checked = MyConfig.bTabDblClick
        oGUI.UcBasicGUI1.CheckBox5.Checked = MyConfig.bLogOffPC
        oGUI.UcBasicGUI1.CheckBox7.Checked = MyConfig.bFocusTab

        '- numeric up/down settings
        oGUI.UcBasicGUI1.NumericUpDown1.Value = MyConfig.nScrSvrGrace
        oGUI.UcBasicGUI1.CheckBox8.Checked = MyConfig.bRestrictTime
        ' The stored number is divided by 60 before display. For example, 1800 shows as 30.
        ' Because "/" is floating-point division, 90 would give 1.5, not 1.
        oGUI.UcBasicGUI1.NumericUpDown2.Value = MyConfig.nAllowedTime / 60

        'UI Buttons
        With oGUI.UcToolbarButtons1
            'Back
            .bsBack.DefaultImage.Image = My.Resources.ButtonResource.back01
            .bsBack.ButtonText = MyConfig.btnBack.Text
            .bsBack.ButtonImage = MyConfig.btnBack.Image
            .bsBack.ButtonVisible = MyConfig.btnBack.Visible
            .bsBack.ButtonAutoSize = MyConfig.btnBack.AutoSize

            'Forward
            .bsForward.DefaultImage.Image = My.Resources.ButtonResource.forward01
            .bsForward.ButtonText = MyConfig.btnForward.Text
            .bsForward.ButtonImage = MyConfig.btnForward.Image
            .bsForward.ButtonVisible = MyConfig.btnForward.Visible
            .bsForward.ButtonAutoSize = MyConfig.btnForward.AutoSize

            'Stop
            .bsStop.DefaultImage.Image = My.Resources.ButtonResource.stop01
            .bsStop.ButtonText = MyConfig.btnStop.Text
            .bsStop.ButtonImage = MyConfig.btnStop.Image
            .bsStop.ButtonVisible = MyConfig.btnStop.Visible
            .bsStop.ButtonAutoSize = MyConfig.btnStop.AutoSize

            'Refresh
            .bsRefresh.DefaultImage.Image = My.Resources.ButtonResource.refresh01
            .bsRefresh.ButtonText = MyConfig.btnRefresh.Text
            .bsRefresh.ButtonImage = MyConfig.btnRefresh.Image
            .bsRefresh.ButtonVisible = MyConfig.btnRefresh.Visible
            .bsRefresh.ButtonAutoSize = MyConfig.btnRefresh.AutoSize

            'Home
            .bsHome.DefaultImage.Image = My.Resources.ButtonResource.home01

            .bsHome.ButtonText = MyConfig.btnHome.Text
            .bsHome.ButtonImage = MyConfig.btnHome.Image
            .bsHome.ButtonVisible = MyConfig.btnHome.Visible
            .bsHome.ButtonAutoSize = MyConfig.btnHome.AutoSize

            'Print
            .bsPrint.DefaultImage.Image = My.Resources.ButtonResource.print01
            .bsPrint.ButtonText = MyConfig.btnPrint.Text
            .bsPrint.ButtonImage = MyConfig.btnPrint.Image
            .bsPrint.ButtonVisible = MyConfig.btnPrint.Visible
            .bsPrint.ButtonAutoSize = MyConfig.btnPrint.AutoSize

            'Search
            .bsSearch.DefaultImage.Image = My.Resources.ButtonResource.search01
            .bsSearch.ButtonText = MyConfig.btnSearch.Text
            .bsSearch.ButtonImage = MyConfig.btnSearch.Image
            .bsSearch.ButtonVisible = MyConfig.btnSearch.Visible
            .bsSearch.ButtonAutoSize = MyConfig.btnSearch.AutoSize
            ' Enabled follows Visible only for the Search/SearchPlus and Mail/MailPlus pairs. This
            ' is the same pairing that SetSearchPlus and SetMailPlus apply later.
            .bsSearch.Enabled = MyConfig.btnSearch.Visible

            'SearchPlus
            .bsSearchPlus.DefaultImage.Image = My.Resources.ButtonResource.searchplus01
            .bsSearchPlus.ButtonText = MyConfig.btnSearchPlus.Text
            .bsSearchPlus.ButtonImage = MyConfig.btnSearchPlus.Image
            .bsSearchPlus.ButtonVisible = MyConfig.btnSearchPlus.Visible
            .bsSearchPlus.ButtonAutoSize = MyConfig.btnSearchPlus.AutoSize
            .bsSearchPlus.Enabled = MyConfig.btnSearchPlus.Visible

            'News
            .bsNews.DefaultImage.Image = My.Resources.ButtonResource.news01
            .bsNews.ButtonText = MyConfig.btnNews.Text
            .bsNews.ButtonImage = MyConfig.btnNews.Image
            .bsNews.ButtonVisible = MyConfig.btnNews.Visible
            .bsNews.ButtonAutoSize = MyConfig.btnNews.AutoSize

            'Mail
            .bsMail.DefaultImage.Image = My.Resources.ButtonResource.mail01
            .bsMail.ButtonText = MyConfig.btnMail.Text
            .bsMail.ButtonImage = MyConfig.btnMail.Image
            .bsMail.ButtonVisible = MyConfig.btnMail.Visible
            .bsMail.ButtonAutoSize = MyConfig.btnMail.AutoSize
            .bsMail.Enabled = MyConfig.btnMail.Visible

            ' MailPlus
            .bsMailPlus.DefaultImage.Image = My.Resources.ButtonResource.mailplus01
            .bsMailPlus.ButtonText = MyConfig.btnMailPlus.Text
            .bsMailPlus.ButtonImage = MyConfig.btnMailPlus.Image
            .bsMailPlus.ButtonVisible = MyConfig.btnMailPlus.Visible
            .bsMailPlus.ButtonAutoSize = MyConfig.btnMailPlus.AutoSize
            .bsMailPlus.Enabled = MyConfig.btnMailPlus.Visible

            'NewTab
            .bsNewTab.DefaultImage.Image = My.Resources.ButtonResource.newtab01
            .bsNewTab.ButtonText = MyConfig.btnNewTab.Text
            .bsNewTab.ButtonImage = MyConfig.btnNewTab.Image
            .bsNewTab.ButtonVisible = MyConfig.btnNewTab.Visible
            .bsNewTab.ButtonAutoSize = MyConfig.btnNewTab.AutoSize

            'Down
            .bsDown.DefaultImage.Image = My.Resources.ButtonResource.scrolldown01
            .bsDown.ButtonText = MyConfig.btnDown.Text
            .bsDown.ButtonImage = MyConfig.btnDown.Image
            .bsDown.ButtonVisible = MyConfig.btnDown.Visible
            .bsDown.ButtonAutoSize = MyConfig.btnDown.AutoSize

            'Up
            .bsUp.DefaultImage.Image = My.Resources.ButtonResource.scrollup01
            .bsUp.ButtonText = MyConfig.btnUp.Text
            .bsUp.ButtonImage = MyConfig.btnUp.Image
            .bsUp.ButtonVisible = MyConfig.btnUp.Visible
            .bsUp.ButtonAutoSize = MyConfig.btnUp.AutoSize

            'ZoomOut
            .bsZoomOut.DefaultImage.Image = My.Resources.ButtonResource.ZoomOUT
            .bsZoomOut.ButtonText = MyConfig.btnZoomOUT.Text
            .bsZoomOut.ButtonImage = MyConfig.btnZoomOUT.Image
            .bsZoomOut.ButtonVisible = MyConfig.btnZoomOUT.Visible
            .bsZoomOut.ButtonAutoSize = MyConfig.btnZoomOUT.AutoSize

            'ZoomIn
            .bsZoomIn.DefaultImage.Image = My.Resources.ButtonResource.ZoomIN
            .bsZoomIn.ButtonText = MyConfig.btnZoomIN.Text
            .bsZoomIn.ButtonImage = MyConfig.btnZoomIN.Image
            .bsZoomIn.ButtonVisible = MyConfig.btnZoomIN.Visible
            .bsZoomIn.ButtonAutoSize = MyConfig.btnZoomIN.AutoSize

            'ZoomRst
            .bsZoomRst.DefaultImage.Image = My.Resources.ButtonResource.ZoomRST
            .bsZoomRst.ButtonText = MyConfig.btnZoomRST.Text
            .bsZoomRst.ButtonImage = MyConfig.btnZoomRST.Image
            .bsZoomRst.ButtonVisible = MyConfig.btnZoomRST.Visible
            .bsZoomRst.ButtonAutoSize = MyConfig.btnZoomRST.AutoSize
            'LogOff
            .bsLogOff.DefaultImage.Image = My.Resources.ButtonResource.logoff01
            .bsLogOff.ButtonText = MyConfig.btnLogOff.Text
            .bsLogOff.ButtonImage = MyConfig.btnLogOff.Image
            .bsLogOff.ButtonVisible = MyConfig.btnLogOff.Visible
            .bsLogOff.ButtonAutoSize = MyConfig.btnLogOff.AutoSize
            'custom1
            .bsCustom1.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom1.ButtonText = MyConfig.btnCustom1.Text
            .bsCustom1.ButtonImage = MyConfig.btnCustom1.Image
            .bsCustom1.ButtonVisible = MyConfig.btnCustom1.Visible
            .bsCustom1.ButtonAutoSize = MyConfig.btnCustom1.AutoSize
            'custom2
            .bsCustom2.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom2.ButtonText = MyConfig.btnCustom2.Text
            .bsCustom2.ButtonImage = MyConfig.btnCustom2.Image
            .bsCustom2.ButtonVisible = MyConfig.btnCustom2.Visible
            .bsCustom2.ButtonAutoSize = MyConfig.btnCustom2.AutoSize
            'custom3
            .bsCustom3.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom3.ButtonText = MyConfig.btnCustom3.Text
            .bsCustom3.ButtonImage = MyConfig.btnCustom3.Image
            .bsCustom3.ButtonVisible = MyConfig.btnCustom3.Visible
            .bsCustom3.ButtonAutoSize = MyConfig.btnCustom3.AutoSize
        End With

        'user interface settings Accessibility
        oGUI.UcAccessibility1.checkShowDAst.Checked = MyConfig.bDAst
        oGUI.UcAccessibility1.checkShowDAstZoom.Checked = MyConfig.bDAstZoom
        oGUI.UcAccessibility1.checkShowDAstRead.Checked = MyConfig.bDAstVoice
        ' nDAstVoiceIndex is a position in lstBxVoices, which already holds the installed voices; it
        ' is shown only when the list has that position (a machine with no voices has none).
        If MyConfig.nDAstVoiceIndex < oGUI.UcAccessibility1.lstBxVoices.Items.Count Then
            oGUI.UcAccessibility1.lstBxVoices.SelectedIndex = MyConfig.nDAstVoiceIndex
            oGUI.UcAccessibility1.lblVoice.Text = "Selected Voice : " & oGUI.UcAccessibility1.lstBxVoices.Items(MyConfig.nDAstVoiceIndex)
        End If

        'set values for settings in Advanced
        oGUI.UcAccessibility1.checkShowDAstRead.Enabled = MyConfig.bDAst
        oGUI.UcAccessibility1.checkShowDAstZoom.Enabled = MyConfig.bDAst
        oGUI.UcAccessibility1.lstBxVoices.Enabled = MyConfig.bDAst
        oGUI.UcAccessibility1.Button1.Enabled = MyConfig.bDAst
        oGUI.UcAccessibility1.Button2.Enabled = MyConfig.bDAst
        oGUI.UcAccessibility1.TextBox1.Enabled = MyConfig.bDAst

        'under Web Restrictions
        Dim wRes As Long
        ' ListBox1 gets the file-extension entries and ListBox2 gets the site entries. Reset calls
        ' LoadExtensions and LoadWebsites just before PopulateForm, so these lists are refilled
        ' after the files are reloaded.
        wRes = ListRFSFiles(oWeb.UcWebRestrictions1.ListBox1)

        wRes = ListRFSSites(oWeb.UcWebRestrictions1.ListBox2)
        Return 1
    End Function

    ''' <summary>
    ''' Each custom slot's picture box (1, 3 and 5 for custom buttons 1 to 3) shows CustBut when
    ''' that button is visible and NoCustBut when it is not. Refresh then repaints the control. It
    ''' always returns 1.
    ''' </summary>
    Private Function RedrawCustomButtons() As Long
        'setup custom buttons on Web Settings
        If MyConfig.btnCustom1.Visible Then
            oWeb.UcCustomButtons1.PictureBox1.Image = My.Resources.MainResource.CustBut
        Else
            oWeb.UcCustomButtons1.PictureBox1.Image = My.Resources.MainResource.NoCustBut
        End If

        If MyConfig.btnCustom2.Visible Then
            oWeb.UcCustomButtons1.PictureBox3.Image = My.Resources.MainResource.CustBut
        Else
            oWeb.UcCustomButtons1.PictureBox3.Image = My.Resources.MainResource.NoCustBut
        End If

        If MyConfig.btnCustom3.Visible Then
            oWeb.UcCustomButtons1.PictureBox5.Image = My.Resources.MainResource.CustBut
        Else
            oWeb.UcCustomButtons1.PictureBox5.Image = My.Resources.MainResource.NoCustBut
        End If
        oWeb.UcCustomButtons1.Refresh()
        Return 1
    End Function

    ''' <summary>
    ''' Public so other code can re-sync the Mail and MailPlus previews after MyConfig's mail choice
    ''' changes. It matches what PopulateForm sets for those two buttons, with Enabled following
    ''' Visible. It always returns 1.
    ''' </summary>
    Public Function SetMailPlus() As Long
        oGUI.UcToolbarButtons1.bsMail.ButtonVisible = MyConfig.btnMail.Visible
        oGUI.UcToolbarButtons1.bsMail.Enabled = MyConfig.btnMail.Visible
        oGUI.UcToolbarButtons1.bsMailPlus.ButtonVisible = MyConfig.btnMailPlus.Visible
        oGUI.UcToolbarButtons1.bsMailPlus.Enabled = MyConfig.btnMailPlus.Visible
        Return 1
    End Function

    ''' <summary>
    ''' Same as SetMailPlus, for the Search and SearchPlus toolbar previews. Each button is shown
    ''' and enabled only while its MyConfig Visible flag is True. It always returns 1.
    ''' </summary>
    Public Function SetSearchPlus() As Long
        oGUI.UcToolbarButtons1.bsSearch.ButtonVisible = MyConfig.btnSearch.Visible
        oGUI.UcToolbarButtons1.bsSearch.Enabled = MyConfig.btnSearch.Visible
        oGUI.UcToolbarButtons1.bsSearchPlus.ButtonVisible = MyConfig.btnSearchPlus.Visible
        oGUI.UcToolbarButtons1.bsSearchPlus.Enabled = MyConfig.btnSearchPlus.Visible
        Return 1
    End Function

End Class
