<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucButtonSettings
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
        Me.lblTitle = New System.Windows.Forms.Label
        Me.DefaultImage = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtText = New System.Windows.Forms.TextBox
        Me.btnDefault = New System.Windows.Forms.Button
        Me.chkVisible = New System.Windows.Forms.CheckBox
        Me.chkAutoSize = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtImage = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.chkDefaultImage = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DefaultImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(41, 13)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Button"
        '
        'DefaultImage
        '
        Me.DefaultImage.Location = New System.Drawing.Point(16, 28)
        Me.DefaultImage.Name = "DefaultImage"
        Me.DefaultImage.Size = New System.Drawing.Size(48, 48)
        Me.DefaultImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.DefaultImage.TabIndex = 1
        Me.DefaultImage.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Button text:"
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText.Location = New System.Drawing.Point(152, 28)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(176, 20)
        Me.txtText.TabIndex = 3
        '
        'btnDefault
        '
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefault.Location = New System.Drawing.Point(336, 27)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(72, 23)
        Me.btnDefault.TabIndex = 4
        Me.btnDefault.Text = "Defaults"
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'chkVisible
        '
        Me.chkVisible.AutoSize = True
        Me.chkVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVisible.Location = New System.Drawing.Point(424, 30)
        Me.chkVisible.Name = "chkVisible"
        Me.chkVisible.Size = New System.Drawing.Size(56, 17)
        Me.chkVisible.TabIndex = 5
        Me.chkVisible.Text = "Visible"
        Me.chkVisible.UseVisualStyleBackColor = True
        '
        'chkAutoSize
        '
        Me.chkAutoSize.AutoSize = True
        Me.chkAutoSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoSize.Location = New System.Drawing.Point(424, 56)
        Me.chkAutoSize.Name = "chkAutoSize"
        Me.chkAutoSize.Size = New System.Drawing.Size(69, 17)
        Me.chkAutoSize.TabIndex = 9
        Me.chkAutoSize.Text = "Auto size"
        Me.chkAutoSize.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Image file:"
        '
        'txtImage
        '
        Me.txtImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage.Location = New System.Drawing.Point(152, 54)
        Me.txtImage.Name = "txtImage"
        Me.txtImage.Size = New System.Drawing.Size(176, 20)
        Me.txtImage.TabIndex = 7
        '
        'btnBrowse
        '
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Location = New System.Drawing.Point(336, 53)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 23)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'chkDefaultImage
        '
        Me.chkDefaultImage.AutoSize = True
        Me.chkDefaultImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDefaultImage.Location = New System.Drawing.Point(152, 80)
        Me.chkDefaultImage.Name = "chkDefaultImage"
        Me.chkDefaultImage.Size = New System.Drawing.Size(128, 17)
        Me.chkDefaultImage.TabIndex = 10
        Me.chkDefaultImage.Text = "Use the default image"
        Me.chkDefaultImage.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Images|*.bmp;*.gif;*.ico;*.jpg;*.png|All files|*.*"
        '
        'ucButtonSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkDefaultImage)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtImage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkAutoSize)
        Me.Controls.Add(Me.chkVisible)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DefaultImage)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ucButtonSettings"
        Me.Size = New System.Drawing.Size(600, 108)
        CType(Me.DefaultImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents DefaultImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents chkVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSize As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImage As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents chkDefaultImage As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
