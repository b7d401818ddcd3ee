''' <summary>
''' Keeps a virtual copy of the three register bytes and sends a write to the board only when the
''' bridge and EVM checks pass.
''' </summary>
<Serializable()> Public Class Device
    Dim tpsController As Controller
    ''' <summary>
    ''' Not serialized, so after deserialization this is Nothing until CreatNewConnector runs.
    ''' </summary>
    <NonSerialized()> Private MyConnector As xUSBProtocol.xUSBProtocol
    Enum DEFSLEW_Type
        ''' <summary>
        ''' 150 Volts per microS
        ''' </summary>
        ''' <remarks></remarks>
        _150Volts_microS
        ''' <summary>
        ''' 300 Volts per microS
        ''' </summary>
        ''' <remarks></remarks>
        _300Volts_microS
        ''' <summary>
        ''' 600 Volts per microS
        ''' </summary>
        ''' <remarks></remarks>
        _600Volts_microS
        ''' <summary>
        ''' 1200 Volts per microS
        ''' </summary>
        ''' <remarks></remarks>
        _1200Volts_microS
        ''' <summary>
        ''' 2400 Volts per microS
        ''' </summary>
        ''' <remarks></remarks>
        _2400Volts_microS
        _4800Volts_microS
        _9600Volts_microS
        _Immediate
    End Enum

    Enum EN_SYNC_Type
        ''' <summary>
        ''' Disable Synchrnoization to external clock signal
        ''' </summary>
        ''' <remarks></remarks>
        Disable_Synchrnoization_to_external_clock_signal
        ''' <summary>
        ''' Enable Synchronization to external clock signal 
        ''' </summary>
        ''' <remarks></remarks>
        Enable_Synchronization_to_external_clock_signal
    End Enum

    Enum EN_DCDC_Type
        ''' <summary>
        ''' Device in Shutdown regardless of EN signal
        ''' </summary>
        ''' <remarks></remarks>
        Device_in_Shutdown_regardless_of_EN_signal
        ''' <summary>
        ''' Device enabled when EN pin tied high
        ''' </summary>
        ''' <remarks></remarks>
        Device_enabled_when_EN_pin_tied_high
    End Enum

    Enum MODE_CTRL_Type
        Operation_Follows_MODE0_MODE1
        Light_PFM_with_auto_transition_to_PWM
        Forced_PWM
        Fast_PFM_with_auto_transition_to_PWM
    End Enum

    Enum LightPFM_Optimize_Type
        LightPFMoptimized_220uH_inductor
        LightPFMoptimized_100uH_inductor
    End Enum

    Enum OUTPUT_DISCHARGE_Type
        The_dc_dc_output_capacitor_is_not_actively_discharged_when_the_converter_is_disabled
        The_dc_dc_output_capacitor_is_actively_discharged_when_the_converter_is_disabled
    End Enum

    Enum HW_nSW_Type
        Output_voltage_controlled_by_software_to_the_value_defined_in_VSEL1
        Output_voltage_controlled_by_VSEL_pin
    End Enum

    Enum GO_Type
        No_change_in_the_Output_voltage
        ''' <summary>
        ''' The Output voltage is changed with the ramp rate defined in DEFSLEW with the value defined in VSEL0 or VSEL1 selected by the VSEL pin.
        ''' </summary>
        ''' <remarks></remarks>
        The_Output_voltage_is_changed_with_the_ramp_rate_defined_in_DEFSLEW
    End Enum

    Enum PLL_MULT_Type
        _3000KHz
        _1500KHz
        _1000Khz
        _750KHz
    End Enum

    Enum Mode1_Type
        Forced_PWM
        Fast_PFM_with_auto_transition_to_PWM
    End Enum

    Enum Mode0_Type
        Light_PFM_with_auto_transition_to_PWM
        Fast_PFM_with_auto_transition_to_PWM
    End Enum

    Private Const HardwareAddress As Byte = &H4E ' This is 1001 110 + R/W bit.

    <NonSerialized()> _
    Private Const _FirmwareFamilyCode As Byte = &H12 '^Hex 0x12 = Decimal 18, is equivalent to TPS62400/02
    <NonSerialized()> _
    Private Const _FirmwareMajorVersion As Byte = 2
    <NonSerialized()> _
    Private Const _FirmwareMinorVersion As Byte = 1

    Private _busSpeed As xUSBProtocol.xUSBProtocol.EasyScaleSpeed = xUSBProtocol.xUSBProtocol.EasyScaleSpeed.Speed_E2C_35kHz   'Default to 1; for 35KHz
    ''' <summary>
    ''' Not serialized, so a deserialized Device reads False until Open_USB_Bridge runs again.
    ''' </summary>
    <NonSerialized()> _
    Private _isDeviceOperational As Boolean = False

    ''' <summary>
    ''' Bits 6:5 select the register: 0x80 gives 00 (DEF_1_Low), 0xA0 gives 01 (DEF_1_High) and 0xC0
    ''' gives 10 (DEF_2). Bit 7 is set in all three.
    ''' </summary>
    Private _DEF_1_Low As Byte = &H80

    Private _DEF_1_High As Byte = &HA0
    Private _DEF_2 As Byte = &HC0

    ''' <summary>
    ''' Overwritten by bit 7 of every byte accepted by WriteByteToVirtualDevice.
    ''' </summary>
    Private _Ack As Boolean = True
    Private _PFM_Mode As Boolean = True


    Public Sub New(ByVal ControllerPN As String)
        'Call the Controller class with a PN and set the properties
        tpsController = New Controller(ControllerPN)
        'Now set the namespace values to correct values
        SetDefaultValues()

        MyConnector = New xUSBProtocol.xUSBProtocol

        _isDeviceOperational = False

    End Sub

    Public ReadOnly Property IsDeviceOperational() As Boolean
        Get
            Return _isDeviceOperational
        End Get
    End Property

    Public Property Ack() As Boolean
        Get
            Return _Ack
        End Get
        Set(ByVal value As Boolean)
            _Ack = value
        End Set
    End Property


    ReadOnly Property DEF_1_Low() As Byte
        Get
            Return _DEF_1_Low
        End Get
    End Property

    ReadOnly Property DEF_1_High() As Byte
        Get
            Return _DEF_1_High
        End Get
    End Property

    ReadOnly Property DEF_2() As Byte

        Get
            Return _DEF_2
        End Get
    End Property
    Public Property PFM_Mode() As Boolean
        Get
            Return _PFM_Mode
        End Get
        Set(ByVal value As Boolean)
            _PFM_Mode = value
        End Set
    End Property

    ReadOnly Property USB_Bridge_Status() As Boolean
        Get
            'Check the USB-I2C bridge
            Return MyConnector.targetAttached()
        End Get
    End Property

    ReadOnly Property EVM_Device_Status() As Boolean
        Get
            Return (MyConnector.targetAttached)
        End Get
    End Property

    ReadOnly Property IsBridgeAttached() As Boolean
        Get
            Return MyConnector.IsBridgeAttached
        End Get
    End Property


    ReadOnly Property BridgeVersion() As String
        Get
            Return MyConnector.ProtocolVersion

        End Get
    End Property

    ReadOnly Property BridgeVersionNeeded() As String
        Get
            ' CStr of a Byte is decimal, so this gives "18.2.1".
            Return CStr(_FirmwareFamilyCode) + "." + CStr(_FirmwareMajorVersion) + "." + CStr(_FirmwareMinorVersion)
        End Get
    End Property

    ReadOnly Property AreDeviceAndBridgeConnectedAndOperational() As Boolean

        Get
            ' All four must be True. And does not short-circuit, so every connector property is
            ' read on each call.
            Return (MyConnector.IsBridgeAttached And MyConnector.IsVersionOk And Me.IsDeviceOperational And MyConnector.DoesUserWantToUpdateUSBBridge)
        End Get
    End Property

    Private Sub SetDefaultValues()
        ' Only this part changes the field defaults.
        If tpsController.PN = "TPS62401" Then
            _DEF_1_Low = &H9F
            _DEF_1_High = &HA8
            _DEF_2 = &HC0
        End If
    End Sub

    ''' <summary>
    ''' Sends DEF_1_High with bit 7 forced on and tries once more after an error. Open_USB_Bridge
    ''' stores the result only after this returns, so on a first open the write at the end changes
    ''' only the virtual copy.
    ''' </summary>
    Private Function IsEVMOperational() As Boolean

        IsEVMOperational = False

        Dim DEFs As Byte

        DEFs = _DEF_1_High
        Dim returnAck As Boolean = False

        ' Sets bit 7, for example 0x20 becomes 0xA0.
        DEFs = DEFs Or &H80
        ' Returns before any bus traffic if the bridge is missing or its version is wrong.
        If Not (MyConnector.IsBridgeAttached And MyConnector.IsVersionOk) Then Return False

        Try
            Dim readStatus As xUSBProtocol.xUSBProtocol.Status = MyConnector.easyScale_WriteByteToRegister_V2(HardwareAddress, DEFs, Me._busSpeed, Ack, PFM_Mode, returnAck)
            If readStatus <> xUSBProtocol.xUSBProtocol.Status.NoError Then
                'Try a 2nd time; this is a work-around on Win98
                readStatus = MyConnector.easyScale_WriteByteToRegister_V2(HardwareAddress, DEFs, Me._busSpeed, Ack, PFM_Mode, returnAck)
            End If

            ' And binds tighter than Or: a returned ack is needed only when Ack is True.
            If readStatus = xUSBProtocol.xUSBProtocol.Status.NoError And (returnAck And Ack Or Not Ack) Then
                ' The result of this write does not change the True returned below.
                WriteByteToDevice(_DEF_1_High, returnAck)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' This is used to modify a Storage Maintenance Register's Byte. The Register is selected by bits 6:5 of the byte.
    ''' </summary>
    ''' <param name="_byte">8-bits; Least Significant Bit (bit 0) goes to the EVM first. e.g. 0x0A has 02=0E; 22--A6; 19--8F; 0A--0A</param>
    ''' <returns>True if byte was loaded; False if invalid register byte has been selected-averts setting the register to an invalid value</returns>
    ''' <remarks>Bit Shift theory used; Shift left once to drop bit 7, then Shift right 6 times to make the byte between 0 - 3 (this translates to the 2 bit register select).</remarks>
    Public Function WriteByteToVirtualDevice(ByVal _byte As Byte) As Boolean


        Dim RegisterSelect As Byte 'DEF_1_Low=00, DEF_1_High=01, DEF_2=10, invalid=11


        ' Worked example: 0xA8 is 1010 1000. Shifting left gives 0x50, because the Byte drops the
        ' overflow bit, and shifting right by 6 gives 01, which is DEF_1_High.
        RegisterSelect = _byte << 1   'Eliminate R/W bit (bit 7) first; now, bits 6:5 are bits 7:6
        RegisterSelect = RegisterSelect >> 6 'Only want bits 7:6 after shifts

        ' After the shifts the value is always 0 to 3, so exactly one branch runs.
        If (RegisterSelect And 3) = 0 Then
            ' The whole byte is stored, select bits and bit 7 included.
            _DEF_1_Low = _byte
        ElseIf (RegisterSelect And 3) = 1 Then
            _DEF_1_High = _byte
        ElseIf (RegisterSelect And 3) = 2 Then
            _DEF_2 = _byte
        ElseIf (RegisterSelect And 3) = 3 Then
            ' Returns before _Ack is touched, so an invalid byte changes nothing.
            Return (False)   'This is not a valid register, so you can't set a value for this selected byte
        End If

        ' Any nonzero result counts as bit 7 being set.
        If _byte And &H80 Then
            _Ack = True
        Else
            _Ack = False
        End If

        Return (True)

    End Function

    ''' <summary>
    ''' The virtual copy is updated first. ReturnAck changes only when a real write is attempted.
    ''' </summary>
    Public Function WriteByteToDevice(ByVal value As Byte, ByRef ReturnAck As Boolean) As Boolean
        If Not WriteByteToVirtualDevice(value) Then
            Return False
        End If
        If AreDeviceAndBridgeConnectedAndOperational Then
            Try
                'Try write to the device and then see if the write was successful; if not, return false; but update the virtual device with the byte anyway.
                Dim readStatus As xUSBProtocol.xUSBProtocol.Status = MyConnector.easyScale_WriteByteToRegister_V2(HardwareAddress, value, _busSpeed, _Ack, PFM_Mode, ReturnAck)
                If readStatus <> xUSBProtocol.xUSBProtocol.Status.NoError Then
                    Return False
                End If
                Return True

            Catch ex As Exception
                Return False
            End Try
        Else
            ' With no usable board, only the virtual copy changes and the result is still True.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Does nothing when not connected. The status and any exception are dropped, so the caller
    ''' gets no result.
    ''' </summary>
    Public Sub ChangeModePin(ByVal Enable As Boolean)
        If AreDeviceAndBridgeConnectedAndOperational Then
            Try
                Dim readStatus As xUSBProtocol.xUSBProtocol.Status = MyConnector.easyScale_ChangeModePin(Enable)

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the same instance, so its setters change this Device's limits.
    ''' </summary>
    Public Function ControllerInfo() As Controller
        'return the controller properties
        Return tpsController
    End Function

    ''' <summary>
    ''' Used on the next register write; nothing is sent to the board here.
    ''' </summary>
    Public Sub SetBusSpeed(ByVal speed As xUSBProtocol.xUSBProtocol.EasyScaleSpeed)
        'set the bus speed from the combo box list
        _busSpeed = speed
    End Sub

    ''' <summary>
    ''' Needed after deserialization. _isDeviceOperational is left as it is.
    ''' </summary>
    Public Sub CreatNewConnector()
        MyConnector = New xUSBProtocol.xUSBProtocol

    End Sub

    ''' <summary>
    ''' ReInitialize must come first, because IsEVMOperational returns False unless the bridge is
    ''' attached and its version is OK.
    ''' </summary>
    Public Sub Open_USB_Bridge()
        Dim newCode As Byte() = My.Resources.v18_2_1
        MyConnector.ReInitialize(newCode, BridgeVersionNeeded)
        _isDeviceOperational = IsEVMOperational()

    End Sub

    ''' <summary>
    ''' Writes in the order DEF_1_Low, DEF_1_High, DEF_2, all three even after a failed one, and
    ''' returns True only if every write succeeded.
    ''' </summary>
    Public Function LoadAllRegistersIntoEVM() As Boolean
        Dim returnAck As Boolean
        Dim allWritten As Boolean = WriteByteToDevice(_DEF_1_Low, returnAck)
        allWritten = WriteByteToDevice(_DEF_1_High, returnAck) And allWritten
        allWritten = WriteByteToDevice(_DEF_2, returnAck) And allWritten
        Return allWritten
    End Function


    Private Enum Status_Firmware_Version
        ReprogramNeeded
        NoReprogramNeeded
        ErrorGettingVersion

    End Enum

End Class
