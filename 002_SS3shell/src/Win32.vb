''' <summary>
''' Declares the kernel32 functions for opening a named event, signalling it and closing its handle,
''' together with access-right values that can be passed to OpenEvent.
''' </summary>
Public Class Win32

    Enum EventAccessRights As Integer
        EVENT_ALL_ACCESS = &H1F0003
        EVENT_MODIFY_STATE = &H2
    End Enum

    Declare Function OpenEvent Lib "kernel32.dll" ( _
    ByVal dwDesiredAcess As UInteger, ByVal bInheritHandle As Boolean, _
    ByVal lpName As String) As IntPtr

    Declare Function SetEvent Lib "kernel32.dll" (ByVal hEevent As IntPtr) As Boolean
    Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As IntPtr) As Boolean
End Class
