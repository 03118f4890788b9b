''' <summary>
''' Shuts down, restarts or logs off Windows from managed code. Each public method first enables the
''' shutdown privilege on the current process token through AdjustToken, then calls ExitWindowsEx
''' with one of the EWX flag values. That order matters because the exit request needs the privilege
''' already enabled.
''' </summary>
Public Class PFdotNet

    Private Const EWX_LOGOFF As Integer = 0
    Private Const EWX_SHUTDOWN As Integer = 1
    Private Const EWX_REBOOT As Integer = 2
    Private Const EWX_FORCE As Integer = 4
    Private Const EWX_POWEROFF As Integer = 8

    ''' <summary>
    ''' Laid out as two 32-bit integers so it matches the 64-bit locally unique identifier that the
    ''' API fills in.
    ''' </summary>
    Private Structure LUID
        Dim UsedPart As Integer
        Dim IgnoredForNowHigh32BitPart As Integer
    End Structure

    ''' <summary>
    ''' Has room for exactly one privilege entry inline, which is why PrivilegeCount is set to 1
    ''' below.
    ''' </summary>
    Private Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Integer
        Dim TheLuid As LUID
        Dim Attributes As Integer
    End Structure

    Private Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Integer

    Private Declare Function LookupPrivilegeValue Lib "advapi32" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Integer

    Private Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Boolean, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Integer) As Integer

    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer

    Private Declare Function ExitWindowsEx Lib "user32" (ByVal shutdownType As Integer, ByVal dwReserved As Integer) As Integer

    Private Sub AdjustToken()
        Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
        Const TOKEN_QUERY As Integer = &H8
        Const SE_PRIVILEGE_ENABLED As Integer = &H2

        Dim hdlProcessHandle As IntPtr = Process.GetCurrentProcess().Handle
        Dim hdlTokenHandle As IntPtr
        ' The token is opened with adjust and query rights, the access needed to change its
        ' privileges.
        OpenProcessToken(hdlProcessHandle, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hdlTokenHandle)

        Dim lBufferNeeded As Integer
        Dim tkp As TOKEN_PRIVILEGES
        Dim tkpNewButIgnored As TOKEN_PRIVILEGES
        Dim tmpLuid As LUID

        LookupPrivilegeValue("", "SeShutdownPrivilege", tmpLuid)

        tkp.PrivilegeCount = 1
        tkp.TheLuid = tmpLuid
        tkp.Attributes = SE_PRIVILEGE_ENABLED

        ' Len gives the structure size in bytes, which tells the API how large the previous-state
        ' buffer is. The token handle is needed only for this adjustment and is closed right
        ' after.
        AdjustTokenPrivileges(hdlTokenHandle, False, tkp, Len(tkpNewButIgnored), tkpNewButIgnored, lBufferNeeded)
        CloseHandle(hdlTokenHandle)
    End Sub

    Public Sub RebootPC()
        AdjustToken()
        ExitWindowsEx(EWX_REBOOT, 0)
    End Sub

    Public Sub ShutdownPC()
        AdjustToken()
        ExitWindowsEx(EWX_POWEROFF, 0)
    End Sub

    Public Sub LogOffPC()
        AdjustToken()
        ExitWindowsEx(EWX_LOGOFF, 0)
    End Sub

End Class
