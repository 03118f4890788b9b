Public Class frmLogOff
    Private msgTimer As System.Timers.Timer

    Private Sub frmLogOff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono sizes a form without a control box as if it had no caption bar, which then takes
        ' the bottom of the form: keep the designed client size.
        Me.ClientSize = New Size(312, 98)
        ' Closes itself after three seconds the way frmMsgBox does: Elapsed runs on a thread-pool
        ' thread, so closing goes through BeginInvoke.
        msgTimer = New System.Timers.Timer(3000)
        AddHandler msgTimer.Elapsed, AddressOf OnTimedEvent
        msgTimer.Enabled = True
    End Sub

    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            Me.BeginInvoke(New InvokeDelegate(AddressOf Me.InvokeMethod))
        Catch ex As Exception

        End Try
    End Sub

    Delegate Sub InvokeDelegate()

    Sub InvokeMethod()
        msgTimer.Enabled = False
        msgTimer.Dispose()
        Me.Close()
    End Sub

End Class
