''' <summary>
''' A tab header control that shows a page caption, a secure icon and a close icon, and is tied by
''' its TabNumber to the WebWnd held at that index in Webs. Setting TabFocus either raises the
''' header and shows its WebWnd, or lowers the header and hides the WebWnd. When a tab gains focus
''' it also pushes that page's URL and back/forward state into the shared navigation controls and
''' records itself in nCurTab. The Nav functions look up the same WebWnd on every call and return
''' its result, so TabNumber must match the page before any of them runs. Clicks on the header call
''' FocusTab or CloseTab with the tab's number, and the mouse handlers swap the header and
''' close-icon images.
''' </summary>
Public Class WebTab

    ''' <summary>
    ''' The stored tab position, kept apart from Me.Top because an unfocused tab is drawn 2 pixels
    ''' below TabTop.
    ''' </summary>
    Private mvlTabLeft As Long = 0
    Private mvlTabTop As Long = 0
    Private mvbFocus As Boolean = False
    ''' <summary>
    ''' This is the index into Webs that every focus and navigation member uses, and the number
    ''' passed to FocusTab and CloseTab.
    ''' </summary>
    Private mvnTabNumber As Integer = 1

    Public Property TabNumber() As Integer
        Get
            TabNumber = mvnTabNumber
        End Get
        Set(ByVal value As Integer)
            mvnTabNumber = value
        End Set
    End Property

    Public Property TabSecure() As Boolean
        Get
            TabSecure = SecureIcon.Visible
        End Get
        Set(ByVal value As Boolean)
            SecureIcon.Visible = value
        End Set
    End Property

    Public Property TabCaption() As String
        Get
            TabCaption = Label1.Text
        End Get
        Set(ByVal value As String)
            Dim sCap As String
            sCap = value
            ' A caption longer than 23 characters becomes its first 20 characters plus "...". For
            ' example, a 30-character title becomes 23 characters, while a title of exactly 23
            ' characters is kept whole.
            If sCap.Length > 23 Then
                sCap = Strings.Left(value, 20) + "..."
            End If
            Label1.Text = sCap
        End Set
    End Property

    Public Property TabFocus() As Boolean
        Get
            TabFocus = mvbFocus
        End Get
        Set(ByVal value As Boolean)
            mvbFocus = value

            ' A focused tab is 24 high at TabTop, and an unfocused one is 22 high at TabTop+2.
            ' Both therefore end at TabTop+24, so the focused tab only grows upward.
            If (value = True) Then
                Me.Top = mvlTabTop
                Me.Height = 24
                With CType(Webs(mvnTabNumber), WebWnd)
                    .TabFocus = True
                    ' The shared URL box and back/forward buttons are set from this page before it
                    ' is shown, so they describe the newly focused tab.
                    SetNavComboText(.TabURL)
                    SetNavigateButtons(.WebBack, .WebForward)
                    .Visible = True
                End With
                ' Records this tab as the current one in the shared nCurTab.
                nCurTab = mvnTabNumber
            Else
                Me.Top = mvlTabTop + 2
                Me.Height = 22
                ' The page is hidden before its focus flag is cleared, which is the reverse of the
                ' order used when gaining focus.
                With CType(Webs(mvnTabNumber), WebWnd)
                    .Visible = False
                    .TabFocus = False
                End With
            End If
            ' Repaints the header background to match the new focus state.
            MouseOut()
        End Set
    End Property

    Public Property TabTop() As Long
        Get
            TabTop = mvlTabTop
        End Get
        Set(ByVal value As Long)
            mvlTabTop = value
            Me.Top = mvlTabTop
        End Set
    End Property

    Public Property TabLeft() As Long
        Get
            TabLeft = mvlTabLeft
        End Get
        Set(ByVal value As Long)
            mvlTabLeft = value
            Me.Left = mvlTabLeft
        End Set
    End Property

    ''' <summary>
    ''' Passes the URL to this tab's WebWnd and returns whatever its Navigate returns. The Nav
    ''' functions below follow the same pattern.
    ''' </summary>
    Public Function Navigate(ByVal sURL As String) As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            Navigate = .Navigate(sURL)
        End With
    End Function

    Public Function NavBack() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavBack = .NavBack
        End With
    End Function

    Public Function NavForward() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavForward = .NavForward
        End With
    End Function

    Public Function NavStop() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavStop = .NavStop
        End With
    End Function

    Public Function NavRefresh() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavRefresh = .NavRefresh
        End With
    End Function

    Public Function NavScrollDown() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavScrollDown = .WebScrollDown
        End With
    End Function

    Public Function NavScrollUp() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavScrollUp = .WebScrollUp
        End With
    End Function
    Public Function NavSmoothScrollUp() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            ' Smooth scrolling uses a single WebWnd method with a direction taken from its
            ' SmoothScroll enum. The four functions here differ only in that value.
            NavSmoothScrollUp = .WebSmoothScroll(WebWnd.SmoothScroll.SS_Up)
        End With
    End Function

    Public Function NavSmoothScrollDown() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavSmoothScrollDown = .WebSmoothScroll(WebWnd.SmoothScroll.SS_Down)
        End With
    End Function

    Public Function NavSmoothScrollLeft() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavSmoothScrollLeft = .WebSmoothScroll(WebWnd.SmoothScroll.SS_Left)
        End With
    End Function

    Public Function NavSmoothScrollRight() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavSmoothScrollRight = .WebSmoothScroll(WebWnd.SmoothScroll.SS_Right)
        End With
    End Function

    Public Function NavZoomIN() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavZoomIN = .WebZoomIn
        End With
    End Function

    Public Function NavZoomOUT() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavZoomOUT = .WebZoomOut
        End With
    End Function

    Public Function NavZoomRST() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavZoomRST = .WebZoomRst
        End With
    End Function

    ''' <summary>
    ''' Unlike the other Nav functions, this returns the page text as a String rather than a Long.
    ''' </summary>
    Public Function NavGetInnerText() As String
        With CType(Webs(mvnTabNumber), WebWnd)
            NavGetInnerText = .WebGetInnerText
        End With
    End Function

    Public Function NavPrint() As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavPrint = .PrintWebPage
        End With
    End Function

    Public Function NavSendKey(ByVal sKey As String) As Long
        With CType(Webs(mvnTabNumber), WebWnd)
            NavSendKey = .WebSendKey(sKey)
        End With
    End Function

    Private Sub MouseOver()
    End Sub

    ''' <summary>
    ''' The background depends only on mvbFocus, so leaving the header restores the focused or idle
    ''' look that fits the tab's current state.
    ''' </summary>
    Private Sub MouseOut()
        If mvbFocus Then
            Panel2.BackgroundImage = HiLightFocus.Image
        Else
            Panel2.BackgroundImage = LiLight.Image
        End If
    End Sub

    Private Sub WebTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The starting size of 150 by 22 matches the unfocused height used by TabFocus.
        Me.Width = 150
        Me.Height = 22
    End Sub

    ''' <summary>
    ''' One handler serves the panel, label and secure icon. Clicking a tab that is already focused
    ''' does nothing, so FocusTab runs only when focus changes.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.Click, Label1.Click, SecureIcon.Click
        If Not mvbFocus Then
            FocusTab(mvnTabNumber)
        End If
    End Sub

    Private Sub Label1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter, Label1.MouseEnter, SecureIcon.MouseEnter
        MouseOver()
    End Sub

    Private Sub Label1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.MouseLeave, Label1.MouseLeave, SecureIcon.MouseLeave
        MouseOut()
    End Sub

    Private Sub CloseIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseIcon.Click
        ' The tab asks CloseTab to close it by its own number rather than removing itself.
        CloseTab(mvnTabNumber)
    End Sub

    Private Sub CloseIcon_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseIcon.MouseEnter
        MouseOver()
        ' Hovering swaps in the CloseOver image, and MouseLeave below restores CloseOut.
        CloseIcon.Image = CloseOver.Image
    End Sub

    Private Sub CloseIcon_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseIcon.MouseLeave
        CloseIcon.Image = CloseOut.Image
    End Sub

End Class
