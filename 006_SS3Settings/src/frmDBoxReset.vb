Public Class frmDBoxReset

    ''' <summary>
    ''' Puts MyConfig (and MyRegistry, for the two restores) back to the chosen copy; frmMain then
    ''' reloads the list files and the pages.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If RadioButton1.Checked Then
            MyConfig = DefaultReset()
        ElseIf RadioButton2.Checked Then
            MyConfig = LastSavedConfig
            MyRegistry = LastSavedReg
        Else
            MyConfig = BackUpConfig
            MyRegistry = BackupReg
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
