Module modGobsSettings

    Public Function fGetUserApplicationDataPath(Optional ByVal sRemove As String = "") As String
        'Returns the parent folder of the user application data path, with sRemove taken out
        Dim i As Integer = 0
        Dim sBase As String = Application.UserAppDataPath
        Dim sPath As String = ""

        ' Cuts at the last "\" to drop the version folder: "C:\Data\A\ShellSettings\1.0" becomes
        ' "C:\Data\A\ShellSettings", and removing "ShellSettings" then gives "C:\Data\A\".
        For i = sBase.Length - 1 To 0 Step -1
            If sBase.Chars(i) = "\" Then
                sPath = Left(sBase, i)
                Exit For
            End If

        Next

        ' With no "\" the whole path is kept.
        If sPath = "" Then
            sPath = sBase
        End If

        ' Every occurrence of sRemove is taken out, not only the last segment.
        sPath = Replace(sPath, sRemove, "")

        Return sPath
    End Function
    
    ''' <summary>
    ''' Same rules as fGetUserApplicationDataPath, applied to the all-users folder.
    ''' </summary>
    Public Function fGetALLUSERSApplicationDataPath(Optional ByVal sRemove As String = "") As String
        'Returns the parent folder of the all users application data path, with sRemove taken out
        Dim i As Integer = 0
        Dim sBase As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
        Dim sPath As String = ""

        For i = sBase.Length - 1 To 0 Step -1
            If sBase.Chars(i) = "\" Then
                sPath = Left(sBase, i)
                Exit For
            End If

        Next

        If sPath = "" Then
            sPath = sBase
        End If

        sPath = Replace(sPath, sRemove, "")

        Return sPath
    End Function
End Module
