Public Class frmMail

    ''' <summary>
    ''' Sends from the address in TextBox1 through sMailServer. When sending fails the mail error
    ''' message is shown and the form stays open.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            Dim oSmtp As New System.Net.Mail.SmtpClient(sMailServer)
            oSmtp.Send(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text)
            Me.Close()
        Catch ex As Exception
            ShowMessage("Your e-mail could not be sent." & vbCrLf & ex.Message, MsgType.mtMailError, "Unable to send e-mail")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
