<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBox))
        Me.MsgIcon = New System.Windows.Forms.PictureBox
        Me.MsgLabel = New System.Windows.Forms.Label
        Me.imglistButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.butOK = New System.Windows.Forms.PictureBox
        Me.imglistIcons = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.MsgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MsgIcon
        '
        Me.MsgIcon.Location = New System.Drawing.Point(16, 8)
        Me.MsgIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.MsgIcon.Name = "MsgIcon"
        Me.MsgIcon.Size = New System.Drawing.Size(50, 50)
        Me.MsgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.MsgIcon.TabIndex = 0
        Me.MsgIcon.TabStop = False
        '
        'MsgLabel
        '
        Me.MsgLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgLabel.Location = New System.Drawing.Point(80, 8)
        Me.MsgLabel.Name = "MsgLabel"
        Me.MsgLabel.Size = New System.Drawing.Size(320, 64)
        Me.MsgLabel.TabIndex = 1
        Me.MsgLabel.Text = "MsgLabel"
        '
        'imglistButtons
        '
        Me.imglistButtons.ImageStream = CType(resources.GetObject("imglistButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglistButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.imglistButtons.Images.SetKeyName(0, "OK")
        Me.imglistButtons.Images.SetKeyName(1, "OK Over")
        '
        'butOK
        '
        Me.butOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butOK.Image = CType(resources.GetObject("butOK.Image"), System.Drawing.Image)
        Me.butOK.Location = New System.Drawing.Point(184, 80)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(48, 48)
        Me.butOK.TabIndex = 2
        Me.butOK.TabStop = False
        '
        'imglistIcons
        '
        Me.imglistIcons.ImageStream = CType(resources.GetObject("imglistIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglistIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imglistIcons.Images.SetKeyName(0, "1")
        Me.imglistIcons.Images.SetKeyName(1, "2")
        Me.imglistIcons.Images.SetKeyName(2, "3")
        Me.imglistIcons.Images.SetKeyName(3, "4")
        '
        'frmMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(418, 133)
        Me.ControlBox = False
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.MsgLabel)
        Me.Controls.Add(Me.MsgIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        CType(Me.MsgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MsgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MsgLabel As System.Windows.Forms.Label
    Friend WithEvents imglistButtons As System.Windows.Forms.ImageList
    Friend WithEvents butOK As System.Windows.Forms.PictureBox
    Friend WithEvents imglistIcons As System.Windows.Forms.ImageList
End Class
