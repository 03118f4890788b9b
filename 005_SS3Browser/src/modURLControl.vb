''' <summary>
''' Filters browser navigation against three lists read from text files, and runs the browser's
''' "action:" commands. The lists hold blocked file extensions, a whitelist of site patterns and a
''' blacklist of site patterns. Each Load function fills its module-level collection and sets a
''' loaded flag. The Allow functions treat an unloaded or empty list as no restriction, so they
''' permit everything until loading succeeds. URLs and entries are lowercased and compared with the
''' Like operator, so each entry is a wildcard pattern that must match the whole URL.
''' </summary>
Module modURLControl

    Private colExtensions As New Collection

    Private mvbExtLoaded As Boolean = False

    Private colWebsites As New Collection

    Private mvbWebLoaded As Boolean = False

    Private colBlacklist As New Collection

    Private mvbBlackLoaded As Boolean = False

    Public Function LoadExtensions(ByVal sFile As String) As Boolean
        Dim svData As String = ""

        ' Clearing before the existence test means a missing file leaves no extensions, so every
        ' extension is then allowed, and the function returns False.
        colExtensions.Clear()

        If My.Computer.FileSystem.FileExists(sFile) = False Then Return False

        With My.Computer.FileSystem.OpenTextFileReader(sFile)

            Do Until .EndOfStream = True

                svData = .ReadLine

                If svData <> "" Then
                    ' Removing every dot and asterisk lets "*.pdf", ".pdf" and "pdf" all be stored
                    ' as "pdf".
                    svData = Replace(svData, ".", "")
                    svData = Replace(svData, "*", "")
                    colExtensions.Add(svData)
                End If

            Loop

            .Close()

        End With

        mvbExtLoaded = True

        Return True

    End Function


    Public Function AllowExtension(ByVal sURL As String) As Boolean
        Dim nCnt As Integer = 0
        Dim sCompare As String = ""
        Dim vbAllow As Boolean = True


        If colExtensions.Count = 0 Or mvbExtLoaded = False Then Return True

        With colExtensions

            For nCnt = 1 To .Count

                sCompare = "*." & .Item(nCnt).ToString

                ' A Like pattern, so the extension must end the URL or come before its query or
                ' fragment: "a/file.pdf" and "a/file.pdf?x=1" are both blocked.
                If sURL.ToLower Like sCompare.ToLower Or sURL.ToLower Like sCompare.ToLower & "[?#]*" Then
                    vbAllow = False
                    Exit For

                End If

            Next

            Return vbAllow

        End With

    End Function

    Public Function LoadWebsites(ByVal sFile As String) As Boolean
        Dim svData As String = ""
        Dim sLower As String

        colWebsites.Clear()

        If My.Computer.FileSystem.FileExists(sFile) = False Then Return False

        With My.Computer.FileSystem.OpenTextFileReader(sFile)

            Do Until .EndOfStream = True

                svData = .ReadLine

                If svData <> "" Then
                    sLower = svData.ToLower
                    sLower = Replace(sLower, "https", "")
                    sLower = Replace(sLower, "http", "")
                    sLower = Replace(sLower, ":", "")
                    sLower = Replace(sLower, "/", "")
                    sLower = Replace(sLower, ".", "")
                    sLower = Replace(sLower, "*", "")
                    If sLower.Length > 1 Then colWebsites.Add(svData)
                End If

            Loop

            .Close()

        End With


        ' Blank pages and javascript: URLs are added once any whitelist is in force, so they are
        ' not blocked by a whitelist that does not list them.
        If colWebsites.Count > 0 Then
            colWebsites.Add("about:blank")
            colWebsites.Add("javascript*")
        End If

        mvbWebLoaded = True

        Return True

    End Function

    Public Function LoadBlacklist(ByVal sFile As String) As Boolean
        Dim svData As String = ""
        Dim sLower As String

        colBlacklist.Clear()

        If My.Computer.FileSystem.FileExists(sFile) = False Then Return False

        With My.Computer.FileSystem.OpenTextFileReader(sFile)

            Do Until .EndOfStream = True

                svData = .ReadLine

                If svData <> "" Then
                    sLower = svData.ToLower
                    sLower = Replace(sLower, "https", "")
                    sLower = Replace(sLower, "http", "")
                    sLower = Replace(sLower, ":", "")
                    sLower = Replace(sLower, "/", "")
                    sLower = Replace(sLower, ".", "")
                    sLower = Replace(sLower, "*", "")

                    ' A line is kept only if something besides scheme words and punctuation
                    ' remains, as in LoadWebsites.
                    If sLower.Length > 1 Then colBlacklist.Add(svData)
                End If

            Loop

            .Close()

        End With

        mvbBlackLoaded = True

        Return True

    End Function

    Public Function AllowWebsite(ByVal sURL As String) As Boolean
        Dim nCnt As Integer = 0
        Dim sCompare As String = ""
        Dim vbAllow As Boolean = False

        'white list

        If colWebsites.Count = 0 Or mvbWebLoaded = False Then
            'load all
            vbAllow = True
        Else

            sCompare = ""

            With colWebsites

                For nCnt = 1 To .Count

                    sCompare = .Item(nCnt).ToString

                    If sURL.ToLower Like sCompare.ToLower Then
                        vbAllow = True
                        Exit For

                    End If

                Next

            End With

        End If

        'black list

        If colBlacklist.Count = 0 Or mvbBlackLoaded = False Then
            Return vbAllow
        Else

            sCompare = ""

            With colBlacklist

                For nCnt = 1 To .Count

                    sCompare = .Item(nCnt).ToString

                    If sURL.ToLower Like sCompare.ToLower Then

                        vbAllow = False
                        Exit For

                    End If

                Next

            End With

            Return vbAllow

        End If

    End Function

    Public Function ProcessActionCommand(ByVal sAction As String) As Boolean
        Dim lngRet As Long = 0
        Dim blnOK As Boolean = True
        Dim frm As frmAdmin


        ' Lowercasing and removing "action:" anywhere in the string reduce "Action:Print" to
        ' "print" before the cases are compared.
        sAction = sAction.ToLower
        sAction = Replace(sAction, "action:", "")

        Select Case sAction

            Case "quit"
                ' The value is reset before the dialog so that closing it without a choice means
                ' no action; the value read back afterwards picks the close mode.
                nAdminMethod = CloseMode.cmNothing 'default

                frm = New frmAdmin
                frm.ShowDialog(frmBrowser)
                frm.Dispose()

                Select Case nAdminMethod
                    ' Choosing nothing exits without assigning a result, so the function returns
                    ' False, the Boolean default; every other path returns True.
                    Case CloseMode.cmNothing

                        'no action
                        Exit Function

                    Case CloseMode.cmCallSupport
                        lngRet = CallSupport()
                    Case Else

                        Call CloseBrowser(nAdminMethod, False)

                End Select

            ' "quit=" followed by sAUN, a plus sign and sAPW ends the browser without showing the
            ' dialog.
            Case "quit=" & sAUN & "+" & sAPW

                Call CloseBrowser(CloseMode.cmEnd, False)

            Case "shutdown=" & sAUN & "+" & sAPW

                Call CloseBrowser(CloseMode.cmPowerOff, False)

            Case "callsupport"
                lngRet = CallSupport()

            Case "print"
                lngRet = PrintPage()
                If lngRet <> 0 Then Call ShowMessage("failed to print your page.", MsgType.mtPrintError, "Printing Error")

            ' Unrecognized actions are ignored and still return True.
            Case Else

        End Select

        Return True

    End Function


End Module
