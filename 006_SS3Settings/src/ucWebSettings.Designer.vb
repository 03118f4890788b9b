<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWebSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWebSettings))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.UcBasicWebSettings1 = New SS3Settings.ucBasicWebSettings
        Me.UcSearchSettings1 = New SS3Settings.ucSearchSettings
        Me.UcMailSettings1 = New SS3Settings.ucMailSettings
        Me.UcWebRestrictions1 = New SS3Settings.ucWebRestrictions
        Me.UcCustomButtons1 = New SS3Settings.ucCustomButtons
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 376)
        Me.Panel1.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(0, 288)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 56)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Custom Buttons"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(0, 224)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 56)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Web Restrictions"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Web Settings"
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(0, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 56)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Mail Settings"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(0, 96)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 56)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Search Settings"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(0, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 56)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Basic Settings"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UcBasicWebSettings1
        '
        Me.UcBasicWebSettings1.BackColor = System.Drawing.Color.White
        Me.UcBasicWebSettings1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcBasicWebSettings1.Location = New System.Drawing.Point(134, 8)
        Me.UcBasicWebSettings1.Name = "UcBasicWebSettings1"
        Me.UcBasicWebSettings1.Size = New System.Drawing.Size(632, 376)
        Me.UcBasicWebSettings1.TabIndex = 1
        '
        'UcSearchSettings1
        '
        Me.UcSearchSettings1.BackColor = System.Drawing.Color.White
        Me.UcSearchSettings1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcSearchSettings1.Location = New System.Drawing.Point(134, 8)
        Me.UcSearchSettings1.Name = "UcSearchSettings1"
        Me.UcSearchSettings1.Size = New System.Drawing.Size(632, 376)
        Me.UcSearchSettings1.TabIndex = 2
        '
        'UcMailSettings1
        '
        Me.UcMailSettings1.BackColor = System.Drawing.Color.White
        Me.UcMailSettings1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcMailSettings1.Location = New System.Drawing.Point(134, 8)
        Me.UcMailSettings1.Name = "UcMailSettings1"
        Me.UcMailSettings1.Size = New System.Drawing.Size(632, 376)
        Me.UcMailSettings1.TabIndex = 3
        '
        'UcWebRestrictions1
        '
        Me.UcWebRestrictions1.BackColor = System.Drawing.Color.White
        Me.UcWebRestrictions1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcWebRestrictions1.Location = New System.Drawing.Point(134, 8)
        Me.UcWebRestrictions1.Name = "UcWebRestrictions1"
        Me.UcWebRestrictions1.Size = New System.Drawing.Size(632, 376)
        Me.UcWebRestrictions1.TabIndex = 4
        '
        'UcCustomButtons1
        '
        Me.UcCustomButtons1.BackColor = System.Drawing.Color.White
        Me.UcCustomButtons1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcCustomButtons1.Location = New System.Drawing.Point(136, 8)
        Me.UcCustomButtons1.Name = "UcCustomButtons1"
        Me.UcCustomButtons1.Size = New System.Drawing.Size(632, 376)
        Me.UcCustomButtons1.TabIndex = 5
        '
        'ucWebSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UcBasicWebSettings1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UcSearchSettings1)
        Me.Controls.Add(Me.UcMailSettings1)
        Me.Controls.Add(Me.UcWebRestrictions1)
        Me.Controls.Add(Me.UcCustomButtons1)
        Me.Name = "ucWebSettings"
        Me.Size = New System.Drawing.Size(776, 392)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents UcBasicWebSettings1 As SS3Settings.ucBasicWebSettings
    Friend WithEvents UcSearchSettings1 As SS3Settings.ucSearchSettings
    Friend WithEvents UcMailSettings1 As SS3Settings.ucMailSettings
    Friend WithEvents UcWebRestrictions1 As SS3Settings.ucWebRestrictions
    Friend WithEvents UcCustomButtons1 As SS3Settings.ucCustomButtons

End Class
