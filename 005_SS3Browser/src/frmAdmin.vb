Public Class frmAdmin

    Private Sub frmAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim bTmp As Boolean = fBootLog(0, "Administrator log in started", modFileRoutines.StatusCode.AdminLogIn)
        MethodComboBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The list holds the close actions in CloseMode order from cmEnd, so the chosen index plus one
    ''' is the CloseMode. A wrong name or password leaves nAdminMethod as it was.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim bTmp As Boolean
        If UsernameTextBox.Text = sAUN And PasswordTextBox.Text = sAPW Then
            nAdminMethod = MethodComboBox.SelectedIndex + 1
            bTmp = fBootLog(0, "Administrator log in accepted: " & nAdminMethod.ToString, modFileRoutines.StatusCode.AdminOK)
        Else
            bTmp = fBootLog(1, "Administrator log in refused: wrong name or password", modFileRoutines.StatusCode.AdminBadPW)
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Dim bTmp As Boolean = fBootLog(0, "Administrator log in cancelled", modFileRoutines.StatusCode.AdminCancel)
        Me.Close()
    End Sub

End Class
