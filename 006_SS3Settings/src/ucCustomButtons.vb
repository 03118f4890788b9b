''' <summary>
''' Pages for the three custom buttons; PictureBox1, 3 and 5 show which buttons are on. A toolbar
''' click takes no focus, so the boxes are copied as they change as well as on leaving the page.
''' </summary>
Public Class ucCustomButtons

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        If sender Is TextBox1 Then MyConfig.urlCustom1 = TextBox1.Text
        If sender Is TextBox2 Then MyConfig.urlCustom2 = TextBox2.Text
        If sender Is TextBox3 Then MyConfig.urlCustom3 = TextBox3.Text
    End Sub
End Class
