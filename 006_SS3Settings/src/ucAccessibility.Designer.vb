<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAccessibility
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAccessibility))
        Me.Label1 = New System.Windows.Forms.Label
        Me.checkShowDAst = New System.Windows.Forms.CheckBox
        Me.checkShowDAstZoom = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.checkShowDAstRead = New System.Windows.Forms.CheckBox
        Me.lstBxVoices = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVoice = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Accessibility Settings"
        '
        'checkShowDAst
        '
        Me.checkShowDAst.AutoSize = True
        Me.checkShowDAst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkShowDAst.Location = New System.Drawing.Point(71, 51)
        Me.checkShowDAst.Name = "checkShowDAst"
        Me.checkShowDAst.Size = New System.Drawing.Size(138, 17)
        Me.checkShowDAst.TabIndex = 22
        Me.checkShowDAst.Text = "Show Accessibilty Panel"
        Me.checkShowDAst.UseVisualStyleBackColor = True
        '
        'checkShowDAstZoom
        '
        Me.checkShowDAstZoom.AutoSize = True
        Me.checkShowDAstZoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkShowDAstZoom.Location = New System.Drawing.Point(71, 168)
        Me.checkShowDAstZoom.Name = "checkShowDAstZoom"
        Me.checkShowDAstZoom.Size = New System.Drawing.Size(143, 17)
        Me.checkShowDAstZoom.TabIndex = 24
        Me.checkShowDAstZoom.Text = "Show Text Zoom Buttons"
        Me.checkShowDAstZoom.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(28, 168)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(37, 38)
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(28, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 38)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(28, 258)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(37, 38)
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        '
        'checkShowDAstRead
        '
        Me.checkShowDAstRead.AutoSize = True
        Me.checkShowDAstRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkShowDAstRead.Location = New System.Drawing.Point(71, 258)
        Me.checkShowDAstRead.Name = "checkShowDAstRead"
        Me.checkShowDAstRead.Size = New System.Drawing.Size(141, 17)
        Me.checkShowDAstRead.TabIndex = 26
        Me.checkShowDAstRead.Text = "Show Read Page Button"
        Me.checkShowDAstRead.UseVisualStyleBackColor = True
        '
        'lstBxVoices
        '
        Me.lstBxVoices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBxVoices.FormattingEnabled = True
        Me.lstBxVoices.Location = New System.Drawing.Point(334, 60)
        Me.lstBxVoices.Name = "lstBxVoices"
        Me.lstBxVoices.Size = New System.Drawing.Size(231, 171)
        Me.lstBxVoices.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(331, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Available voices for 'Read Page'"
        '
        'lblVoice
        '
        Me.lblVoice.AutoSize = True
        Me.lblVoice.Location = New System.Drawing.Point(331, 243)
        Me.lblVoice.Name = "lblVoice"
        Me.lblVoice.Size = New System.Drawing.Size(88, 13)
        Me.lblVoice.TabIndex = 30
        Me.lblVoice.Text = "Selected Voice : "
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(463, 323)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 23)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Set Voice"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(335, 272)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(229, 37)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.Text = "The quick brown fox jumped over the lazy dog."
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(335, 323)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 23)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "Test Voice"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(71, 85)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 31)
        Me.PictureBox4.TabIndex = 34
        Me.PictureBox4.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(109, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 39)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Cursor scroll keys are included in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Accessibility Panel by d" & _
            "efault" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and cannot be removed."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(89, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 26)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "These keys allow users to zoom the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "page text for ease of readin" & _
            "g."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(89, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 52)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Simple Surf will use the PC's voice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "synthesis system to read we" & _
            "b page" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "content to the user, note not all " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "web p" & _
            "ages are suitable for this."
        '
        'ucAccessibility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblVoice)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstBxVoices)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.checkShowDAstRead)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.checkShowDAstZoom)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.checkShowDAst)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucAccessibility"
        Me.Size = New System.Drawing.Size(632, 376)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents checkShowDAst As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents checkShowDAstZoom As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents checkShowDAstRead As System.Windows.Forms.CheckBox
    Friend WithEvents lstBxVoices As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVoice As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
