Imports NUnit.Framework
Imports ShellSettings

<TestFixture>
Public Class ShellSettingsTests
    ''' <summary>
    ''' Path of the file the form reads and writes. Both tests share it, so the second deletes the
    ''' folder first.
    ''' </summary>
    Private ReadOnly sIni As String = modGobsSettings.fGetALLUSERSApplicationDataPath("ShellSettings") & "CDvpnSv\vpn.ini"

    <Test>
    Public Sub LoadShowsFirstLineAndSaveWritesTheBox()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sIni))
        IO.File.WriteAllLines(sIni, {"C:\Hamachi\hamachi.exe", "second line"})
        Using f As New frmVPN
            f.Show()
            Assert.That(f.TextBox1.Text, [Is].EqualTo("C:\Hamachi\hamachi.exe"))
            ' Save stays disabled until the text changes and disables itself again after saving.
            Assert.That(f.Button3.Enabled, [Is].False)
            f.TextBox1.Text = "D:\VPN\hamachi.exe"
            Assert.That(f.Button3.Enabled, [Is].True)
            f.Button3.PerformClick()
            Assert.That(f.Button3.Enabled, [Is].False)
        End Using
        ' Only the first line was loaded, so saving leaves just the box text and drops the second
        ' line.
        Assert.That(IO.File.ReadAllLines(sIni), [Is].EqualTo({"D:\VPN\hamachi.exe"}))
    End Sub

    <Test>
    Public Sub SaveCreatesTheMissingFolder()
        ' Removing the folder means Save has to create it.
        If IO.Directory.Exists(IO.Path.GetDirectoryName(sIni)) Then IO.Directory.Delete(IO.Path.GetDirectoryName(sIni), True)
        Using f As New frmVPN
            f.Show()
            Assert.That(f.TextBox1.Text, [Is].Empty)
            f.TextBox1.Text = "E:\hamachi.exe"
            f.Button3.PerformClick()
        End Using
        Assert.That(IO.File.ReadAllLines(sIni), [Is].EqualTo({"E:\hamachi.exe"}))
    End Sub
End Class
