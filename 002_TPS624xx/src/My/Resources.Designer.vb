Option Strict On
Option Explicit On


Namespace My.Resources
    
    ''' <summary>
    ''' The program's resources: v18_2_1 is the USB bridge firmware image that Device.Open_USB_Bridge
    ''' hands to the bridge (a blank placeholder here, see the README).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TPS624xx.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property
        
        Friend ReadOnly Property v18_2_1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("v18_2_1"), Byte())
            End Get
        End Property
    End Module
End Namespace
