Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  The tray icons that Form1.TrayState shows (blank placeholders).
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class Resource1

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WatchDog3.Resource1", GetType(Resource1).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property tray_running() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("tray_running"), System.Drawing.Icon)
            End Get
        End Property

        Friend Shared ReadOnly Property tray_paused() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("tray_paused"), System.Drawing.Icon)
            End Get
        End Property

        Friend Shared ReadOnly Property tray_service() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("tray_service"), System.Drawing.Icon)
            End Get
        End Property

        Friend Shared ReadOnly Property tray_error() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("tray_error"), System.Drawing.Icon)
            End Get
        End Property
    End Class
End Namespace
