''' <summary>
''' Checks the browser configuration before a save and reports the outcome on screen. VerifyAll
''' opens a progress form and sends each configured URL through ShowVerifyResult, which applies
''' website and file-type restrictions and then TestURL's live HTTP request. It also checks that the
''' config and log folders exist and asks the user about three insecure settings, combining every
''' outcome into one pass/fail flag. After the checks, it highlights the error markers in the log
''' text. VerifyURL only checks a URL's shape, SortWebErrors sets the main form's status icon, and
''' the shared bVerify flag turns the live HTTP checks off.
''' </summary>
Module modVerfiy
    ''' <summary>
    ''' Pass flags for the three basic web pages; SortWebErrors reports success only when all three
    ''' are True.
    ''' </summary>
    Public Structure WebSettingStatus
        Dim bHome As Boolean
        Dim bTab As Boolean
        Dim bNews As Boolean
    End Structure

    Public Structure PlusSettingStatus
        Dim bSimpleURL As Boolean
        Dim bPlusURL1 As Boolean
        Dim bPlusURL2 As Boolean
        Dim bPlusURL3 As Boolean
        Dim bPlusURL4 As Boolean
    End Structure

    Public WebSettings As WebSettingStatus
    Public SearchSettings As PlusSettingStatus
    Public MailSettings As PlusSettingStatus

    Public Structure WebResponse
        Dim bStatus As Boolean
        Dim sStatus As String
    End Structure

    ''' <summary>
    ''' When False, TestURL skips the network request and reports every URL as OK.
    ''' </summary>
    Public bVerify As Boolean = True

    Public Function TestURL(ByVal sURL As String) As WebResponse
        Dim bResults As Boolean
        Dim sResponseText As String
        Dim r2 As WebResponse
        ' The lowercase comparison makes "ABOUT:BLANK" match too; a blank page is reported OK
        ' without any network access.
        If sURL.ToLower = "about:blank" Then
            r2.bStatus = True
            r2.sStatus = "OK"
            Return r2
        End If

        ' A live request is made only when verification is on and a network is present; otherwise
        ' the URL counts as OK untested, so offline verification cannot fail here.
        If bVerify AndAlso My.Computer.Network.IsAvailable = True Then
            Try
                ' A non-HTTP(S) scheme makes Create return another request type, so the cast
                ' throws and the URL is reported as failed through the Catch below.
                Dim WebRequestObject As System.Net.HttpWebRequest = CType(Net.WebRequest.Create(sURL), Net.HttpWebRequest)
                ' GetResponse throws for error status codes, DNS failures and timeouts, so
                ' reaching the next line means the server answered successfully.
                Dim WebResponseObject As System.Net.HttpWebResponse = CType(WebRequestObject.GetResponse(), System.Net.HttpWebResponse)
                sResponseText = WebResponseObject.StatusDescription.ToString
                bResults = True
                WebResponseObject.Close()
            Catch ex As Exception
                ' In a Catch block, VB's Err object carries the exception's message, which becomes
                ' the text shown to the user.
                sResponseText = Err.Description
                bResults = False
            End Try
        Else
            bResults = True
            sResponseText = "OK"
        End If
        r2.sStatus = sResponseText
        r2.bStatus = bResults
        Return r2
    End Function

    Public Function VerifyURL(ByVal sURL As String) As Boolean
        VerifyURL = False
        ' A URL starting with the literal "*://" accepts any scheme; anything else must be http or
        ' https.
        If Left(sURL, 4) <> "*://" Then
            VerifyURL = sURL Like "http://*.*.*/*" Or sURL Like "https://*.*.*/*"
        Else
            VerifyURL = sURL Like "*://*.*.*/*"
        End If
        ' A URL that passed the pattern is still rejected if it contains a backslash anywhere.
        If VerifyURL = True Then VerifyURL = (InStr(sURL, "\") = 0)
    End Function

    ''' <summary>
    ''' The return value is 0 on both paths; the result is shown only through frmMain's icon and
    ''' label.
    ''' </summary>
    Public Function SortWebErrors(ByVal wsWeb As WebSettingStatus) As Long
        Dim bAll As Boolean = (wsWeb.bHome = True And wsWeb.bTab = True And wsWeb.bNews = True)
        ' Without a network the page flags are ignored and a warning icon is shown instead.
        If My.Computer.Network.IsAvailable = True Then
            If bAll = True Then
                frmMain.pbStatus.Image = frmMain.picOK.Image
                frmMain.Label1.Text = "There are no errors in your current configuration."
                frmMain.Refresh()
            Else
                frmMain.pbStatus.Image = frmMain.picError.Image
                frmMain.Label1.Text = "There are errors in your current Basic Web Settings configuration."
                frmMain.Refresh()
            End If
            Return 0
        Else
            frmMain.pbStatus.Image = frmMain.picWarn.Image
            frmMain.Label1.Text = "Unable to verify configuration, no network connection found."
            frmMain.Refresh()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns True only when every check passed and the user accepted every security warning,
    ''' which bNoErrors records. On True the progress form closes; otherwise it stays open
    ''' with Button1 enabled.
    ''' </summary>
    Public Function VerifyAll() As Boolean
        Dim vForm As New frmVerifying
        vForm.StartPosition = FormStartPosition.CenterScreen
        vForm.Show(frmMain)
        vForm.Refresh()
        vForm.TB1.Text = "Testing URLs:" & vbCrLf
        vForm.TB1.Refresh()

        ' Base bar length; each optional page adds one step below, and each plus group adds four
        ' whether or not its slots are filled.
        vForm.PB1.Maximum = 15
        For i As Integer = 1 To 1000
            '***Purposly do nothing so we can see the Progressbar animate, and see the user what we are doing***
        Next
        ' VB's And does not short-circuit, so every URL is still tested and logged after an
        ' earlier failure; the flag only records that some check failed.
        Dim bNoErrors As Boolean = True

        bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlHome, vForm.TB1, vForm.PB1, "Home Page")
        bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlNewTab, vForm.TB1, vForm.PB1, "New Tab")
        ' Inc is given a property ByRef, so VB copies the incremented value back into Maximum.
        If MyConfig.btnNews.Visible = True Then Inc(vForm.PB1.Maximum) : bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlNews, vForm.TB1, vForm.PB1, "News Page")
        If MyConfig.btnMail.Visible = True Then Inc(vForm.PB1.Maximum) : bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlMail, vForm.TB1, vForm.PB1, "Mail Page")
        If MyConfig.btnMailPlus.Visible = True Then
            vForm.PB1.Maximum += 4
            ' Empty plus slots are skipped and do not advance the bar.
            If MyConfig.dnMailPlus1.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnMailPlus1.plusURL, vForm.TB1, vForm.PB1, "Mail Plus 1")
            If MyConfig.dnMailPlus2.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnMailPlus2.plusURL, vForm.TB1, vForm.PB1, "Mail Plus 2")
            If MyConfig.dnMailPlus3.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnMailPlus3.plusURL, vForm.TB1, vForm.PB1, "Mail Plus 3")
            If MyConfig.dnMailPlus4.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnMailPlus4.plusURL, vForm.TB1, vForm.PB1, "Mail Plus 4")
        End If
        If MyConfig.btnSearch.Visible = True Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlSearch, vForm.TB1, vForm.PB1, "Search Page")
        If MyConfig.btnSearchPlus.Visible = True Then
            vForm.PB1.Maximum += 4
            If MyConfig.dnSearchPlus1.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnSearchPlus1.plusURL, vForm.TB1, vForm.PB1, "Search Plus 1")
            If MyConfig.dnSearchPlus2.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnSearchPlus2.plusURL, vForm.TB1, vForm.PB1, "Search Plus 2")
            If MyConfig.dnSearchPlus3.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnSearchPlus3.plusURL, vForm.TB1, vForm.PB1, "Search Plus 3")
            If MyConfig.dnSearchPlus4.plusURL <> "" Then bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.dnSearchPlus4.plusURL, vForm.TB1, vForm.PB1, "Search Plus 4")
        End If
        If MyConfig.btnCustom1.Visible = True Then Inc(vForm.PB1.Maximum) : bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlCustom1, vForm.TB1, vForm.PB1, "Custom 1")
        If MyConfig.btnCustom2.Visible = True Then Inc(vForm.PB1.Maximum) : bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlCustom2, vForm.TB1, vForm.PB1, "Custom 2")
        If MyConfig.btnCustom3.Visible = True Then Inc(vForm.PB1.Maximum) : bNoErrors = bNoErrors And ShowVerifyResult(MyConfig.urlCustom3, vForm.TB1, vForm.PB1, "Custom 3")
        ' Each step below advances the bar once, separately from the one step per URL in
        ' ShowVerifyResult.
        Inc(vForm.PB1.Value)

        If My.Computer.FileSystem.DirectoryExists(MyRegistry.sConfigPath) = False Then
            vForm.TB1.Text &= "FATAL SYSTEM ERROR! Configuration path does not exist:" & vbCrLf & MyRegistry.sConfigPath & vbCrLf
            bNoErrors = False
        End If
        Inc(vForm.PB1.Value)

        If My.Computer.FileSystem.DirectoryExists(MyRegistry.sLogPath) = False Then
            vForm.TB1.Text &= "FATAL SYSTEM ERROR! Log file path does not exist:" & vbCrLf & MyRegistry.sLogPath & vbCrLf
            bNoErrors = False
        End If

        ' Starts as Yes so that, when a warning does not apply, the chain below continues as if
        ' the user had accepted.
        Dim DialogResult As MsgBoxResult = MsgBoxResult.Yes
        Inc(vForm.PB1.Value)
        If RFSFilesCount() = 0 Then
            vForm.TB1.Text &= "SECURITY WARNING: No File type restrictions." & vbCrLf
            DialogResult = MsgBox("You do not have any file type restrictions in place, this may put your system at risk from unwanted downloads." & vbCrLf & vbCrLf &
                                  "Do you want to continue with these settings?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Security Warning!")
        End If
        ' The prompts are chained: declining one sets the failure flag and skips the rest, so the
        ' user sees at most one refusal message.
        If DialogResult = MsgBoxResult.No Then
            vForm.TB1.Text &= "User stopped this save due to security warning." & vbCrLf
            bNoErrors = False
        Else
            Inc(vForm.PB1.Value)
            DialogResult = MsgBoxResult.Yes
            ' Compared with a built-in default literal; a match raises a warning prompt, not a
            ' hard error.
            If MyConfig.sUsername = "admin" Then
                vForm.TB1.Text &= "SECURITY WARNING:" & vbCrLf & "Administrator username has not been changed from the default." & vbCrLf
                DialogResult = MsgBox("The Administrator username has not been changed from the default setting this may allow some users unwanted access your system." & vbCrLf & vbCrLf &
                                  "Do you want to continue with these settings?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Security Warning!")
            End If
            If DialogResult = MsgBoxResult.No Then
                vForm.TB1.Text &= "User stopped this save due to security warning." & vbCrLf
                bNoErrors = False
            Else
                Inc(vForm.PB1.Value)
                DialogResult = MsgBoxResult.Yes
                If MyConfig.sPassword = "asecret" Then
                    vForm.TB1.Text &= "SECURITY WARNING:" & vbCrLf & "Administrator password has not been changed from the default." & vbCrLf
                    DialogResult = MsgBox("The Administrator password has not been changed from the default setting this may allow some users unwanted access your system." & vbCrLf & vbCrLf &
                                  "Do you want to continue with these settings?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Security Warning!")
                End If
                If DialogResult = MsgBoxResult.No Then
                    vForm.TB1.Text &= "User stopped this save due to security warning." & vbCrLf
                    bNoErrors = False
                Else

                End If
            End If
        End If


        ' Marker texts that ShowVerifyResult and the checks above write into the log; each
        ' occurrence is shown in red bold.
        Dim sSearchText() As String = New String() {"WEBSITE SECURITY ERROR!", "FILE TYPE SECURITY ERROR!", "SECURITY WARNING:", "FATAL SYSTEM ERROR!", "Test Failed."}

        Dim fon As New System.Drawing.Font(vForm.TB1.Font, FontStyle.Bold)
        Dim index As Integer = 0
        For x As Integer = LBound(sSearchText) To UBound(sSearchText)
            ' The selection is reset so that each marker's search starts from the top of the text.
            vForm.TB1.SelectionStart = 0
            vForm.TB1.SelectionLength = 0
            Do
                ' The match is selected (Mono's Find does not select it), so the next search starts
                ' just past it. The loop ends when no match remains.
                index = vForm.TB1.Find(sSearchText(x), vForm.TB1.SelectionStart + vForm.TB1.SelectionLength, RichTextBoxFinds.WholeWord)
                If index = -1 Then
                    Exit Do
                End If
                vForm.TB1.Select(index, sSearchText(x).Length)
                vForm.TB1.SelectionColor = Color.Red
                vForm.TB1.SelectionFont = fon
            Loop
        Next
        ' Only the first occurrence is restyled, and it relies on the selection that Find leaves
        ' on the match to apply black bold.
        index = vForm.TB1.Find("User stopped this save due to security warning.", 0, RichTextBoxFinds.WholeWord)
        If index <> -1 Then
            vForm.TB1.SelectionColor = Color.Black
            vForm.TB1.SelectionFont = fon
        End If

        fon = Nothing
        ' Clearing the selection stops the last highlighted match from staying selected, and
        ' filling the bar marks the run as finished.
        vForm.TB1.SelectionStart = 0
        vForm.TB1.SelectionLength = 0
        vForm.PB1.Value = vForm.PB1.Maximum

        If bNoErrors = True Then
            vForm.Close()
        Else
            vForm.Label1.Text = "Unable to save settings due to shown errors above."
            vForm.Button1.Enabled = True
        End If
        Return bNoErrors
    End Function


    ''' <summary>
    ''' Runs the checks from cheapest to costliest: website rules, then file-type rules, and only
    ''' then the network test, so a blocked URL makes no request. Example: sMsg "Home Page" prefixes
    ''' each log line with "Home Page : ". Returns False on the first failure.
    ''' </summary>
    Private Function ShowVerifyResult(ByVal sURL As String, ByRef MyTextBox As RichTextBox, ByRef myProgressbar As ProgressBar, Optional ByVal sMsg As String = "") As Boolean
        ' The bar advances before any check, so a failing URL still counts as one step.
        Inc(myProgressbar.Value)
        If sMsg <> "" Then sMsg &= " : "
        MyTextBox.Text &= sMsg & sURL & vbCrLf
        If AllowWebsite(sURL) = False Then
            MyTextBox.Text &= sMsg & "WEBSITE SECURITY ERROR!" & vbCrLf & "This website is not accessible on this system due to website restrictions." & vbCrLf
            Return False
        End If
        If AllowExtension(sURL) = False Then
            MyTextBox.Text &= sMsg & "FILE TYPE SECURITY ERROR!" & vbCrLf & "This web page is not accessible on this system due to file type restrictions." & vbCrLf
            Return False
        End If
        Dim r2 As WebResponse = TestURL(sURL)
        If r2.bStatus = True Then
            MyTextBox.Text &= sMsg & "Tested OK." & vbCrLf
        Else
            ' This "Test Failed." text is one of the markers VerifyAll highlights, followed by the
            ' error text that TestURL recorded.
            MyTextBox.Text &= sMsg & "Test Failed. " & vbCrLf & r2.sStatus & vbCrLf
        End If
        MyTextBox.Refresh()
        Return r2.bStatus
    End Function

    ''' <summary>
    ''' Increments in place and also returns the new value, so callers may use either; with a
    ''' property argument, VB writes the result back after the call.
    ''' </summary>
    Private Function Inc(ByRef nValue As Integer) As Integer
        nValue += 1
        Return (nValue)
    End Function
End Module
