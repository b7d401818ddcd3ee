''' <summary>
''' Stand-in for the USB-to-EasyScale bridge driver and the TPS624xx EVM board behind it (a device
''' that can't be had here). It acts as a bridge with the EVM at address &amp;H4E attached and prints
''' each write and mode-pin change as one line on standard output. With the environment variable
''' XUSB_BRIDGE=absent it reports no bridge and no board.
''' </summary>
Public Class xUSBProtocol
    Private Const EVMAddress As Byte = &H4E
    Private _firmware As Byte()
    Private _version As String = ""

    Public Enum EasyScaleSpeed
        Speed_E2C_35kHz = 1
    End Enum

    Public Enum Status
        NoError = 0
        TargetNotFound = 1
    End Enum

    Public ReadOnly Property IsBridgeAttached() As Boolean
        Get
            Return Environment.GetEnvironmentVariable("XUSB_BRIDGE") <> "absent"
        End Get
    End Property

    Public Function targetAttached() As Boolean
        Return IsBridgeAttached
    End Function

    Public ReadOnly Property IsVersionOk() As Boolean
        Get
            Return IsBridgeAttached And _version <> ""
        End Get
    End Property

    ''' <summary>
    ''' True once the bridge has been handed its firmware by ReInitialize.
    ''' </summary>
    Public ReadOnly Property DoesUserWantToUpdateUSBBridge() As Boolean
        Get
            Return _firmware IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property ProtocolVersion() As String
        Get
            Return _version
        End Get
    End Property

    Public Sub ReInitialize(ByVal firmware As Byte(), ByVal version As String)
        _firmware = firmware
        _version = version
        Console.WriteLine("xUSB: firmware {0} bytes, version {1}, bridge attached {2}", firmware.Length, version, IsBridgeAttached)
    End Sub

    ''' <summary>
    ''' Sends one EasyScale byte; the board acknowledges it when asked to.
    ''' </summary>
    Public Function easyScale_WriteByteToRegister_V2(ByVal address As Byte, ByVal data As Byte, ByVal speed As EasyScaleSpeed, ByVal ack As Boolean, ByVal pfm As Boolean, ByRef returnAck As Boolean) As Status
        Dim delivered As Boolean = targetAttached() And address = EVMAddress
        returnAck = delivered And ack
        Console.WriteLine("xUSB: write address {0:X2} data {1:X2} speed {2} ack asked {3} ack given {4}", address, data, speed, ack, returnAck)
        If delivered Then Return Status.NoError
        Return Status.TargetNotFound
    End Function

    Public Function easyScale_ChangeModePin(ByVal enable As Boolean) As Status
        If Not targetAttached() Then Return Status.TargetNotFound
        Console.WriteLine("xUSB: mode pin {0}", enable)
        Return Status.NoError
    End Function
End Class
