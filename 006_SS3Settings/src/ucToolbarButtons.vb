''' <summary>
''' A user control that holds one editor per toolbar button (bsBack through bsCustom3). When the
''' control is validated, it copies each editor's auto-size flag, visibility, caption and image onto
''' the matching button in MyConfig. Nothing is written while the user edits; MyConfig changes only
''' when the Validating event fires, for example when focus leaves this control. Button1 only
''' scrolls the panel so that Label1 comes into view. Editors and MyConfig buttons are paired by
''' hand, one four-line block per button, so the two sets must be kept in step.
''' </summary>
Public Class ucToolbarButtons

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ScrollControlIntoView moves the scroll position only when this control has
        ' auto-scrolling enabled and Label1 is one of its child controls; otherwise the click has
        ' no visible effect.
        Me.ScrollControlIntoView(Label1)
    End Sub

    Private Sub ucToolbarButtons_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        ' e.Cancel is never set, so validation always succeeds and focus is free to move on. The
        ' copy runs every time the event fires and overwrites whatever MyConfig held with the
        ' editors' current values. Inside the With block a leading dot refers to this control, so
        ' .bsBack is an editor on this panel, while MyConfig is reached by name.
        With Me
            'toolbar buttons
            MyConfig.btnBack.AutoSize = .bsBack.ButtonAutoSize
            MyConfig.btnBack.Visible = .bsBack.ButtonVisible
            MyConfig.btnBack.Text = .bsBack.ButtonText
            MyConfig.btnBack.Image = .bsBack.ButtonImage
            MyConfig.btnForward.AutoSize = .bsForward.ButtonAutoSize
            MyConfig.btnForward.Visible = .bsForward.ButtonVisible
            MyConfig.btnForward.Text = .bsForward.ButtonText
            MyConfig.btnForward.Image = .bsForward.ButtonImage
            MyConfig.btnStop.AutoSize = .bsStop.ButtonAutoSize
            MyConfig.btnStop.Visible = .bsStop.ButtonVisible
            MyConfig.btnStop.Text = .bsStop.ButtonText
            MyConfig.btnStop.Image = .bsStop.ButtonImage
            MyConfig.btnRefresh.AutoSize = .bsRefresh.ButtonAutoSize
            MyConfig.btnRefresh.Visible = .bsRefresh.ButtonVisible
            MyConfig.btnRefresh.Text = .bsRefresh.ButtonText
            MyConfig.btnRefresh.Image = .bsRefresh.ButtonImage
            MyConfig.btnHome.AutoSize = .bsHome.ButtonAutoSize
            MyConfig.btnHome.Visible = .bsHome.ButtonVisible
            MyConfig.btnHome.Text = .bsHome.ButtonText
            MyConfig.btnHome.Image = .bsHome.ButtonImage
            MyConfig.btnPrint.AutoSize = .bsPrint.ButtonAutoSize
            MyConfig.btnPrint.Visible = .bsPrint.ButtonVisible
            MyConfig.btnPrint.Text = .bsPrint.ButtonText
            MyConfig.btnPrint.Image = .bsPrint.ButtonImage
            MyConfig.btnSearch.AutoSize = .bsSearch.ButtonAutoSize
            MyConfig.btnSearch.Visible = .bsSearch.ButtonVisible
            MyConfig.btnSearch.Text = .bsSearch.ButtonText
            MyConfig.btnSearch.Image = .bsSearch.ButtonImage
            MyConfig.btnSearchPlus.AutoSize = .bsSearchPlus.ButtonAutoSize
            MyConfig.btnSearchPlus.Visible = .bsSearchPlus.ButtonVisible
            MyConfig.btnSearchPlus.Text = .bsSearchPlus.ButtonText
            MyConfig.btnSearchPlus.Image = .bsSearchPlus.ButtonImage
            MyConfig.btnNews.AutoSize = .bsNews.ButtonAutoSize
            MyConfig.btnNews.Visible = .bsNews.ButtonVisible
            MyConfig.btnNews.Text = .bsNews.ButtonText
            MyConfig.btnNews.Image = .bsNews.ButtonImage
            MyConfig.btnMail.AutoSize = .bsMail.ButtonAutoSize
            MyConfig.btnMail.Visible = .bsMail.ButtonVisible
            MyConfig.btnMail.Text = .bsMail.ButtonText
            MyConfig.btnMail.Image = .bsMail.ButtonImage
            MyConfig.btnMailPlus.AutoSize = .bsMailPlus.ButtonAutoSize
            MyConfig.btnMailPlus.Visible = .bsMailPlus.ButtonVisible
            MyConfig.btnMailPlus.Text = .bsMailPlus.ButtonText
            MyConfig.btnMailPlus.Image = .bsMailPlus.ButtonImage
            MyConfig.btnNewTab.AutoSize = .bsNewTab.ButtonAutoSize
            MyConfig.btnNewTab.Visible = .bsNewTab.ButtonVisible
            MyConfig.btnNewTab.Text = .bsNewTab.ButtonText
            MyConfig.btnNewTab.Image = .bsNewTab.ButtonImage
            MyConfig.btnDown.AutoSize = .bsDown.ButtonAutoSize
            MyConfig.btnDown.Visible = .bsDown.ButtonVisible
            MyConfig.btnDown.Text = .bsDown.ButtonText
            MyConfig.btnDown.Image = .bsDown.ButtonImage
            MyConfig.btnUp.AutoSize = .bsUp.ButtonAutoSize
            MyConfig.btnUp.Visible = .bsUp.ButtonVisible
            MyConfig.btnUp.Text = .bsUp.ButtonText
            MyConfig.btnUp.Image = .bsUp.ButtonImage
            ' VB names are case-insensitive, so the differing capitals between bsZoomOut and
            ' btnZoomOUT do not matter; each editor is still paired with its button by explicit
            ' name, and the same holds for the zoom-in and zoom-reset pairs below.
            MyConfig.btnZoomOUT.AutoSize = .bsZoomOut.ButtonAutoSize
            MyConfig.btnZoomOUT.Visible = .bsZoomOut.ButtonVisible
            MyConfig.btnZoomOUT.Text = .bsZoomOut.ButtonText
            MyConfig.btnZoomOUT.Image = .bsZoomOut.ButtonImage
            MyConfig.btnZoomIN.AutoSize = .bsZoomIn.ButtonAutoSize
            MyConfig.btnZoomIN.Visible = .bsZoomIn.ButtonVisible
            MyConfig.btnZoomIN.Text = .bsZoomIn.ButtonText
            MyConfig.btnZoomIN.Image = .bsZoomIn.ButtonImage
            MyConfig.btnZoomRST.AutoSize = .bsZoomRst.ButtonAutoSize
            MyConfig.btnZoomRST.Visible = .bsZoomRst.ButtonVisible
            MyConfig.btnZoomRST.Text = .bsZoomRst.ButtonText
            MyConfig.btnZoomRST.Image = .bsZoomRst.ButtonImage
            MyConfig.btnLogOff.AutoSize = .bsLogOff.ButtonAutoSize
            MyConfig.btnLogOff.Visible = .bsLogOff.ButtonVisible
            MyConfig.btnLogOff.Text = .bsLogOff.ButtonText
            MyConfig.btnLogOff.Image = .bsLogOff.ButtonImage
            ' The three custom buttons follow the same pattern as the fixed ones. Their captions,
            ' images, sizing and visibility come entirely from the editors, with no defaults
            ' applied here, so an empty caption or missing image in an editor passes straight
            ' through to the button.
            MyConfig.btnCustom1.AutoSize = .bsCustom1.ButtonAutoSize
            MyConfig.btnCustom1.Visible = .bsCustom1.ButtonVisible
            MyConfig.btnCustom1.Text = .bsCustom1.ButtonText
            MyConfig.btnCustom1.Image = .bsCustom1.ButtonImage
            MyConfig.btnCustom2.AutoSize = .bsCustom2.ButtonAutoSize
            MyConfig.btnCustom2.Visible = .bsCustom2.ButtonVisible
            MyConfig.btnCustom2.Text = .bsCustom2.ButtonText
            MyConfig.btnCustom2.Image = .bsCustom2.ButtonImage
            MyConfig.btnCustom3.AutoSize = .bsCustom3.ButtonAutoSize
            MyConfig.btnCustom3.Visible = .bsCustom3.ButtonVisible
            MyConfig.btnCustom3.Text = .bsCustom3.ButtonText
            MyConfig.btnCustom3.Image = .bsCustom3.ButtonImage
        End With
    End Sub

    Private Sub ucToolbarButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
