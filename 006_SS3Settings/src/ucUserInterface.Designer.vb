<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucUserInterface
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucUserInterface))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.UcBasicGUI1 = New SS3Settings.ucBasicGUI
        Me.UcToolbarButtons1 = New SS3Settings.ucToolbarButtons
        Me.UcAccessibility1 = New SS3Settings.ucAccessibility
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 376)
        Me.Panel1.TabIndex = 1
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
        Me.Button3.Location = New System.Drawing.Point(-1, 159)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 56)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Accessibility Settings"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "User Interface"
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
        Me.Button2.Text = "Toolbar Buttons"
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
        Me.Button1.Text = "Basic GUI Settings"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UcBasicGUI1
        '
        Me.UcBasicGUI1.BackColor = System.Drawing.Color.White
        Me.UcBasicGUI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcBasicGUI1.Location = New System.Drawing.Point(136, 8)
        Me.UcBasicGUI1.Name = "UcBasicGUI1"
        Me.UcBasicGUI1.Size = New System.Drawing.Size(632, 376)
        Me.UcBasicGUI1.TabIndex = 3
        '
        'UcToolbarButtons1
        '
        Me.UcToolbarButtons1.AutoScroll = True
        Me.UcToolbarButtons1.BackColor = System.Drawing.Color.White
        Me.UcToolbarButtons1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcToolbarButtons1.Location = New System.Drawing.Point(136, 8)
        Me.UcToolbarButtons1.Name = "UcToolbarButtons1"
        Me.UcToolbarButtons1.Size = New System.Drawing.Size(632, 376)
        Me.UcToolbarButtons1.TabIndex = 2
        '
        'UcAccessibility1
        '
        Me.UcAccessibility1.BackColor = System.Drawing.Color.White
        Me.UcAccessibility1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcAccessibility1.Location = New System.Drawing.Point(136, 8)
        Me.UcAccessibility1.Name = "UcAccessibility1"
        Me.UcAccessibility1.Size = New System.Drawing.Size(632, 376)
        Me.UcAccessibility1.TabIndex = 4
        '
        'ucUserInterface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UcBasicGUI1)
        Me.Controls.Add(Me.UcToolbarButtons1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UcAccessibility1)
        Me.Name = "ucUserInterface"
        Me.Size = New System.Drawing.Size(776, 392)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UcToolbarButtons1 As SS3Settings.ucToolbarButtons
    Friend WithEvents UcBasicGUI1 As SS3Settings.ucBasicGUI
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents UcAccessibility1 As SS3Settings.ucAccessibility
End Class
