<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbWebPages = New System.Windows.Forms.ToolStripButton()
        Me.tsbUserInterface = New System.Windows.Forms.ToolStripButton()
        Me.tsbLogsandFiles = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdminstrator = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveSettings = New System.Windows.Forms.ToolStripButton()
        Me.tsbReset = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picWarn = New System.Windows.Forms.PictureBox()
        Me.picError = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pbStatus = New System.Windows.Forms.PictureBox()
        Me.ilStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.SettingsPanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configure your Simple Surf 3 kiosk browser"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(8, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(762, 48)
        Me.Panel1.TabIndex = 10
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbWebPages, Me.tsbUserInterface, Me.tsbLogsandFiles, Me.tsbAdminstrator, Me.tsbSaveSettings, Me.tsbReset})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(762, 50)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbWebPages
        '
        Me.tsbWebPages.Image = CType(resources.GetObject("tsbWebPages.Image"), System.Drawing.Image)
        Me.tsbWebPages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbWebPages.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWebPages.Name = "tsbWebPages"
        Me.tsbWebPages.Size = New System.Drawing.Size(107, 47)
        Me.tsbWebPages.Text = "Web Settings"
        '
        'tsbUserInterface
        '
        Me.tsbUserInterface.Image = CType(resources.GetObject("tsbUserInterface.Image"), System.Drawing.Image)
        Me.tsbUserInterface.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbUserInterface.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUserInterface.Name = "tsbUserInterface"
        Me.tsbUserInterface.Size = New System.Drawing.Size(113, 47)
        Me.tsbUserInterface.Text = "User Interface"
        '
        'tsbLogsandFiles
        '
        Me.tsbLogsandFiles.Image = CType(resources.GetObject("tsbLogsandFiles.Image"), System.Drawing.Image)
        Me.tsbLogsandFiles.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbLogsandFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLogsandFiles.Name = "tsbLogsandFiles"
        Me.tsbLogsandFiles.Size = New System.Drawing.Size(110, 47)
        Me.tsbLogsandFiles.Text = "Logs and Files"
        '
        'tsbAdminstrator
        '
        Me.tsbAdminstrator.Image = CType(resources.GetObject("tsbAdminstrator.Image"), System.Drawing.Image)
        Me.tsbAdminstrator.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAdminstrator.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdminstrator.Name = "tsbAdminstrator"
        Me.tsbAdminstrator.Size = New System.Drawing.Size(149, 47)
        Me.tsbAdminstrator.Text = "Administrator Settings"
        '
        'tsbSaveSettings
        '
        Me.tsbSaveSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbSaveSettings.Image = CType(resources.GetObject("tsbSaveSettings.Image"), System.Drawing.Image)
        Me.tsbSaveSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveSettings.Name = "tsbSaveSettings"
        Me.tsbSaveSettings.Size = New System.Drawing.Size(109, 47)
        Me.tsbSaveSettings.Text = "Save Settings"
        '
        'tsbReset
        '
        Me.tsbReset.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbReset.Image = CType(resources.GetObject("tsbReset.Image"), System.Drawing.Image)
        Me.tsbReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReset.Name = "tsbReset"
        Me.tsbReset.Size = New System.Drawing.Size(133, 47)
        Me.tsbReset.Text = "Reset and Restore"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.picOK)
        Me.GroupBox2.Controls.Add(Me.picWarn)
        Me.GroupBox2.Controls.Add(Me.picError)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.pbStatus)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(8, 488)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 80)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings Status"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(656, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "Do not verify URLs"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'picOK
        '
        Me.picOK.Image = CType(resources.GetObject("picOK.Image"), System.Drawing.Image)
        Me.picOK.Location = New System.Drawing.Point(688, 24)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(24, 24)
        Me.picOK.TabIndex = 4
        Me.picOK.TabStop = False
        Me.picOK.Visible = False
        '
        'picWarn
        '
        Me.picWarn.Image = CType(resources.GetObject("picWarn.Image"), System.Drawing.Image)
        Me.picWarn.Location = New System.Drawing.Point(656, 24)
        Me.picWarn.Name = "picWarn"
        Me.picWarn.Size = New System.Drawing.Size(24, 24)
        Me.picWarn.TabIndex = 3
        Me.picWarn.TabStop = False
        Me.picWarn.Visible = False
        '
        'picError
        '
        Me.picError.Image = CType(resources.GetObject("picError.Image"), System.Drawing.Image)
        Me.picError.Location = New System.Drawing.Point(624, 24)
        Me.picError.Name = "picError"
        Me.picError.Size = New System.Drawing.Size(24, 24)
        Me.picError.TabIndex = 2
        Me.picError.TabStop = False
        Me.picError.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 48)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "There are no errors in your current configuration."
        '
        'pbStatus
        '
        Me.pbStatus.Image = CType(resources.GetObject("pbStatus.Image"), System.Drawing.Image)
        Me.pbStatus.Location = New System.Drawing.Point(16, 24)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(48, 48)
        Me.pbStatus.TabIndex = 0
        Me.pbStatus.TabStop = False
        '
        'ilStatus
        '
        Me.ilStatus.ImageStream = CType(resources.GetObject("ilStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.ilStatus.Images.SetKeyName(0, "OK")
        Me.ilStatus.Images.SetKeyName(1, "warn")
        Me.ilStatus.Images.SetKeyName(2, "error")
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsPanel.BackColor = System.Drawing.Color.White
        Me.SettingsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SettingsPanel.Controls.Add(Me.Label2)
        Me.SettingsPanel.Location = New System.Drawing.Point(8, 88)
        Me.SettingsPanel.Name = "SettingsPanel"
        Me.SettingsPanel.Size = New System.Drawing.Size(778, 392)
        Me.SettingsPanel.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select the settings above that you want to change."
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(794, 575)
        Me.Controls.Add(Me.SettingsPanel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simple Surf 3 Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsPanel.ResumeLayout(False)
        Me.SettingsPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pbStatus As System.Windows.Forms.PictureBox
    Friend WithEvents ilStatus As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbWebPages As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUserInterface As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLogsandFiles As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdminstrator As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents SettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picWarn As System.Windows.Forms.PictureBox
    Friend WithEvents picError As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents tsbReset As System.Windows.Forms.ToolStripButton

End Class
