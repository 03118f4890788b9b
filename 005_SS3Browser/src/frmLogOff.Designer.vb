<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogOff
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
        Me.SpinTimer11 = New SS3Browser.SpinTimer1
        Me.MsgLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'SpinTimer11
        '
        Me.SpinTimer11.Location = New System.Drawing.Point(16, 16)
        Me.SpinTimer11.Name = "SpinTimer11"
        Me.SpinTimer11.Size = New System.Drawing.Size(66, 66)
        Me.SpinTimer11.TabIndex = 0
        '
        'MsgLabel
        '
        Me.MsgLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgLabel.Location = New System.Drawing.Point(96, 16)
        Me.MsgLabel.Name = "MsgLabel"
        Me.MsgLabel.Size = New System.Drawing.Size(200, 66)
        Me.MsgLabel.TabIndex = 1
        Me.MsgLabel.Text = "Please wait..."
        Me.MsgLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmLogOff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(312, 98)
        Me.ControlBox = False
        Me.Controls.Add(Me.MsgLabel)
        Me.Controls.Add(Me.SpinTimer11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLogOff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SpinTimer11 As SS3Browser.SpinTimer1
    Friend WithEvents MsgLabel As System.Windows.Forms.Label
End Class
