<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnBACK = New System.Windows.Forms.ToolStripButton()
        Me.btnFORWARD = New System.Windows.Forms.ToolStripButton()
        Me.btnSTOP = New System.Windows.Forms.ToolStripButton()
        Me.btnREFRESH = New System.Windows.Forms.ToolStripButton()
        Me.btnHOME = New System.Windows.Forms.ToolStripButton()
        Me.tsSEP02 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsSEP01 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSEARCH = New System.Windows.Forms.ToolStripButton()
        Me.btnSearch2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ddSearch1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddSearch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddSearch3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddSearch4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNEWS = New System.Windows.Forms.ToolStripButton()
        Me.btnMail = New System.Windows.Forms.ToolStripButton()
        Me.btnMail2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ddMail1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddMail2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddMail3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddMail4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCustom1 = New System.Windows.Forms.ToolStripButton()
        Me.btnCustom2 = New System.Windows.Forms.ToolStripButton()
        Me.btnCustom3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNewTab = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnScrollDown = New System.Windows.Forms.ToolStripButton()
        Me.btnScrollUp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnZoomOUT = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomIN = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomRST = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLOGOFF = New System.Windows.Forms.ToolStripButton()
        Me.AddressBar = New System.Windows.Forms.Panel()
        Me.NavCombo = New System.Windows.Forms.ComboBox()
        Me.NavProgBar = New System.Windows.Forms.ProgressBar()
        Me.TabPanel = New System.Windows.Forms.Panel()
        Me.TabLeft = New System.Windows.Forms.Button()
        Me.TabRight = New System.Windows.Forms.Button()
        Me.DisAstPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnDAZoomIN = New System.Windows.Forms.Button()
        Me.btnDAZoomOUT = New System.Windows.Forms.Button()
        Me.btnDAZoomRST = New System.Windows.Forms.Button()
        Me.btnDASpeak = New System.Windows.Forms.Button()
        Me.btnDAUp = New System.Windows.Forms.Button()
        Me.btnDADown = New System.Windows.Forms.Button()
        Me.btnDALeft = New System.Windows.Forms.Button()
        Me.btnDARight = New System.Windows.Forms.Button()
        Me.cmsBrowser = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsbwrBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsbwrForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsbwrRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsbwrHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsNewTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEmtpy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.AddressBar.SuspendLayout()
        Me.TabPanel.SuspendLayout()
        Me.DisAstPanel.SuspendLayout()
        Me.cmsBrowser.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBACK, Me.btnFORWARD, Me.btnSTOP, Me.btnREFRESH, Me.btnHOME, Me.tsSEP02, Me.btnPrint, Me.tsSEP01, Me.btnSEARCH, Me.btnSearch2, Me.btnNEWS, Me.btnMail, Me.btnMail2, Me.btnCustom1, Me.btnCustom2, Me.btnCustom3, Me.ToolStripSeparator1, Me.btnNewTab, Me.ToolStripSeparator3, Me.btnScrollDown, Me.btnScrollUp, Me.ToolStripSeparator4, Me.btnZoomOUT, Me.btnZoomIN, Me.btnZoomRST, Me.ToolStripSeparator2, Me.btnLOGOFF})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1024, 53)
        Me.ToolStrip1.TabIndex = 0
        '
        'btnBACK
        '
        Me.btnBACK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBACK.Name = "btnBACK"
        Me.btnBACK.Size = New System.Drawing.Size(60, 50)
        Me.btnBACK.Text = "Back"
        '
        'btnFORWARD
        '
        Me.btnFORWARD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFORWARD.Name = "btnFORWARD"
        Me.btnFORWARD.Size = New System.Drawing.Size(60, 50)
        Me.btnFORWARD.Text = "Forward"
        '
        'btnSTOP
        '
        Me.btnSTOP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSTOP.Name = "btnSTOP"
        Me.btnSTOP.Size = New System.Drawing.Size(60, 50)
        Me.btnSTOP.Text = "Stop"
        '
        'btnREFRESH
        '
        Me.btnREFRESH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnREFRESH.Name = "btnREFRESH"
        Me.btnREFRESH.Size = New System.Drawing.Size(60, 50)
        Me.btnREFRESH.Text = "Refresh"
        '
        'btnHOME
        '
        Me.btnHOME.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHOME.Name = "btnHOME"
        Me.btnHOME.Size = New System.Drawing.Size(60, 50)
        Me.btnHOME.Text = "Home"
        '
        'tsSEP02
        '
        Me.tsSEP02.Name = "tsSEP02"
        '
        'btnPrint
        '
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 50)
        Me.btnPrint.Text = "Print"
        '
        'tsSEP01
        '
        Me.tsSEP01.Name = "tsSEP01"
        '
        'btnSEARCH
        '
        Me.btnSEARCH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSEARCH.Name = "btnSEARCH"
        Me.btnSEARCH.Size = New System.Drawing.Size(60, 50)
        Me.btnSEARCH.Text = "Search"
        '
        'btnSearch2
        '
        Me.btnSearch2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ddSearch1, Me.ddSearch2, Me.ddSearch3, Me.ddSearch4})
        Me.btnSearch2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSearch2.Name = "btnSearch2"
        Me.btnSearch2.Size = New System.Drawing.Size(72, 50)
        Me.btnSearch2.Text = "Search+"
        '
        'ddSearch1
        '
        Me.ddSearch1.Name = "ddSearch1"
        Me.ddSearch1.Text = "ddSearch1"
        '
        'ddSearch2
        '
        Me.ddSearch2.Name = "ddSearch2"
        Me.ddSearch2.Text = "ddSearch2"
        '
        'ddSearch3
        '
        Me.ddSearch3.Name = "ddSearch3"
        Me.ddSearch3.Text = "ddSearch3"
        '
        'ddSearch4
        '
        Me.ddSearch4.Name = "ddSearch4"
        Me.ddSearch4.Text = "ddSearch4"
        '
        'btnNEWS
        '
        Me.btnNEWS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNEWS.Name = "btnNEWS"
        Me.btnNEWS.Size = New System.Drawing.Size(60, 50)
        Me.btnNEWS.Text = "News"
        '
        'btnMail
        '
        Me.btnMail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(60, 50)
        Me.btnMail.Text = "Mail"
        '
        'btnMail2
        '
        Me.btnMail2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ddMail1, Me.ddMail2, Me.ddMail3, Me.ddMail4})
        Me.btnMail2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMail2.Name = "btnMail2"
        Me.btnMail2.Size = New System.Drawing.Size(72, 50)
        Me.btnMail2.Text = "Mail+"
        '
        'ddMail1
        '
        Me.ddMail1.Name = "ddMail1"
        Me.ddMail1.Text = "ddMail1"
        '
        'ddMail2
        '
        Me.ddMail2.Name = "ddMail2"
        Me.ddMail2.Text = "ddMail2"
        '
        'ddMail3
        '
        Me.ddMail3.Name = "ddMail3"
        Me.ddMail3.Text = "ddMail3"
        '
        'ddMail4
        '
        Me.ddMail4.Name = "ddMail4"
        Me.ddMail4.Text = "ddMail4"
        '
        'btnCustom1
        '
        Me.btnCustom1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCustom1.Name = "btnCustom1"
        Me.btnCustom1.Size = New System.Drawing.Size(60, 50)
        Me.btnCustom1.Text = "Custom1"
        '
        'btnCustom2
        '
        Me.btnCustom2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCustom2.Name = "btnCustom2"
        Me.btnCustom2.Size = New System.Drawing.Size(60, 50)
        Me.btnCustom2.Text = "Custom2"
        '
        'btnCustom3
        '
        Me.btnCustom3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCustom3.Name = "btnCustom3"
        Me.btnCustom3.Size = New System.Drawing.Size(60, 50)
        Me.btnCustom3.Text = "Custom3"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btnNewTab
        '
        Me.btnNewTab.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNewTab.Name = "btnNewTab"
        Me.btnNewTab.Size = New System.Drawing.Size(60, 50)
        Me.btnNewTab.Text = "New Tab"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btnScrollDown
        '
        Me.btnScrollDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnScrollDown.Name = "btnScrollDown"
        Me.btnScrollDown.Size = New System.Drawing.Size(60, 50)
        Me.btnScrollDown.Text = "Down"
        '
        'btnScrollUp
        '
        Me.btnScrollUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnScrollUp.Name = "btnScrollUp"
        Me.btnScrollUp.Size = New System.Drawing.Size(60, 50)
        Me.btnScrollUp.Text = "Up"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btnZoomOUT
        '
        Me.btnZoomOUT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnZoomOUT.Name = "btnZoomOUT"
        Me.btnZoomOUT.Size = New System.Drawing.Size(60, 50)
        Me.btnZoomOUT.Text = "Zoom Out"
        '
        'btnZoomIN
        '
        Me.btnZoomIN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnZoomIN.Name = "btnZoomIN"
        Me.btnZoomIN.Size = New System.Drawing.Size(60, 50)
        Me.btnZoomIN.Text = "Zoom In"
        '
        'btnZoomRST
        '
        Me.btnZoomRST.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnZoomRST.Name = "btnZoomRST"
        Me.btnZoomRST.Size = New System.Drawing.Size(60, 50)
        Me.btnZoomRST.Text = "Normal"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnLOGOFF
        '
        Me.btnLOGOFF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLOGOFF.Name = "btnLOGOFF"
        Me.btnLOGOFF.Size = New System.Drawing.Size(60, 50)
        Me.btnLOGOFF.Text = "Log Off"
        '
        'AddressBar
        '
        Me.AddressBar.Controls.Add(Me.NavCombo)
        Me.AddressBar.Controls.Add(Me.NavProgBar)
        Me.AddressBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.AddressBar.Location = New System.Drawing.Point(0, 53)
        Me.AddressBar.Name = "AddressBar"
        Me.AddressBar.Size = New System.Drawing.Size(1024, 28)
        Me.AddressBar.TabIndex = 1
        '
        'NavCombo
        '
        Me.NavCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavCombo.ContextMenuStrip = Me.cmsBrowser
        Me.NavCombo.Location = New System.Drawing.Point(3, 3)
        Me.NavCombo.Name = "NavCombo"
        Me.NavCombo.Size = New System.Drawing.Size(910, 21)
        Me.NavCombo.TabIndex = 0
        '
        'NavProgBar
        '
        Me.NavProgBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavProgBar.Location = New System.Drawing.Point(919, 3)
        Me.NavProgBar.Name = "NavProgBar"
        Me.NavProgBar.Size = New System.Drawing.Size(100, 21)
        Me.NavProgBar.TabIndex = 1
        '
        'TabPanel
        '
        Me.TabPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPanel.ContextMenuStrip = Me.cmsBrowser
        Me.TabPanel.Controls.Add(Me.TabLeft)
        Me.TabPanel.Controls.Add(Me.TabRight)
        Me.TabPanel.Location = New System.Drawing.Point(0, 81)
        Me.TabPanel.Name = "TabPanel"
        Me.TabPanel.Size = New System.Drawing.Size(904, 24)
        Me.TabPanel.TabIndex = 2
        '
        'TabLeft
        '
        Me.TabLeft.Location = New System.Drawing.Point(0, 0)
        Me.TabLeft.Name = "TabLeft"
        Me.TabLeft.Size = New System.Drawing.Size(24, 24)
        Me.TabLeft.TabIndex = 0
        Me.TabLeft.Text = "<"
        Me.TabLeft.Visible = False
        '
        'TabRight
        '
        Me.TabRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabRight.Location = New System.Drawing.Point(880, 0)
        Me.TabRight.Name = "TabRight"
        Me.TabRight.Size = New System.Drawing.Size(24, 24)
        Me.TabRight.TabIndex = 1
        Me.TabRight.Text = ">"
        Me.TabRight.Visible = False
        '
        'DisAstPanel
        '
        Me.DisAstPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDAZoomIN, Me.btnDAZoomOUT, Me.btnDAZoomRST, Me.btnDASpeak, Me.btnDAUp, Me.btnDADown, Me.btnDALeft, Me.btnDARight})
        Me.DisAstPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.DisAstPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.DisAstPanel.Location = New System.Drawing.Point(904, 81)
        Me.DisAstPanel.Name = "DisAstPanel"
        Me.DisAstPanel.Size = New System.Drawing.Size(120, 687)
        Me.DisAstPanel.TabIndex = 3
        '
        'btnDAZoomIN
        '
        Me.btnDAZoomIN.Name = "btnDAZoomIN"
        Me.btnDAZoomIN.Size = New System.Drawing.Size(110, 40)
        Me.btnDAZoomIN.TabIndex = 0
        Me.btnDAZoomIN.Text = "Zoom In"
        '
        'btnDAZoomOUT
        '
        Me.btnDAZoomOUT.Name = "btnDAZoomOUT"
        Me.btnDAZoomOUT.Size = New System.Drawing.Size(110, 40)
        Me.btnDAZoomOUT.TabIndex = 1
        Me.btnDAZoomOUT.Text = "Zoom Out"
        '
        'btnDAZoomRST
        '
        Me.btnDAZoomRST.Name = "btnDAZoomRST"
        Me.btnDAZoomRST.Size = New System.Drawing.Size(110, 40)
        Me.btnDAZoomRST.TabIndex = 2
        Me.btnDAZoomRST.Text = "Normal"
        '
        'btnDASpeak
        '
        Me.btnDASpeak.Name = "btnDASpeak"
        Me.btnDASpeak.Size = New System.Drawing.Size(110, 40)
        Me.btnDASpeak.TabIndex = 3
        Me.btnDASpeak.Text = "Read Aloud"
        '
        'btnDAUp
        '
        Me.btnDAUp.Name = "btnDAUp"
        Me.btnDAUp.Size = New System.Drawing.Size(110, 40)
        Me.btnDAUp.TabIndex = 4
        Me.btnDAUp.Text = "Up"
        '
        'btnDADown
        '
        Me.btnDADown.Name = "btnDADown"
        Me.btnDADown.Size = New System.Drawing.Size(110, 40)
        Me.btnDADown.TabIndex = 5
        Me.btnDADown.Text = "Down"
        '
        'btnDALeft
        '
        Me.btnDALeft.Name = "btnDALeft"
        Me.btnDALeft.Size = New System.Drawing.Size(110, 40)
        Me.btnDALeft.TabIndex = 6
        Me.btnDALeft.Text = "Left"
        '
        'btnDARight
        '
        Me.btnDARight.Name = "btnDARight"
        Me.btnDARight.Size = New System.Drawing.Size(110, 40)
        Me.btnDARight.TabIndex = 7
        Me.btnDARight.Text = "Right"
        '
        'cmsBrowser
        '
        Me.cmsBrowser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsbwrBack, Me.cmsbwrForward, Me.cmsbwrRefresh, Me.cmsbwrHome, Me.cmsNewTab})
        Me.cmsBrowser.Name = "cmsBrowser"
        '
        'cmsbwrBack
        '
        Me.cmsbwrBack.Name = "cmsbwrBack"
        Me.cmsbwrBack.Text = "Back"
        '
        'cmsbwrForward
        '
        Me.cmsbwrForward.Name = "cmsbwrForward"
        Me.cmsbwrForward.Text = "Forward"
        '
        'cmsbwrRefresh
        '
        Me.cmsbwrRefresh.Name = "cmsbwrRefresh"
        Me.cmsbwrRefresh.Text = "Refresh"
        '
        'cmsbwrHome
        '
        Me.cmsbwrHome.Name = "cmsbwrHome"
        Me.cmsbwrHome.Text = "Home"
        '
        'cmsNewTab
        '
        Me.cmsNewTab.Name = "cmsNewTab"
        Me.cmsNewTab.Text = "New Tab"
        '
        'cmsEmtpy
        '
        Me.cmsEmtpy.Name = "cmsEmtpy"
        '
        'frmBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.TabPanel)
        Me.Controls.Add(Me.DisAstPanel)
        Me.Controls.Add(Me.AddressBar)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmBrowser"
        Me.Text = "Simple Surf"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.AddressBar.ResumeLayout(False)
        Me.TabPanel.ResumeLayout(False)
        Me.DisAstPanel.ResumeLayout(False)
        Me.cmsBrowser.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnBACK As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFORWARD As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSTOP As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnREFRESH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHOME As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSEP02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSEP01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSEARCH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSearch2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ddSearch1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddSearch2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddSearch3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddSearch4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNEWS As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMail As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMail2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ddMail1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddMail2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddMail3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddMail4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCustom1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCustom2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCustom3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNewTab As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnScrollDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnScrollUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnZoomOUT As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomIN As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomRST As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLOGOFF As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddressBar As System.Windows.Forms.Panel
    Friend WithEvents NavCombo As System.Windows.Forms.ComboBox
    Friend WithEvents NavProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPanel As System.Windows.Forms.Panel
    Friend WithEvents TabLeft As System.Windows.Forms.Button
    Friend WithEvents TabRight As System.Windows.Forms.Button
    Friend WithEvents DisAstPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnDAZoomIN As System.Windows.Forms.Button
    Friend WithEvents btnDAZoomOUT As System.Windows.Forms.Button
    Friend WithEvents btnDAZoomRST As System.Windows.Forms.Button
    Friend WithEvents btnDASpeak As System.Windows.Forms.Button
    Friend WithEvents btnDAUp As System.Windows.Forms.Button
    Friend WithEvents btnDADown As System.Windows.Forms.Button
    Friend WithEvents btnDALeft As System.Windows.Forms.Button
    Friend WithEvents btnDARight As System.Windows.Forms.Button
    Friend WithEvents cmsBrowser As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsbwrBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsbwrForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsbwrRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsbwrHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsNewTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsEmtpy As System.Windows.Forms.ContextMenuStrip
End Class
