Public Class frmMsgBox
    Private msgTimer As System.Timers.Timer

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        msgTimer.Dispose()
        Me.Close()
    End Sub

    Private Sub butOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.MouseEnter
        butOK.Image = imglistButtons.Images("OK Over")
    End Sub

    Private Sub butOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.MouseLeave
        butOK.Image = imglistButtons.Images("OK")
    End Sub

    Private Sub frmMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono sizes a form without a control box as if it had no caption bar, which then takes
        ' the bottom of the form: keep the designed client size.
        Me.ClientSize = New Size(418, 133)
        ' System.Timers.Timer raises Elapsed on a thread-pool thread, so closing goes through
        ' BeginInvoke.
        msgTimer = New System.Timers.Timer(Integer.MaxValue)
        AddHandler msgTimer.Elapsed, AddressOf OnTimedEvent
        ' 20000 ms closes the box after twenty seconds.
        msgTimer.Interval = 20000
        msgTimer.Enabled = True
    End Sub

    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        ' BeginInvoke fails once the form's handle is gone, for example after OK closed it; that
        ' is ignored.
        Try
            Me.BeginInvoke(New InvokeDelegate(AddressOf Me.InvokeMethod))
        Catch ex As Exception

        End Try
    End Sub


    Delegate Sub InvokeDelegate()

    Sub InvokeMethod()
        ' Stops the timer so it does not raise Elapsed again.
        msgTimer.Enabled = False
        msgTimer.Dispose()
        Me.Close()
    End Sub

End Class
