Public Class frmVerifying

    Private Sub frmVerifying_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono sizes a form without a control box as if it had no caption bar, which then takes
        ' the bottom of the form: keep the designed client size.
        Me.ClientSize = New Size(448, 371)
    End Sub

    ''' <summary>
    ''' Button1 starts disabled and the form hides its control box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
