''' <summary>
''' Blocked file types (ListBox1) and allowed websites (ListBox2). Each button works on the lists
''' that modWebRestrictions holds, then both boxes are redrawn from them.
''' </summary>
Public Class ucWebRestrictions

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        If sender Is Button1 AndAlso TextBox1.Text <> "" Then AddExtension(TextBox1.Text)
        If sender Is Button2 Then RemoveExtension(ListBox1.Text)
        If sender Is Button3 Then ClearExtensions()
        If sender Is Button4 AndAlso OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso ImportFilesFromFile(OpenFileDialog1.FileName) <> 1 Then MsgBox("No file types were imported from " & OpenFileDialog1.FileName, vbExclamation, "Simple Surf 3 Settings")
        If sender Is Button5 Then LoadDefaultExtension()
        If sender Is Button6 AndAlso TextBox2.Text <> "" Then AddWebsite(TextBox2.Text)
        If sender Is Button7 Then RemoveWebsite(ListBox2.Text)
        If sender Is Button8 Then ClearWebsites()
        If sender Is Button9 AndAlso OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso ImportSitesFromFile(OpenFileDialog1.FileName) <> 1 Then MsgBox("No websites were imported from " & OpenFileDialog1.FileName, vbExclamation, "Simple Surf 3 Settings")
        ListRFSFiles(ListBox1)
        ListRFSSites(ListBox2)
    End Sub
End Class
