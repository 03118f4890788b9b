<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebTab
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WebTab))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SecureIcon = New System.Windows.Forms.PictureBox()
        Me.CloseIcon = New System.Windows.Forms.PictureBox()
        Me.LiLight = New System.Windows.Forms.PictureBox()
        Me.HiLightFocus = New System.Windows.Forms.PictureBox()
        Me.HiLightOver = New System.Windows.Forms.PictureBox()
        Me.CloseOver = New System.Windows.Forms.PictureBox()
        Me.CloseOut = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        CType(Me.SecureIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LiLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiLightFocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiLightOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.SecureIcon)
        Me.Panel2.Controls.Add(Me.CloseIcon)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(150, 24)
        Me.Panel2.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Website Name"
        Me.Label1.UseMnemonic = False
        '
        'SecureIcon
        '
        Me.SecureIcon.Image = CType(resources.GetObject("SecureIcon.Image"), System.Drawing.Image)
        Me.SecureIcon.Location = New System.Drawing.Point(112, 4)
        Me.SecureIcon.Name = "SecureIcon"
        Me.SecureIcon.Size = New System.Drawing.Size(16, 16)
        Me.SecureIcon.TabIndex = 5
        Me.SecureIcon.TabStop = False
        Me.SecureIcon.Visible = False
        '
        'CloseIcon
        '
        Me.CloseIcon.BackColor = System.Drawing.Color.Transparent
        Me.CloseIcon.Image = CType(resources.GetObject("CloseIcon.Image"), System.Drawing.Image)
        Me.CloseIcon.Location = New System.Drawing.Point(128, 4)
        Me.CloseIcon.Name = "CloseIcon"
        Me.CloseIcon.Size = New System.Drawing.Size(16, 16)
        Me.CloseIcon.TabIndex = 4
        Me.CloseIcon.TabStop = False
        '
        'LiLight
        '
        Me.LiLight.Image = CType(resources.GetObject("LiLight.Image"), System.Drawing.Image)
        Me.LiLight.Location = New System.Drawing.Point(0, 32)
        Me.LiLight.Name = "LiLight"
        Me.LiLight.Size = New System.Drawing.Size(152, 24)
        Me.LiLight.TabIndex = 8
        Me.LiLight.TabStop = False
        Me.LiLight.Visible = False
        '
        'HiLightFocus
        '
        Me.HiLightFocus.Image = CType(resources.GetObject("HiLightFocus.Image"), System.Drawing.Image)
        Me.HiLightFocus.Location = New System.Drawing.Point(-1, 46)
        Me.HiLightFocus.Name = "HiLightFocus"
        Me.HiLightFocus.Size = New System.Drawing.Size(152, 24)
        Me.HiLightFocus.TabIndex = 9
        Me.HiLightFocus.TabStop = False
        Me.HiLightFocus.Visible = False
        '
        'HiLightOver
        '
        Me.HiLightOver.Image = CType(resources.GetObject("HiLightOver.Image"), System.Drawing.Image)
        Me.HiLightOver.Location = New System.Drawing.Point(0, 64)
        Me.HiLightOver.Name = "HiLightOver"
        Me.HiLightOver.Size = New System.Drawing.Size(152, 24)
        Me.HiLightOver.TabIndex = 10
        Me.HiLightOver.TabStop = False
        Me.HiLightOver.Visible = False
        '
        'CloseOver
        '
        Me.CloseOver.BackColor = System.Drawing.Color.Transparent
        Me.CloseOver.Image = CType(resources.GetObject("CloseOver.Image"), System.Drawing.Image)
        Me.CloseOver.Location = New System.Drawing.Point(8, 96)
        Me.CloseOver.Name = "CloseOver"
        Me.CloseOver.Size = New System.Drawing.Size(16, 16)
        Me.CloseOver.TabIndex = 11
        Me.CloseOver.TabStop = False
        Me.CloseOver.Visible = False
        '
        'CloseOut
        '
        Me.CloseOut.Image = CType(resources.GetObject("CloseOut.Image"), System.Drawing.Image)
        Me.CloseOut.InitialImage = CType(resources.GetObject("CloseOut.InitialImage"), System.Drawing.Image)
        Me.CloseOut.Location = New System.Drawing.Point(32, 96)
        Me.CloseOut.Name = "CloseOut"
        Me.CloseOut.Size = New System.Drawing.Size(17, 18)
        Me.CloseOut.TabIndex = 12
        Me.CloseOut.TabStop = False
        Me.CloseOut.Visible = False
        '
        'WebTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CloseOut)
        Me.Controls.Add(Me.CloseOver)
        Me.Controls.Add(Me.HiLightOver)
        Me.Controls.Add(Me.HiLightFocus)
        Me.Controls.Add(Me.LiLight)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "WebTab"
        Me.Size = New System.Drawing.Size(151, 117)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.SecureIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LiLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiLightFocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiLightOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SecureIcon As System.Windows.Forms.PictureBox
    Friend WithEvents CloseIcon As System.Windows.Forms.PictureBox
    Friend WithEvents LiLight As System.Windows.Forms.PictureBox
    Friend WithEvents HiLightFocus As System.Windows.Forms.PictureBox
    Friend WithEvents HiLightOver As System.Windows.Forms.PictureBox
    Friend WithEvents CloseOver As System.Windows.Forms.PictureBox
    Friend WithEvents CloseOut As System.Windows.Forms.PictureBox

End Class
