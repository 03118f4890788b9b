''' <summary>
''' Edits one text value, usually a file path, kept as the first line of vpn.ini in a CDvpnSv folder
''' under the all-users data area. Button3's Enabled state doubles as the unsaved-changes flag: text
''' changes set it, loading and saving clear it, and Button2 confirms before closing only while it
''' is set.
''' </summary>
Public Class frmVPN
    Dim sPath As String = ""
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.Button3.Enabled Then
            If MsgBox("Exit without saving?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "VPN Settings") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub frmVPN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The helper yields the parent of the all-users data folder with "ShellSettings" removed.
        sPath = fGetALLUSERSApplicationDataPath("ShellSettings") & "CDvpnSv\vpn.ini"

        Dim sVal As String = ""

        ' Any read failure is ignored, leaving the box blank.
        Try
            Dim objReader As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(sPath)
            sVal = objReader.ReadLine()
            objReader.Close()
        Catch ex As Exception

        End Try

        Me.TextBox1.Text = sVal
        ' Setting the text fired TextChanged and enabled Button3, so it is cleared afterwards.
        Me.Button3.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sDir As String = fGetALLUSERSApplicationDataPath("ShellSettings") & "CDvpnSv"
        If Not My.Computer.FileSystem.DirectoryExists(sDir) Then
            My.Computer.FileSystem.CreateDirectory(sDir)
        End If
        Dim oW As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(sPath, False)
        oW.WriteLine(Me.TextBox1.Text)
        oW.Close()
        Me.Button3.Enabled = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Me.Button3.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            ' Cancel keeps the text; a chosen file fires TextChanged, marking it unsaved.
            Me.TextBox1.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

End Class
