''' <summary>
''' Blocked file types (ListBox1) and allowed websites (ListBox2). Each button works on the list
''' that modWebRestrictions holds, then its box is redrawn from it.
''' </summary>
Public Class ucWebRestrictions

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty box adds nothing, but the list is still redrawn, so ListBox1 always shows the
        ' current state of the held list.
        If TextBox1.Text <> "" Then AddExtension(TextBox1.Text)
        ListRFSFiles(ListBox1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This removes the entry whose text is selected in ListBox1.
        RemoveExtension(ListBox1.Text)
        ListRFSFiles(ListBox1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ClearExtensions()
        ListRFSFiles(ListBox1)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The list is redrawn even when the dialog is cancelled and nothing was imported.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then ImportFilesFromFile(OpenFileDialog1.FileName)
        ListRFSFiles(ListBox1)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' This replaces or extends the held list with the built-in defaults, and the box below
        ' then shows the result.
        LoadDefaultExtension()
        ListRFSFiles(ListBox1)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Sites follow the same rules as file types: empty text is skipped, and ListBox2 is
        ' redrawn after every button.
        If TextBox2.Text <> "" Then AddWebsite(TextBox2.Text)
        ListRFSSites(ListBox2)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        RemoveWebsite(ListBox2.Text)
        ListRFSSites(ListBox2)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ClearWebsites()
        ListRFSSites(ListBox2)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The same OpenFileDialog1 serves both imports, so it opens where the last import left it.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then ImportSitesFromFile(OpenFileDialog1.FileName)
        ListRFSSites(ListBox2)
    End Sub
End Class
