''' <summary>
''' The folders for config3.xml and the logs, kept in MyRegistry; Save writes them to the registry.
''' </summary>
Public Class ucLogsAndFiles

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        MyRegistry.sConfigPath = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        MyRegistry.sLogPath = TextBox2.Text
    End Sub
End Class
