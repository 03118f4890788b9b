''' <summary>
''' Shows one of three settings pages (basic GUI, toolbar buttons, accessibility) at a time, using
''' z-order to pick which page is on top. PopulateButtons moves values from the shared MyConfig
''' settings into every toolbar-button editor on the toolbar page and gives each editor a built-in
''' default image from the button resources. ValidateButtonSettings runs validation over the child
''' controls so that edits made in the editors flow back into MyConfig. Calling PopulateButtons
''' first and ValidateButtonSettings afterward moves each button's text, image, visibility and
''' auto-size from MyConfig into the editors and back into the same entries.
''' </summary>
Public Class ucUserInterface

    ''' <summary>
    ''' Page switching uses z-order only: BringToFront draws the chosen page above its siblings,
    ''' while the pages behind it stay loaded and keep any unsaved edits.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        UcBasicGUI1.BringToFront()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        UcToolbarButtons1.BringToFront()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        UcAccessibility1.BringToFront()
    End Sub

    ''' <summary>
    ''' Fills every toolbar-button editor from MyConfig. For each button, the resource image becomes
    ''' DefaultImage, and then the configured text, image, visibility and auto-size are set. Running
    ''' it again overwrites any unsaved edits in the editors with what MyConfig currently holds.
    ''' </summary>
    Public Function PopulateButtons() As Long
        With UcToolbarButtons1
            '####### BASIC TOOLBAR BUTTONS ##############
            .bsBack.DefaultImage.Image = My.Resources.ButtonResource.back01
            .bsBack.ButtonText = MyConfig.btnBack.Text
            .bsBack.ButtonImage = MyConfig.btnBack.Image
            .bsBack.ButtonVisible = MyConfig.btnBack.Visible
            .bsBack.ButtonAutoSize = MyConfig.btnBack.AutoSize

            .bsForward.DefaultImage.Image = My.Resources.ButtonResource.forward01
            .bsForward.ButtonText = MyConfig.btnForward.Text
            .bsForward.ButtonImage = MyConfig.btnForward.Image
            .bsForward.ButtonVisible = MyConfig.btnForward.Visible
            .bsForward.ButtonAutoSize = MyConfig.btnForward.AutoSize

            .bsStop.DefaultImage.Image = My.Resources.ButtonResource.stop01
            .bsStop.ButtonText = MyConfig.btnStop.Text
            .bsStop.ButtonImage = MyConfig.btnStop.Image
            .bsStop.ButtonVisible = MyConfig.btnStop.Visible
            .bsStop.ButtonAutoSize = MyConfig.btnStop.AutoSize

            .bsRefresh.DefaultImage.Image = My.Resources.ButtonResource.refresh01
            .bsRefresh.ButtonText = MyConfig.btnRefresh.Text
            .bsRefresh.ButtonImage = MyConfig.btnRefresh.Image
            .bsRefresh.ButtonVisible = MyConfig.btnRefresh.Visible
            .bsRefresh.ButtonAutoSize = MyConfig.btnRefresh.AutoSize

            .bsHome.DefaultImage.Image = My.Resources.ButtonResource.home01
            .bsHome.ButtonText = MyConfig.btnHome.Text
            .bsHome.ButtonImage = MyConfig.btnHome.Image
            .bsHome.ButtonVisible = MyConfig.btnHome.Visible
            .bsHome.ButtonAutoSize = MyConfig.btnHome.AutoSize

            .bsPrint.DefaultImage.Image = My.Resources.ButtonResource.print01
            .bsPrint.ButtonText = MyConfig.btnPrint.Text
            .bsPrint.ButtonImage = MyConfig.btnPrint.Image
            .bsPrint.ButtonVisible = MyConfig.btnPrint.Visible
            .bsPrint.ButtonAutoSize = MyConfig.btnPrint.AutoSize

            .bsSearch.DefaultImage.Image = My.Resources.ButtonResource.search01
            .bsSearch.ButtonText = MyConfig.btnSearch.Text
            .bsSearch.ButtonImage = MyConfig.btnSearch.Image
            .bsSearch.ButtonVisible = MyConfig.btnSearch.Visible
            .bsSearch.ButtonAutoSize = MyConfig.btnSearch.AutoSize
            ' For Search, SearchPlus, Mail and MailPlus, the editor's Enabled state follows the
            ' configured Visible flag. For example, btnSearch.Visible = False leaves the bsSearch
            ' editor disabled. No other editor has Enabled set here.
            .bsSearch.Enabled = MyConfig.btnSearch.Visible

            .bsSearchPlus.DefaultImage.Image = My.Resources.ButtonResource.searchplus01
            .bsSearchPlus.ButtonText = MyConfig.btnSearchPlus.Text
            .bsSearchPlus.ButtonImage = MyConfig.btnSearchPlus.Image
            .bsSearchPlus.ButtonVisible = MyConfig.btnSearchPlus.Visible
            .bsSearchPlus.ButtonAutoSize = MyConfig.btnSearchPlus.AutoSize
            .bsSearchPlus.Enabled = MyConfig.btnSearchPlus.Visible

            .bsNews.DefaultImage.Image = My.Resources.ButtonResource.news01
            .bsNews.ButtonText = MyConfig.btnNews.Text
            .bsNews.ButtonImage = MyConfig.btnNews.Image
            .bsNews.ButtonVisible = MyConfig.btnNews.Visible
            .bsNews.ButtonAutoSize = MyConfig.btnNews.AutoSize
            .bsMail.DefaultImage.Image = My.Resources.ButtonResource.mail01
            .bsMail.ButtonText = MyConfig.btnMail.Text
            .bsMail.ButtonImage = MyConfig.btnMail.Image
            .bsMail.ButtonVisible = MyConfig.btnMail.Visible
            .bsMail.ButtonAutoSize = MyConfig.btnMail.AutoSize
            .bsMail.Enabled = MyConfig.btnMail.Visible

            .bsMailPlus.DefaultImage.Image = My.Resources.ButtonResource.mailplus01
            .bsMailPlus.ButtonText = MyConfig.btnMailPlus.Text
            .bsMailPlus.ButtonImage = MyConfig.btnMailPlus.Image
            .bsMailPlus.ButtonVisible = MyConfig.btnMailPlus.Visible
            .bsMailPlus.ButtonAutoSize = MyConfig.btnMailPlus.AutoSize
            .bsMailPlus.Enabled = MyConfig.btnMailPlus.Visible

            .bsNewTab.DefaultImage.Image = My.Resources.ButtonResource.newtab01
            .bsNewTab.ButtonText = MyConfig.btnNewTab.Text
            .bsNewTab.ButtonImage = MyConfig.btnNewTab.Image
            .bsNewTab.ButtonVisible = MyConfig.btnNewTab.Visible
            .bsNewTab.ButtonAutoSize = MyConfig.btnNewTab.AutoSize


            '############### ADVANCED TOOLBAR BUTTONS ############
            .bsDown.DefaultImage.Image = My.Resources.ButtonResource.scrolldown01
            ' The advanced buttons follow the same pattern. The zoom entries use resource and
            ' MyConfig names with upper-case suffixes (ZoomOUT, ZoomIN, ZoomRST), while the editor
            ' names use mixed case, so a rename has to be made on both sides.
            .bsDown.ButtonText = MyConfig.btnDown.Text
            .bsDown.ButtonImage = MyConfig.btnDown.Image
            .bsDown.ButtonVisible = MyConfig.btnDown.Visible
            .bsDown.ButtonAutoSize = MyConfig.btnDown.AutoSize

            .bsUp.DefaultImage.Image = My.Resources.ButtonResource.scrollup01
            .bsUp.ButtonText = MyConfig.btnUp.Text
            .bsUp.ButtonImage = MyConfig.btnUp.Image
            .bsUp.ButtonVisible = MyConfig.btnUp.Visible
            .bsUp.ButtonAutoSize = MyConfig.btnUp.AutoSize

            .bsZoomOut.DefaultImage.Image = My.Resources.ButtonResource.ZoomOUT
            .bsZoomOut.ButtonText = MyConfig.btnZoomOUT.Text
            .bsZoomOut.ButtonImage = MyConfig.btnZoomOUT.Image
            .bsZoomOut.ButtonVisible = MyConfig.btnZoomOUT.Visible
            .bsZoomOut.ButtonAutoSize = MyConfig.btnZoomOUT.AutoSize

            .bsZoomIn.DefaultImage.Image = My.Resources.ButtonResource.ZoomIN
            .bsZoomIn.ButtonText = MyConfig.btnZoomIN.Text
            .bsZoomIn.ButtonImage = MyConfig.btnZoomIN.Image
            .bsZoomIn.ButtonVisible = MyConfig.btnZoomIN.Visible
            .bsZoomIn.ButtonAutoSize = MyConfig.btnZoomIN.AutoSize

            .bsZoomRst.DefaultImage.Image = My.Resources.ButtonResource.ZoomRST
            .bsZoomRst.ButtonText = MyConfig.btnZoomRST.Text
            .bsZoomRst.ButtonImage = MyConfig.btnZoomRST.Image
            .bsZoomRst.ButtonVisible = MyConfig.btnZoomRST.Visible
            .bsZoomRst.ButtonAutoSize = MyConfig.btnZoomRST.AutoSize

            .bsLogOff.DefaultImage.Image = My.Resources.ButtonResource.logoff01
            .bsLogOff.ButtonText = MyConfig.btnLogOff.Text
            .bsLogOff.ButtonImage = MyConfig.btnLogOff.Image
            .bsLogOff.ButtonVisible = MyConfig.btnLogOff.Visible
            .bsLogOff.ButtonAutoSize = MyConfig.btnLogOff.AutoSize

            ' All three custom buttons share the custom01 resource as their default image, so only
            ' their MyConfig text and image tell them apart.
            .bsCustom1.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom1.ButtonText = MyConfig.btnCustom1.Text
            .bsCustom1.ButtonImage = MyConfig.btnCustom1.Image
            .bsCustom1.ButtonVisible = MyConfig.btnCustom1.Visible
            .bsCustom1.ButtonAutoSize = MyConfig.btnCustom1.AutoSize

            .bsCustom2.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom2.ButtonText = MyConfig.btnCustom2.Text
            .bsCustom2.ButtonImage = MyConfig.btnCustom2.Image
            .bsCustom2.ButtonVisible = MyConfig.btnCustom2.Visible
            .bsCustom2.ButtonAutoSize = MyConfig.btnCustom2.AutoSize

            .bsCustom3.DefaultImage.Image = My.Resources.ButtonResource.custom01
            .bsCustom3.ButtonText = MyConfig.btnCustom3.Text
            .bsCustom3.ButtonImage = MyConfig.btnCustom3.Image
            .bsCustom3.ButtonVisible = MyConfig.btnCustom3.Visible
            .bsCustom3.ButtonAutoSize = MyConfig.btnCustom3.AutoSize

        End With

        ' The result is always 1. A missing MyConfig entry would surface as a
        ' NullReferenceException when its properties are read, not as a different return value.
        Return 1
    End Function

    Private Sub UcToolbarButtons1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UcToolbarButtons1.Validating

    End Sub

    ''' <summary>
    ''' Like PopulateButtons, this always returns 1. If a child's Validating handler sets Cancel,
    ''' the result is still 1, because the Boolean returned by ValidateChildren is discarded, so
    ''' callers cannot tell whether validation passed.
    ''' </summary>
    Public Function ValidateButtonSettings() As Long
        ' Validating the pages runs ucToolbarButtons' Validating, which copies every button editor
        ' into MyConfig, also when focus never left the page.
        Me.ValidateChildren(ValidationConstraints.None)
        Return 1
    End Function

    Private Sub ucUserInterface_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub UcBasicGUI1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcBasicGUI1.Load

    End Sub
End Class
