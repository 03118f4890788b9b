''' <summary>
''' Pages for the three custom buttons; PictureBox1, 3 and 5 show which buttons are on. A toolbar
''' click takes no focus, so the boxes are copied as they change as well as on leaving the page.
''' </summary>
Public Class ucCustomButtons

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        MyConfig.urlCustom1 = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        MyConfig.urlCustom2 = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        MyConfig.urlCustom3 = TextBox3.Text
    End Sub
End Class
