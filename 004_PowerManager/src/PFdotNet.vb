''' <summary>
''' Asks Windows to reboot, power off or log off the current session. Each public method first
''' enables the shutdown privilege on this process's token through AdjustToken, then calls
''' ExitWindowsEx with one flag and a zero second argument. The structures mirror the Win32 layouts
''' that the advapi32 calls fill and read, so their field order must stay as declared.
''' </summary>
Public Class PFdotNet

    Private Structure LUID
        Dim UsedPart As Integer
        Dim IgnoredForNowHigh32BitPart As Integer
    End Structure

    ''' <summary>
    ''' One-entry privilege list: the count field, then a single LUID and its attributes, matching
    ''' the native layout when PrivilegeCount is 1.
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

    Private Const EWX_LOGOFF As Integer = 0
    Private Const EWX_SHUTDOWN As Integer = 1
    Private Const EWX_REBOOT As Integer = 2
    Private Const EWX_FORCE As Integer = 4
    Private Const EWX_POWEROFF As Integer = 8

    Private Sub AdjustToken()

        Dim hdlProcessHandle As IntPtr
        Dim hdlTokenHandle As IntPtr
        Dim tmpLuid As LUID
        Dim tkp As TOKEN_PRIVILEGES
        Dim tkpNewButIgnored As TOKEN_PRIVILEGES
        Dim lBufferNeeded As Integer

        hdlProcessHandle = Process.GetCurrentProcess.Handle
        Call OpenProcessToken(hdlProcessHandle, (&H20 Or &H8), hdlTokenHandle)

        Call LookupPrivilegeValue("", "SeShutdownPrivilege", tmpLuid)
        tkp.PrivilegeCount = 1
        tkp.TheLuid = tmpLuid
        tkp.Attributes = &H2

        ' Passing False as the second argument changes only the privilege listed in tkp and does
        ' not disable all privileges. The previous state is written into the ignored buffer, whose
        ' size is given by Len.
        Call AdjustTokenPrivileges(hdlTokenHandle, False, tkp, Len(tkpNewButIgnored), tkpNewButIgnored, lBufferNeeded)
        Call CloseHandle(hdlTokenHandle)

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
