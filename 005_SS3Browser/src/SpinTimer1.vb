''' <summary>
''' Animates a spinner by putting images from ImageList1 into PictureBox1 every 80 ms while the form
''' is open. The timer raises Elapsed on a pool thread, so OnTimedEvent posts InvokeMethod to the UI
''' thread with BeginInvoke. The timer is stopped when the form is disposed.
''' </summary>
Public Class SpinTimer1
    Dim sTmp As String = ""
    Dim aTimer As System.Timers.Timer
    Dim nCount As Integer

    Private Sub SpinTimer1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Me.aTimer IsNot Nothing Then Me.aTimer.Stop()

    End Sub

    Private Sub SpinTimer1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nCount = 10000
        aTimer = New System.Timers.Timer(10000)
        AddHandler aTimer.Elapsed, AddressOf OnTimedEvent
        aTimer.Interval = 80
        aTimer.Enabled = True

    End Sub

    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            Me.PictureBox1.BeginInvoke(New InvokeDelegate(AddressOf InvokeMethod))
        Catch ex As Exception
        End Try

    End Sub

    Public Sub InvokeMethod()

        nCount += 1
        ' Wraps the frame number so the keys run from spintimer10001 to spintimer10011: from 10011
        ' the increment gives 10012, which resets to 10001.
        If nCount = 10012 Then
            nCount = 10001
        End If

        sTmp = "spintimer" & nCount.ToString

        PictureBox1.Image = ImageList1.Images(sTmp)

        Me.PictureBox1.Update()

    End Sub

    Public Delegate Sub InvokeDelegate()

End Class
