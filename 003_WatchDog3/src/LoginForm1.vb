Public Class LoginForm1

    ' OK hands the two boxes to Form1 through LogInAttempt; Cancel is the form's CancelButton.
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        LogInAttempt.sUsername = UsernameTextBox.Text
        LogInAttempt.sPassword = PasswordTextBox.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
