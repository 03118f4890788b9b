' Stand-in for Internet Explorer's WebBrowser ActiveX control (AxSHDocVw.AxWebBrowser and the
' SHDocVw interop enums) that WebWnd hosts. It is no renderer: it fetches the page over HTTP(S),
' raises the control's events in their order on the UI thread, keeps a back/forward history and
' shows the page's text under a list of its links (a link with target _blank raises
' NewWindow3). The page takes the focus with nothing selected, and Down or Up scrolls it one line.
' Print writes the page text to standard error in place of a printer. Document is Nothing until
' the first page has loaded.

Public Enum OLECMDID
    OLECMDID_PRINT = 6
    OLECMDID_OPTICAL_ZOOM = 63
End Enum

Public Enum OLECMDF
    OLECMDF_ENABLED = 2
End Enum

Public Enum OLECMDEXECOPT
    OLECMDEXECOPT_DONTPROMPTUSER = 2
End Enum

Namespace Global.AxSHDocVw

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public uRL As Object
        Public cancel As Boolean
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
    End Class

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress As Integer
        Public progressMax As Integer
    End Class

    Public Class DWebBrowserEvents2_NavigateErrorEvent
        Public uRL As Object
        Public statusCode As Object
    End Class

    Public Class DWebBrowserEvents2_NewWindow3Event
        Public bstrUrl As String
        Public cancel As Boolean
    End Class

    Public Class DWebBrowserEvents2_WindowClosingEvent
        Public cancel As Boolean
    End Class

    Public Class DWebBrowserEvents2_SetSecureLockIconEvent
        Public secureLockIcon As Integer
    End Class

    ''' <summary>The late-bound document WebWnd reads: its title, body text and focus.</summary>
    Public Class HTMLDocument
        Public Title As String = ""
        Public body As HTMLBody

        Public Sub focus()
            body.focus()
        End Sub
    End Class

    Public Class HTMLBody
        Public innertext As String = ""
        Friend oView As PageView

        Public Sub focus()
            oView.Focus()
        End Sub
    End Class

    ''' <summary>The page's text. Unlike Mono's TextBox, a RichTextBox selects nothing when it gets the focus.</summary>
    Friend Class PageView
        Inherits RichTextBox

        ''' <summary>Down or Up scrolls one line, whatever the caret is doing: the caret goes to the line
        ''' that is then at the top (for Down from the end, so that the view comes up to it).</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
                Dim nLine As Integer = GetLineFromCharIndex(GetCharIndexFromPosition(New Point(1, 1))) + If(e.KeyCode = Keys.Down, 1, -1)
                If nLine >= 0 AndAlso GetFirstCharIndexFromLine(nLine) >= 0 Then
                    If e.KeyCode = Keys.Down Then [Select](TextLength, 0) : ScrollToCaret()
                    [Select](GetFirstCharIndexFromLine(nLine), 0)
                    ScrollToCaret()
                End If
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    Public Class AxWebBrowser
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
        Public Event NavigateError(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateErrorEvent)
        Public Event NewWindow3(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow3Event)
        Public Event WindowClosing(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowClosingEvent)
        Public Event SetSecureLockIcon(ByVal sender As Object, ByVal e As DWebBrowserEvents2_SetSecureLockIconEvent)
        Public Event DownloadBegin As EventHandler
        Public Event DownloadComplete As EventHandler

        Public Property OcxState As AxHost.State
        Public ReadOnly Property LocationURL As String = ""
        Public ReadOnly Property Document As HTMLDocument

        Private oView As New PageView With {.ReadOnly = True, .ScrollBars = RichTextBoxScrollBars.Vertical, .Dock = DockStyle.Fill}
        Private oLinks As New ListBox With {.Dock = DockStyle.Top, .Height = 80}
        Private oPopUps As New List(Of Boolean)
        Private oHistory As New List(Of String)
        Private nAt As Integer = -1
        Private oClient As WebClient

        Public Sub New()
            Controls.Add(oView)
            Controls.Add(oLinks)
            AddHandler oLinks.MouseClick, Sub(s, m) FollowLink(oLinks.IndexFromPoint(m.Location))
        End Sub

        ''' <summary>Mono leaves the page view out of place when its handle is made or its font changes.</summary>
        Protected Overrides Sub OnCreateControl()
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub Navigate2(ByVal URL As String)
            Go(URL, nAt + 1)
        End Sub

        Public Sub GoBack()
            Go(oHistory(nAt - 1), nAt - 1)
        End Sub

        Public Sub GoForward()
            Go(oHistory(nAt + 1), nAt + 1)
        End Sub

        Public Sub Refresh2()
            Go(oHistory(nAt), nAt)
        End Sub

        Public Sub [Stop]()
            If oClient IsNot Nothing Then oClient.CancelAsync()
            oClient = Nothing
        End Sub

        Public Function QueryStatusWB(ByVal cmdID As SHDocVw.OLECMDID) As SHDocVw.OLECMDF
            Return If(oHistory.Count > 0, SHDocVw.OLECMDF.OLECMDF_ENABLED, 0)
        End Function

        Public Sub ExecWB(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT, Optional ByVal pvaIn As Object = Nothing, Optional ByVal pvaOut As Object = Nothing)
            If cmdID = SHDocVw.OLECMDID.OLECMDID_PRINT Then Console.Error.WriteLine(Document.body.innertext)
            If cmdID = SHDocVw.OLECMDID.OLECMDID_OPTICAL_ZOOM Then oView.Font = New Font(Font.FontFamily, Font.Size * pvaIn / 100) : PerformLayout()
        End Sub

        ''' <summary>Navigates to sURL, which becomes history entry nEntry once it has loaded.</summary>
        Private Sub Go(ByVal sURL As String, ByVal nEntry As Integer)
            Dim e As New DWebBrowserEvents2_BeforeNavigate2Event With {.uRL = sURL}
            RaiseEvent BeforeNavigate2(Me, e)
            If e.cancel Then Return
            [Stop]()
            RaiseEvent DownloadBegin(Me, EventArgs.Empty)
            If sURL.ToLower = "about:blank" Then
                Loaded(sURL, nEntry, "")
                Return
            End If
            Dim oThis As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            oClient = oThis
            AddHandler oThis.DownloadProgressChanged,
                Sub(s, p) If oClient Is oThis Then RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent With {.progress = p.BytesReceived, .progressMax = p.TotalBytesToReceive})
            AddHandler oThis.DownloadStringCompleted,
                Sub(s, d)
                    ' A control that has been disposed raises nothing more.
                    If IsDisposed Then Return
                    If oClient IsNot oThis Then
                        RaiseEvent DownloadComplete(Me, EventArgs.Empty)
                    ElseIf d.Error IsNot Nothing Then
                        oClient = Nothing
                        Dim oResponse As HttpWebResponse = TryCast(CType(d.Error, WebException).Response, HttpWebResponse)
                        RaiseEvent NavigateError(Me, New DWebBrowserEvents2_NavigateErrorEvent With {.uRL = sURL, .statusCode = If(oResponse Is Nothing, CInt(CType(d.Error, WebException).Status), CInt(oResponse.StatusCode))})
                        oView.Text = d.Error.Message
                        RaiseEvent DownloadComplete(Me, EventArgs.Empty)
                    Else
                        oClient = Nothing
                        Loaded(sURL, nEntry, d.Result)
                    End If
                End Sub
            oThis.DownloadStringAsync(New Uri(sURL))
        End Sub

        ''' <summary>A click on a listed link goes there, asking NewWindow3 first for a pop-up.</summary>
        Private Sub FollowLink(ByVal nLink As Integer)
            If nLink < 0 Then Return
            Dim e As New DWebBrowserEvents2_NewWindow3Event With {.bstrUrl = oLinks.Items(nLink)}
            If oPopUps(nLink) Then RaiseEvent NewWindow3(Me, e)
            If Not e.cancel Then Navigate2(e.bstrUrl)
        End Sub

        Private Sub Loaded(ByVal sURL As String, ByVal nEntry As Integer, ByVal sPage As String)
            If nEntry = oHistory.Count Then oHistory.Add(sURL)
            oHistory(nEntry) = sURL
            If nEntry > nAt Then oHistory.RemoveRange(nEntry + 1, oHistory.Count - nEntry - 1)
            nAt = nEntry
            _LocationURL = sURL
            If _Document Is Nothing Then _Document = New HTMLDocument With {.body = New HTMLBody With {.oView = oView}}
            Document.Title = System.Net.WebUtility.HtmlDecode(Regex.Match(sPage, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value).Trim
            sPage = Regex.Replace(sPage, "<(head|script|style)\b.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            sPage = Regex.Replace(sPage, "</?(br|p|div|h\d|li|tr)\b[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
            Document.body.innertext = System.Net.WebUtility.HtmlDecode(Regex.Replace(sPage, "<[^>]*>", "")).Trim
            oView.Text = Document.body.innertext
            oLinks.Items.Clear()
            oPopUps.Clear()
            For Each oLink As Match In Regex.Matches(sPage, "<a\b[^>]*?href\s*=\s*[""']?([^""'\s>]+)[^>]*>", RegexOptions.IgnoreCase)
                oLinks.Items.Add(New Uri(New Uri(sURL), System.Net.WebUtility.HtmlDecode(oLink.Groups(1).Value)).AbsoluteUri)
                oPopUps.Add(Regex.IsMatch(oLink.Value, "target\s*=\s*[""']?_blank", RegexOptions.IgnoreCase))
            Next
            RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event)
            RaiseEvent SetSecureLockIcon(Me, New DWebBrowserEvents2_SetSecureLockIconEvent With {.secureLockIcon = If(sURL.ToLower.StartsWith("https:"), 6, 0)})
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent)
            RaiseEvent DownloadComplete(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
