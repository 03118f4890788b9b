<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucToolbarButtons
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucToolbarButtons))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.bsZoomRst = New SS3Settings.ucButtonSettings
        Me.bsZoomIn = New SS3Settings.ucButtonSettings
        Me.bsZoomOut = New SS3Settings.ucButtonSettings
        Me.bsCustom3 = New SS3Settings.ucButtonSettings
        Me.bsCustom2 = New SS3Settings.ucButtonSettings
        Me.bsCustom1 = New SS3Settings.ucButtonSettings
        Me.bsLogOff = New SS3Settings.ucButtonSettings
        Me.bsUp = New SS3Settings.ucButtonSettings
        Me.bsDown = New SS3Settings.ucButtonSettings
        Me.bsNewTab = New SS3Settings.ucButtonSettings
        Me.bsMailPlus = New SS3Settings.ucButtonSettings
        Me.bsMail = New SS3Settings.ucButtonSettings
        Me.bsNews = New SS3Settings.ucButtonSettings
        Me.bsSearchPlus = New SS3Settings.ucButtonSettings
        Me.bsSearch = New SS3Settings.ucButtonSettings
        Me.bsPrint = New SS3Settings.ucButtonSettings
        Me.bsHome = New SS3Settings.ucButtonSettings
        Me.bsRefresh = New SS3Settings.ucButtonSettings
        Me.bsStop = New SS3Settings.ucButtonSettings
        Me.bsForward = New SS3Settings.ucButtonSettings
        Me.bsBack = New SS3Settings.ucButtonSettings
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Toolbar Button Settings"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(488, 2246)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(104, 72)
        Me.Panel1.TabIndex = 22
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(16, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 56)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Back To Top"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'bsZoomRst
        '
        Me.bsZoomRst.AllowVisibleEdit = True
        Me.bsZoomRst.BackColor = System.Drawing.Color.White
        Me.bsZoomRst.ButtonAutoSize = True
        Me.bsZoomRst.ButtonImage = ""
        Me.bsZoomRst.ButtonText = ""
        Me.bsZoomRst.ButtonVisible = True
        Me.bsZoomRst.DefaultText = "Normal"
        Me.bsZoomRst.Location = New System.Drawing.Point(0, 1712)
        Me.bsZoomRst.Name = "bsZoomRst"
        Me.bsZoomRst.Size = New System.Drawing.Size(600, 108)
        Me.bsZoomRst.TabIndex = 25
        Me.bsZoomRst.TitleImageFile = ""
        Me.bsZoomRst.TitleText = "Zoom Reset Button"
        Me.bsZoomRst.UseDefaultImage = False
        '
        'bsZoomIn
        '
        Me.bsZoomIn.AllowVisibleEdit = True
        Me.bsZoomIn.BackColor = System.Drawing.Color.White
        Me.bsZoomIn.ButtonAutoSize = True
        Me.bsZoomIn.ButtonImage = ""
        Me.bsZoomIn.ButtonText = ""
        Me.bsZoomIn.ButtonVisible = True
        Me.bsZoomIn.DefaultText = "Zoom In"
        Me.bsZoomIn.Location = New System.Drawing.Point(0, 1604)
        Me.bsZoomIn.Name = "bsZoomIn"
        Me.bsZoomIn.Size = New System.Drawing.Size(600, 108)
        Me.bsZoomIn.TabIndex = 24
        Me.bsZoomIn.TitleImageFile = ""
        Me.bsZoomIn.TitleText = "Zoom In Button"
        Me.bsZoomIn.UseDefaultImage = False
        '
        'bsZoomOut
        '
        Me.bsZoomOut.AllowVisibleEdit = True
        Me.bsZoomOut.BackColor = System.Drawing.Color.White
        Me.bsZoomOut.ButtonAutoSize = True
        Me.bsZoomOut.ButtonImage = ""
        Me.bsZoomOut.ButtonText = ""
        Me.bsZoomOut.ButtonVisible = True
        Me.bsZoomOut.DefaultText = "Zoom Out"
        Me.bsZoomOut.Location = New System.Drawing.Point(0, 1496)
        Me.bsZoomOut.Name = "bsZoomOut"
        Me.bsZoomOut.Size = New System.Drawing.Size(600, 108)
        Me.bsZoomOut.TabIndex = 23
        Me.bsZoomOut.TitleImageFile = ""
        Me.bsZoomOut.TitleText = "Zoom Out Button"
        Me.bsZoomOut.UseDefaultImage = False
        '
        'bsCustom3
        '
        Me.bsCustom3.AllowVisibleEdit = True
        Me.bsCustom3.BackColor = System.Drawing.Color.White
        Me.bsCustom3.ButtonAutoSize = False
        Me.bsCustom3.ButtonImage = ""
        Me.bsCustom3.ButtonText = ""
        Me.bsCustom3.ButtonVisible = True
        Me.bsCustom3.DefaultText = "Custom3"
        Me.bsCustom3.Location = New System.Drawing.Point(0, 2134)
        Me.bsCustom3.Name = "bsCustom3"
        Me.bsCustom3.Size = New System.Drawing.Size(600, 108)
        Me.bsCustom3.TabIndex = 17
        Me.bsCustom3.TitleImageFile = ""
        Me.bsCustom3.TitleText = "Custom Button 3"
        Me.bsCustom3.UseDefaultImage = False
        '
        'bsCustom2
        '
        Me.bsCustom2.AllowVisibleEdit = True
        Me.bsCustom2.BackColor = System.Drawing.Color.White
        Me.bsCustom2.ButtonAutoSize = False
        Me.bsCustom2.ButtonImage = ""
        Me.bsCustom2.ButtonText = ""
        Me.bsCustom2.ButtonVisible = True
        Me.bsCustom2.DefaultText = "Custom2"
        Me.bsCustom2.Location = New System.Drawing.Point(0, 2030)
        Me.bsCustom2.Name = "bsCustom2"
        Me.bsCustom2.Size = New System.Drawing.Size(600, 108)
        Me.bsCustom2.TabIndex = 16
        Me.bsCustom2.TitleImageFile = ""
        Me.bsCustom2.TitleText = "Custom Button 2"
        Me.bsCustom2.UseDefaultImage = False
        '
        'bsCustom1
        '
        Me.bsCustom1.AllowVisibleEdit = True
        Me.bsCustom1.BackColor = System.Drawing.Color.White
        Me.bsCustom1.ButtonAutoSize = False
        Me.bsCustom1.ButtonImage = ""
        Me.bsCustom1.ButtonText = ""
        Me.bsCustom1.ButtonVisible = True
        Me.bsCustom1.DefaultText = "Custom1"
        Me.bsCustom1.Location = New System.Drawing.Point(0, 1926)
        Me.bsCustom1.Name = "bsCustom1"
        Me.bsCustom1.Size = New System.Drawing.Size(600, 108)
        Me.bsCustom1.TabIndex = 15
        Me.bsCustom1.TitleImageFile = ""
        Me.bsCustom1.TitleText = "Custom Button 1"
        Me.bsCustom1.UseDefaultImage = False
        '
        'bsLogOff
        '
        Me.bsLogOff.AllowVisibleEdit = True
        Me.bsLogOff.BackColor = System.Drawing.Color.White
        Me.bsLogOff.ButtonAutoSize = False
        Me.bsLogOff.ButtonImage = ""
        Me.bsLogOff.ButtonText = ""
        Me.bsLogOff.ButtonVisible = True
        Me.bsLogOff.DefaultText = "Log Off"
        Me.bsLogOff.Location = New System.Drawing.Point(0, 1818)
        Me.bsLogOff.Name = "bsLogOff"
        Me.bsLogOff.Size = New System.Drawing.Size(600, 108)
        Me.bsLogOff.TabIndex = 14
        Me.bsLogOff.TitleImageFile = ""
        Me.bsLogOff.TitleText = "Log Off Button"
        Me.bsLogOff.UseDefaultImage = False
        '
        'bsUp
        '
        Me.bsUp.AllowVisibleEdit = True
        Me.bsUp.BackColor = System.Drawing.Color.White
        Me.bsUp.ButtonAutoSize = False
        Me.bsUp.ButtonImage = ""
        Me.bsUp.ButtonText = ""
        Me.bsUp.ButtonVisible = True
        Me.bsUp.DefaultText = "Up"
        Me.bsUp.Location = New System.Drawing.Point(0, 1392)
        Me.bsUp.Name = "bsUp"
        Me.bsUp.Size = New System.Drawing.Size(600, 108)
        Me.bsUp.TabIndex = 13
        Me.bsUp.TitleImageFile = ""
        Me.bsUp.TitleText = "Scroll Up Button"
        Me.bsUp.UseDefaultImage = False
        '
        'bsDown
        '
        Me.bsDown.AllowVisibleEdit = True
        Me.bsDown.BackColor = System.Drawing.Color.White
        Me.bsDown.ButtonAutoSize = False
        Me.bsDown.ButtonImage = ""
        Me.bsDown.ButtonText = ""
        Me.bsDown.ButtonVisible = True
        Me.bsDown.DefaultText = "Down"
        Me.bsDown.Location = New System.Drawing.Point(0, 1288)
        Me.bsDown.Name = "bsDown"
        Me.bsDown.Size = New System.Drawing.Size(600, 108)
        Me.bsDown.TabIndex = 12
        Me.bsDown.TitleImageFile = ""
        Me.bsDown.TitleText = "Scroll Down Button"
        Me.bsDown.UseDefaultImage = False
        '
        'bsNewTab
        '
        Me.bsNewTab.AllowVisibleEdit = True
        Me.bsNewTab.BackColor = System.Drawing.Color.White
        Me.bsNewTab.ButtonAutoSize = False
        Me.bsNewTab.ButtonImage = ""
        Me.bsNewTab.ButtonText = ""
        Me.bsNewTab.ButtonVisible = True
        Me.bsNewTab.DefaultText = "New Tab"
        Me.bsNewTab.Location = New System.Drawing.Point(0, 1184)
        Me.bsNewTab.Name = "bsNewTab"
        Me.bsNewTab.Size = New System.Drawing.Size(600, 108)
        Me.bsNewTab.TabIndex = 11
        Me.bsNewTab.TitleImageFile = ""
        Me.bsNewTab.TitleText = "New Tab Button"
        Me.bsNewTab.UseDefaultImage = False
        '
        'bsMailPlus
        '
        Me.bsMailPlus.AllowVisibleEdit = True
        Me.bsMailPlus.BackColor = System.Drawing.Color.White
        Me.bsMailPlus.ButtonAutoSize = False
        Me.bsMailPlus.ButtonImage = ""
        Me.bsMailPlus.ButtonText = ""
        Me.bsMailPlus.ButtonVisible = True
        Me.bsMailPlus.DefaultText = "Mail+"
        Me.bsMailPlus.Location = New System.Drawing.Point(0, 1080)
        Me.bsMailPlus.Name = "bsMailPlus"
        Me.bsMailPlus.Size = New System.Drawing.Size(600, 108)
        Me.bsMailPlus.TabIndex = 10
        Me.bsMailPlus.TitleImageFile = ""
        Me.bsMailPlus.TitleText = "Mail Plus Button"
        Me.bsMailPlus.UseDefaultImage = False
        '
        'bsMail
        '
        Me.bsMail.AllowVisibleEdit = True
        Me.bsMail.BackColor = System.Drawing.Color.White
        Me.bsMail.ButtonAutoSize = False
        Me.bsMail.ButtonImage = ""
        Me.bsMail.ButtonText = ""
        Me.bsMail.ButtonVisible = True
        Me.bsMail.DefaultText = "Mail"
        Me.bsMail.Location = New System.Drawing.Point(0, 976)
        Me.bsMail.Name = "bsMail"
        Me.bsMail.Size = New System.Drawing.Size(600, 108)
        Me.bsMail.TabIndex = 9
        Me.bsMail.TitleImageFile = ""
        Me.bsMail.TitleText = "Mail Button"
        Me.bsMail.UseDefaultImage = False
        '
        'bsNews
        '
        Me.bsNews.AllowVisibleEdit = True
        Me.bsNews.BackColor = System.Drawing.Color.White
        Me.bsNews.ButtonAutoSize = False
        Me.bsNews.ButtonImage = ""
        Me.bsNews.ButtonText = ""
        Me.bsNews.ButtonVisible = True
        Me.bsNews.DefaultText = "News"
        Me.bsNews.Location = New System.Drawing.Point(0, 872)
        Me.bsNews.Name = "bsNews"
        Me.bsNews.Size = New System.Drawing.Size(600, 108)
        Me.bsNews.TabIndex = 8
        Me.bsNews.TitleImageFile = ""
        Me.bsNews.TitleText = "News Button"
        Me.bsNews.UseDefaultImage = False
        '
        'bsSearchPlus
        '
        Me.bsSearchPlus.AllowVisibleEdit = True
        Me.bsSearchPlus.BackColor = System.Drawing.Color.White
        Me.bsSearchPlus.ButtonAutoSize = False
        Me.bsSearchPlus.ButtonImage = ""
        Me.bsSearchPlus.ButtonText = ""
        Me.bsSearchPlus.ButtonVisible = True
        Me.bsSearchPlus.DefaultText = "Search+"
        Me.bsSearchPlus.Location = New System.Drawing.Point(0, 768)
        Me.bsSearchPlus.Name = "bsSearchPlus"
        Me.bsSearchPlus.Size = New System.Drawing.Size(600, 108)
        Me.bsSearchPlus.TabIndex = 7
        Me.bsSearchPlus.TitleImageFile = ""
        Me.bsSearchPlus.TitleText = "Search Plus Button"
        Me.bsSearchPlus.UseDefaultImage = False
        '
        'bsSearch
        '
        Me.bsSearch.AllowVisibleEdit = True
        Me.bsSearch.BackColor = System.Drawing.Color.White
        Me.bsSearch.ButtonAutoSize = False
        Me.bsSearch.ButtonImage = ""
        Me.bsSearch.ButtonText = ""
        Me.bsSearch.ButtonVisible = True
        Me.bsSearch.DefaultText = "Search"
        Me.bsSearch.Location = New System.Drawing.Point(0, 664)
        Me.bsSearch.Name = "bsSearch"
        Me.bsSearch.Size = New System.Drawing.Size(600, 108)
        Me.bsSearch.TabIndex = 6
        Me.bsSearch.TitleImageFile = ""
        Me.bsSearch.TitleText = "Search Button"
        Me.bsSearch.UseDefaultImage = False
        '
        'bsPrint
        '
        Me.bsPrint.AllowVisibleEdit = True
        Me.bsPrint.BackColor = System.Drawing.Color.White
        Me.bsPrint.ButtonAutoSize = False
        Me.bsPrint.ButtonImage = ""
        Me.bsPrint.ButtonText = ""
        Me.bsPrint.ButtonVisible = True
        Me.bsPrint.DefaultText = "Print"
        Me.bsPrint.Location = New System.Drawing.Point(0, 560)
        Me.bsPrint.Name = "bsPrint"
        Me.bsPrint.Size = New System.Drawing.Size(600, 108)
        Me.bsPrint.TabIndex = 5
        Me.bsPrint.TitleImageFile = ""
        Me.bsPrint.TitleText = "Print Button"
        Me.bsPrint.UseDefaultImage = False
        '
        'bsHome
        '
        Me.bsHome.AllowVisibleEdit = True
        Me.bsHome.BackColor = System.Drawing.Color.White
        Me.bsHome.ButtonAutoSize = False
        Me.bsHome.ButtonImage = ""
        Me.bsHome.ButtonText = ""
        Me.bsHome.ButtonVisible = True
        Me.bsHome.DefaultText = "Home"
        Me.bsHome.Location = New System.Drawing.Point(0, 456)
        Me.bsHome.Name = "bsHome"
        Me.bsHome.Size = New System.Drawing.Size(600, 108)
        Me.bsHome.TabIndex = 4
        Me.bsHome.TitleImageFile = ""
        Me.bsHome.TitleText = "Home Button"
        Me.bsHome.UseDefaultImage = False
        '
        'bsRefresh
        '
        Me.bsRefresh.AllowVisibleEdit = True
        Me.bsRefresh.BackColor = System.Drawing.Color.White
        Me.bsRefresh.ButtonAutoSize = False
        Me.bsRefresh.ButtonImage = ""
        Me.bsRefresh.ButtonText = ""
        Me.bsRefresh.ButtonVisible = True
        Me.bsRefresh.DefaultText = "Refresh"
        Me.bsRefresh.Location = New System.Drawing.Point(0, 352)
        Me.bsRefresh.Name = "bsRefresh"
        Me.bsRefresh.Size = New System.Drawing.Size(600, 108)
        Me.bsRefresh.TabIndex = 3
        Me.bsRefresh.TitleImageFile = ""
        Me.bsRefresh.TitleText = "Refresh Button"
        Me.bsRefresh.UseDefaultImage = False
        '
        'bsStop
        '
        Me.bsStop.AllowVisibleEdit = True
        Me.bsStop.BackColor = System.Drawing.Color.White
        Me.bsStop.ButtonAutoSize = False
        Me.bsStop.ButtonImage = ""
        Me.bsStop.ButtonText = ""
        Me.bsStop.ButtonVisible = True
        Me.bsStop.DefaultText = "Stop"
        Me.bsStop.Location = New System.Drawing.Point(0, 248)
        Me.bsStop.Name = "bsStop"
        Me.bsStop.Size = New System.Drawing.Size(600, 108)
        Me.bsStop.TabIndex = 2
        Me.bsStop.TitleImageFile = ""
        Me.bsStop.TitleText = "Stop Button"
        Me.bsStop.UseDefaultImage = False
        '
        'bsForward
        '
        Me.bsForward.AllowVisibleEdit = True
        Me.bsForward.BackColor = System.Drawing.Color.White
        Me.bsForward.ButtonAutoSize = False
        Me.bsForward.ButtonImage = ""
        Me.bsForward.ButtonText = ""
        Me.bsForward.ButtonVisible = True
        Me.bsForward.DefaultText = "Forward"
        Me.bsForward.Location = New System.Drawing.Point(0, 144)
        Me.bsForward.Name = "bsForward"
        Me.bsForward.Size = New System.Drawing.Size(600, 108)
        Me.bsForward.TabIndex = 1
        Me.bsForward.TitleImageFile = ""
        Me.bsForward.TitleText = "Forward Button"
        Me.bsForward.UseDefaultImage = False
        '
        'bsBack
        '
        Me.bsBack.AllowVisibleEdit = True
        Me.bsBack.BackColor = System.Drawing.Color.White
        Me.bsBack.ButtonAutoSize = False
        Me.bsBack.ButtonImage = ""
        Me.bsBack.ButtonText = ""
        Me.bsBack.ButtonVisible = True
        Me.bsBack.DefaultText = "Back"
        Me.bsBack.Location = New System.Drawing.Point(0, 40)
        Me.bsBack.Name = "bsBack"
        Me.bsBack.Size = New System.Drawing.Size(600, 108)
        Me.bsBack.TabIndex = 0
        Me.bsBack.TitleImageFile = ""
        Me.bsBack.TitleText = "Back Button"
        Me.bsBack.UseDefaultImage = False
        '
        'ucToolbarButtons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.bsZoomRst)
        Me.Controls.Add(Me.bsZoomIn)
        Me.Controls.Add(Me.bsZoomOut)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bsCustom3)
        Me.Controls.Add(Me.bsCustom2)
        Me.Controls.Add(Me.bsCustom1)
        Me.Controls.Add(Me.bsLogOff)
        Me.Controls.Add(Me.bsUp)
        Me.Controls.Add(Me.bsDown)
        Me.Controls.Add(Me.bsNewTab)
        Me.Controls.Add(Me.bsMailPlus)
        Me.Controls.Add(Me.bsMail)
        Me.Controls.Add(Me.bsNews)
        Me.Controls.Add(Me.bsSearchPlus)
        Me.Controls.Add(Me.bsSearch)
        Me.Controls.Add(Me.bsPrint)
        Me.Controls.Add(Me.bsHome)
        Me.Controls.Add(Me.bsRefresh)
        Me.Controls.Add(Me.bsStop)
        Me.Controls.Add(Me.bsForward)
        Me.Controls.Add(Me.bsBack)
        Me.Name = "ucToolbarButtons"
        Me.Size = New System.Drawing.Size(630, 2577)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bsBack As SS3Settings.ucButtonSettings
    Friend WithEvents bsForward As SS3Settings.ucButtonSettings
    Friend WithEvents bsStop As SS3Settings.ucButtonSettings
    Friend WithEvents bsRefresh As SS3Settings.ucButtonSettings
    Friend WithEvents bsHome As SS3Settings.ucButtonSettings
    Friend WithEvents bsPrint As SS3Settings.ucButtonSettings
    Friend WithEvents bsNewTab As SS3Settings.ucButtonSettings
    Friend WithEvents bsMailPlus As SS3Settings.ucButtonSettings
    Friend WithEvents bsMail As SS3Settings.ucButtonSettings
    Friend WithEvents bsNews As SS3Settings.ucButtonSettings
    Friend WithEvents bsSearchPlus As SS3Settings.ucButtonSettings
    Friend WithEvents bsSearch As SS3Settings.ucButtonSettings
    Friend WithEvents bsCustom3 As SS3Settings.ucButtonSettings
    Friend WithEvents bsCustom2 As SS3Settings.ucButtonSettings
    Friend WithEvents bsCustom1 As SS3Settings.ucButtonSettings
    Friend WithEvents bsLogOff As SS3Settings.ucButtonSettings
    Friend WithEvents bsUp As SS3Settings.ucButtonSettings
    Friend WithEvents bsDown As SS3Settings.ucButtonSettings
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bsZoomOut As SS3Settings.ucButtonSettings
    Friend WithEvents bsZoomIn As SS3Settings.ucButtonSettings
    Friend WithEvents bsZoomRst As SS3Settings.ucButtonSettings

End Class
