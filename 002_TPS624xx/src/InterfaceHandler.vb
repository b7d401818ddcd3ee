Imports System
Imports System.Deployment.Application
Imports System.Deployment
Imports System.Reflection
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime
Imports System.Runtime.Serialization.Formatters.Soap
Imports ByteControl
Public Class InterfaceHandler
#Region "Variables"
    Dim myDevice As Device 'Device object to hold data
    Dim UpdatingInterfaceNow As Boolean ' to handle checking events
    Dim PollingIsEnabled As Boolean 'to determine if polling is enabled
    Dim RegisterValuesAsHex As Boolean 'if register values are displayed as decimal or hex
    Dim myPreferences As New Preferences
    Dim macroForm As fclsMacro
#End Region
    'constructor
    'called upon startup to create interfacehandler object
    Public Sub New(ByRef MainForm As frmGUI, ByVal DeviceToUse As String)
        myDevice = New Device(DeviceToUse) 'create Device object
        PollingIsEnabled = False 'polling is not enabled when software is opened
        SetupMainForm(MainForm)
    End Sub
    'called if software is reinitialized
    Public Sub ReInitialize(ByRef MainForm As frmGUI)
        myDevice.Open_USB_Bridge()
        RefreshEntireScreen(MainForm)
    End Sub
    'sets up the form upon startup
    Sub SetupMainForm(ByRef MainForm As frmGUI)
        'the program is updating the user interface so the code shouldn't fire if a combo is changed or a check box is clicked
        UpdatingInterfaceNow = True
        If ApplicationDeployment.IsNetworkDeployed Then 'display version number on form in title bar
            MainForm.Text = "CalteZa  TPS624xx EVM  v." & ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString()
        Else
            MainForm.Text = "CalteZa  TPS624xx EVM  v." & Assembly.GetExecutingAssembly.GetName.Version.ToString
        End If
        MainForm.StatusStrip1.Items.Item(2).Text = Format(Now, "d")
        MainForm.StatusStrip1.Items.Item(1).Text = ""
        UpdateDef1_LowCombo(MainForm)
        UpdateDef1_HighCombo(MainForm)
        UpdateDef2Combo(MainForm)
        MainForm.reg00.updateReadOnlyMaskValue(224)
        MainForm.reg01.updateReadOnlyMaskValue(224)
        MainForm.reg02.updateReadOnlyMaskValue(224)
        If myDevice.ControllerInfo.PN = "TPS62401" Then
            MainForm.chkAdjust2.Enabled = False
            MainForm.chkDEF_1.Enabled = False
        Else
            MainForm.chkAdjust2.Enabled = True
            MainForm.chkDEF_1.Enabled = True
        End If
        MainForm.optDecimal.Checked = True 'default unless changed
        PreferenceListChanged("Registers", MainForm) 'show the register form upon opening
        LoadPreferencesFile(MainForm)

        UpdatingInterfaceNow = False ' the software is done updating the form
        MainForm.USBEventTimer.Interval = 1000
        MainForm.USBEventTimer.Enabled = True
    End Sub
    'fires if the software is going to be closed
    Public Sub CloseSoftware()
        End
    End Sub
    'opens a web page
    Public Sub OpenURL(ByVal URL As String)
        Try
            System.Diagnostics.Process.Start(URL)
        Catch ex As Exception
            MsgBox(URL & " Not Found.", MsgBoxStyle.Information, "URL not Found")
        End Try
    End Sub
    ' fires if the device has attempted to be reconnected
    ' then redraws the form
    Public Sub OpenUSBDevice()
        myDevice.Open_USB_Bridge()
    End Sub
    ' checks the connection status of the device
    ' if the device is communicating properly, all onscreen controls are enabled
    ' if the device isn't communicating properly the form is disabled
    '  - this keeps the software from crashing in the event of problem
    ' then the form is refreshed.
    Public Sub checkConnectionStatus(ByRef mainform As frmGUI)
        If myDevice.EVM_Device_Status Then
            RefreshEntireScreen(mainform)
        Else
            RefreshEntireScreen(mainform)
        End If
    End Sub
    ''' saves the current state of the EVM to a file
    Private Sub SaveConfigurationFile(ByRef f As frmGUI)
        Dim Saver As Stream 'filestream locator
        Dim fileName As String
        f.SaveFileDialog1.InitialDirectory = myPreferences.ConfigPath 'store file in configpath
        If Directory.Exists(myPreferences.ConfigPath) Then
            ' if path exists do nothing extra
        Else
            f.SaveFileDialog1.InitialDirectory = "" 'if path does not exist, use no path
        End If
        f.SaveFileDialog1.Filter = "TPS624xx Files (*.xml) |*.xml" 'specify file type - provide history of file type
        f.SaveFileDialog1.DefaultExt = "xml" 'default file type
        f.SaveFileDialog1.OverwritePrompt = True 'ask before overwriting
        f.SaveFileDialog1.Title = "Save Configuration File As ..." 'title of save screen
        f.SaveFileDialog1.RestoreDirectory = True 'attempt to restore directory
        If f.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            fileName = f.SaveFileDialog1.FileName 'get file name

            Dim mySoapFormatter As New SoapFormatter ' creator to write to the file
            Try
                Saver = File.Create(fileName) 'create file
                mySoapFormatter.Serialize(Saver, myDevice) 'write file
                f.StatusStrip1.Items(0).Text = "File saved." 'identify that file was saved
                Return
            Catch ex As Exception 'display error
                MessageBox.Show("Error Saving File" & vbNewLine & ex.ToString, "Error:", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If Saver Is Nothing Then
                Else
                    Saver.Close() 'close file
                End If
            End Try
        Else
            'do nothing; file save was cancelled
        End If
    End Sub
    'loads a file into the interface
    Private Sub LoadConfigurationFile(ByRef f As frmGUI)
        Dim Opener As FileStream
        f.OpenFileDialog1.InitialDirectory = myPreferences.ConfigPath 'get default directory
        If Directory.Exists(myPreferences.ConfigPath) Then
            ' if path exists do nothing extra
        Else
            f.OpenFileDialog1.InitialDirectory = "" 'if path does not exist, use no path
        End If
        f.OpenFileDialog1.Filter = "TPS624xx Files (*.xml) |*.xml" 'specify file type - provide history of types
        f.OpenFileDialog1.DefaultExt = "xml" 'default file type
        f.OpenFileDialog1.Title = "Open Configuration File..." 'specify form title
        f.OpenFileDialog1.RestoreDirectory = True

        If f.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim LoadedDevice As Device
            Dim mySoapFormatter As New SoapFormatter With {.Binder = New ConfigurationFileBinder} ' creator to read file, of the program's own types only
            Try
                Opener = File.OpenRead(f.OpenFileDialog1.FileName) 'create stream object
                LoadedDevice = New Device(myDevice.ControllerInfo.PN)
                LoadedDevice = CType(mySoapFormatter.Deserialize(Opener), Device) 'store data in preferences object
                f.StatusStrip1.Items(0).Text = "File Loaded." 'identify that the file loaded
                LoadedDevice.CreatNewConnector()
                myDevice = LoadedDevice
                myDevice.Open_USB_Bridge()
            Catch ex As System.Runtime.Serialization.SerializationException
                MessageBox.Show("Error Opening File:" & vbNewLine & _
                                "This file's xml name space doesn't match the xml" & vbNewLine & _
                                "name space of the assembly.  This could mean that" & vbNewLine & _
                                    "this file wasn't created with this application." & vbNewLine & _
                                    "if you think that it is the right file type then " & vbNewLine & _
                                    "try manually changing the xml namespace of the file", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                f.StatusStrip1.Items(0).Text = "File wasn't Loaded." 'identify that the file did not load

            Catch ex As Exception
                MessageBox.Show("Error Opening File" & vbNewLine & ex.ToString, "Error:", MessageBoxButtons.OK, MessageBoxIcon.Error)

                f.StatusStrip1.Items(0).Text = "File wasn't Loaded." 'identify that the file did not load


            Finally
                If Opener IsNot Nothing Then
                    Opener.Close() 'close stream object
                End If
            End Try
            myDevice.LoadAllRegistersIntoEVM()
            RefreshEntireScreen(f) 'reflect updates on form
        End If
    End Sub
    'saves the current preferences
    Private Sub SavePreferencesFile(ByRef f As frmGUI)
        Dim Saver As Stream
        Dim fileName As String = "preferences.xml"
        Dim mySoapFormatter As New SoapFormatter ' creator to write to file
        Try
            Saver = File.Create(fileName) 'create file

            mySoapFormatter.Serialize(Saver, myPreferences) 'write file
        Catch ex As Exception
            MessageBox.Show("Error Saving Preferences" & vbNewLine & ex.ToString, "Error:", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            If Saver IsNot Nothing Then
                Saver.Close()
            End If
        End Try
    End Sub
    'loads the current preferences
    Private Sub LoadPreferencesFile(ByRef f As frmGUI)
        Dim Opener As Stream
        Dim mySoapFormatter As New SoapFormatter With {.Binder = New ConfigurationFileBinder} ' creator to read file, of the program's own types only
        Dim fileName As String = "preferences.xml"
        Dim myFile As FileInfo
        Try
            myFile = New IO.FileInfo(fileName)
        Catch ex As Exception

        End Try
        If Not myFile.Exists Then 'load default preferences

            LoadDefaultPreferencesIntoObject(myPreferences)

            SavePreferencesFile(f)
            RefreshPreferencesScreenFromObject(f, myPreferences)
            Return
        End If
        Try
            Opener = File.OpenRead(fileName) 'create file
            myPreferences = DirectCast(mySoapFormatter.Deserialize(Opener), Preferences) 'store data in preferences obect
        Catch ex As System.Runtime.Serialization.SerializationException
            MessageBox.Show("Error Opening Preferences File:" & vbNewLine & _
                            "This file's xml name space doesn't match the xml" & vbNewLine & _
                            "name space of the assembly.  This could mean that" & vbNewLine & _
                                "this file wasn't created with this application." & vbNewLine & _
                                "if you think that it is the right file type then " & vbNewLine & _
                                "try manually changing the xml namespace of the file", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As Exception
            MessageBox.Show("Error Opening Preferences" & vbNewLine & ex.ToString, "Error:", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Try
                Opener.Close()
            Catch ex As Exception
                'do nothing; the file didn't load so we don't need to close it
            End Try

        End Try
        RefreshPreferencesScreenFromObject(f, myPreferences) 'update the screen with current values
        ApplyPreferences(f) 'apply preferences
    End Sub
    'applies the preferences
    Public Sub ApplyPreferences(ByRef f As frmGUI)
        If UpdatingInterfaceNow Then Return ' don't do anything if its changing screen values
        LoadPreferencesObjectFromForm(f, myPreferences) ' set default values
        SavePreferencesFile(f) 'save the file
        RefreshPreferencesScreenFromObject(f, myPreferences)
        Dim displayMode As myByte.ModeType 'type of display

        If myPreferences.BitWeight Then 'display bit weights
            displayMode = myByte.ModeType.BitWeightMode
        Else
            displayMode = myByte.ModeType.BitValueMode 'display bit values (0 or 1)
        End If
        f.reg00.BitClearBackColor = myPreferences.OffBackColor 'color of the background if a bit is turned off
        f.reg00.BitClearForeColor = myPreferences.OffFontColor 'color of the bit label if a bit is turned off
        f.reg00.BitSetBackColor = myPreferences.OnBackColor 'color of the background if a bit is on
        f.reg00.BitSetForeColor = myPreferences.OnFontColor 'color of the bit label if a bit is on
        f.reg00.DisplayMode = displayMode ' how to display the bits (bit value or bit weight)

        f.reg01.BitClearBackColor = myPreferences.OffBackColor 'color of the background if a bit is turned off
        f.reg01.BitClearForeColor = myPreferences.OffFontColor 'color of the bit label if a bit is turned off
        f.reg01.BitSetBackColor = myPreferences.OnBackColor 'color of the background if a bit is on
        f.reg01.BitSetForeColor = myPreferences.OnFontColor 'color of the bit label if a bit is on
        f.reg01.DisplayMode = displayMode ' how to display the bits (bit value or bit weight)

        f.reg02.BitClearBackColor = myPreferences.OffBackColor 'color of the background if a bit is turned off
        f.reg02.BitClearForeColor = myPreferences.OffFontColor 'color of the bit label if a bit is turned off
        f.reg02.BitSetBackColor = myPreferences.OnBackColor 'color of the background if a bit is on
        f.reg02.BitSetForeColor = myPreferences.OnFontColor 'color of the bit label if a bit is on
        f.reg02.DisplayMode = displayMode ' how to display the bits (bit value or bit weight)
        UpdateDef2Combo(f)
        UpdateDef1_LowCombo(f)
        RefreshEntireScreen(f) 'update the screen based on preferences
    End Sub
    'cancels the changes in preferences
    Public Sub CancelPreferences(ByRef f As frmGUI)
        LoadPreferencesFile(f)
    End Sub
    'loads the default values for preferences
    Public Sub LoadDefaultPreferencesIntoObject(ByRef pref As Preferences)
        pref.BitWeight = False
        pref.DeltaV = 0.8
        pref.DisableCrossLink = True
        pref.NumSteps = 10000
        pref.OffBackColor = Color.FromArgb(64, 128, 128)
        pref.OffFontColor = Color.White
        pref.OnBackColor = Color.FromArgb(0, 0, 225)
        pref.OnFontColor = Color.White
        pref.SaveVref = False
        pref.TestPath = pref.ConfigPath
        pref.Vref = 0.75
        pref.SetADJ2_to_vout = False
        pref.SetDEF1_to_vout = False

    End Sub
    'load preferences based on what is displayed on the screen
    Public Sub LoadPreferencesObjectFromForm(ByRef f As frmGUI, ByRef pref As Preferences)
        pref.BitWeight = f.optWeight.Checked 'extract bit weights or vaules from screen
        pref.OffBackColor = f.lblBitNotSet.BackColor 'extract background color from screen
        pref.OffFontColor = f.lblBitNotSet.ForeColor 'extract font colors from screen
        pref.OnBackColor = f.lblBitSet.BackColor
        pref.OnFontColor = f.lblBitSet.ForeColor
        pref.SetADJ2_to_vout = f.chkAdjust2.Checked 'extract check boxes from screen
        pref.SetDEF1_to_vout = f.chkDEF_1.Checked 'extract check boxes from screen
    End Sub
    'fill default preferences onto the screen
    Public Sub DefaultPreferences(ByRef f As frmGUI)
        Dim pref As Preferences = New Preferences
        LoadDefaultPreferencesIntoObject(pref) 'get default values
        RefreshPreferencesScreenFromObject(f, pref) 'put default values onto screen
    End Sub
    'redraw preferences page to reflect new values
    Public Sub RefreshPreferencesScreenFromObject(ByRef f As frmGUI, ByRef pref As Preferences)
        UpdatingInterfaceNow = True
        f.optWeight.Checked = pref.BitWeight
        f.optValue.Checked = Not pref.BitWeight
        f.lblBitSet.BackColor = pref.OnBackColor
        f.lblBitSet.ForeColor = pref.OnFontColor
        f.lblBitNotSet.BackColor = pref.OffBackColor
        f.lblBitNotSet.ForeColor = pref.OffFontColor
        f.chkAdjust2.Checked = pref.SetADJ2_to_vout
        f.chkDEF_1.Checked = pref.SetDEF1_to_vout
        UpdatingInterfaceNow = False
    End Sub
    Public Function GetPN() As String
        Return myDevice.ControllerInfo.PN
    End Function
    ' changes variables based on check box
    Public Sub CheckBoxChanged(ByRef chbox As CheckBox, ByRef f As frmGUI)
        If UpdatingInterfaceNow Then Return 'fires if being updated by device; not user
        Select Case chbox.Name
            Case "checkBoxAcknowladge"
                ' turn acknowledge on or off
                If chbox.Checked Then
                    myDevice.Ack = True
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_1_Low Or 128, Byte))
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_1_High Or 128, Byte))
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_2 Or 128, Byte))
                Else
                    myDevice.Ack = False
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_1_Low And 127, Byte))
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_1_High And 127, Byte))
                    myDevice.WriteByteToVirtualDevice(CType(myDevice.DEF_2 And 127, Byte))
                End If
                RefreshEntireScreen(f) 'show the new bytes, then mark the rows as not yet written
                f.cmdWrite00.ForeColor = Color.Red
                f.cmdWrite01.ForeColor = Color.Red
                f.cmdWrite02.ForeColor = Color.Red
            Case "checkBoxPolling"
                ' turn polling on or off
                If chbox.Checked Then

                    PollingIsEnabled = True
                    chbox.Text = "Polling On"
                Else
                    PollingIsEnabled = False
                    chbox.Text = "Polling Off"
                End If
                RefreshEntireScreen(f)
            Case Else

                'Do nothing
        End Select
    End Sub
    'executes if the displayed value changes
    'both Registers = either Hex or Decimal
    'DC_DC = either PFM or PWM
    Public Sub RadioButtonChanged(ByRef RadioBut As RadioButton, ByRef f As frmGUI)
        If UpdatingInterfaceNow Then Return
        Select Case RadioBut.Name
            Case "optHex"
                If RadioBut.Checked Then
                    RegisterValuesAsHex = True
                End If
            Case "optDecimal"
                If RadioBut.Checked Then
                    RegisterValuesAsHex = False
                End If
            Case "optPFM_PWM"
                If RadioBut.Checked Then
                    myDevice.PFM_Mode = False
                    myDevice.ChangeModePin(myDevice.PFM_Mode)
                End If
                Return
            Case "optPWM"
                If RadioBut.Checked Then
                    myDevice.PFM_Mode = True
                    myDevice.ChangeModePin(myDevice.PFM_Mode)
                End If
                Return
        End Select
        UpdateByteValueLabel(f.reg00, f)
        UpdateByteValueLabel(f.reg01, f)
        UpdateByteValueLabel(f.reg02, f)
    End Sub
    'executes if a bit or byte is changed by the user
    Public Sub ByteControlChanged(ByRef ByteControl As myByte, ByRef f As frmGUI)
        If UpdatingInterfaceNow Then Return ' if changed through the interface, don't execute code
        Dim ValueToDisplayInByteLabel As String = GetValueToDisplayInRegLabel(ByteControl.GetByteValue())
        Select Case ByteControl.Name
            Case "reg00"
                f.lblReg00.Text = ValueToDisplayInByteLabel
                f.cmdWrite00.ForeColor = Color.Red
            Case "reg01"
                f.lblReg01.Text = ValueToDisplayInByteLabel
                f.cmdWrite01.ForeColor = Color.Red

            Case "reg02"
                f.lblReg02.Text = ValueToDisplayInByteLabel
                f.cmdWrite02.ForeColor = Color.Red
            Case Else

                'Do nothing
        End Select
        UpdateByteValueLabel(ByteControl, f)
    End Sub
    'executes if the user selects a value from a combo box
    Public Sub ComboBoxChanged(ByRef combo As ComboBox, ByVal f As frmGUI)
        If UpdatingInterfaceNow Then Return

        Dim newValue As Short = CType(combo.SelectedIndex, Short) ' 0 to 31
        Dim newValueShiftedByteForVoutProtectionAndImmediate As Byte
        Select Case combo.Name
            Case "cboDEF_1_Low"
                ' save most significant bit (bit 5) of DEF_1_Low and 
                ' back-calculate the new byte using the new value for the 
                ' lower 4 bits
                newValueShiftedByteForVoutProtectionAndImmediate _
                                    = CType((myDevice.DEF_1_Low And 224) + newValue, Byte)
                WriteByteToVirtualDevice(newValueShiftedByteForVoutProtectionAndImmediate, f)
                WriteByteToDeviceAndDisplayError(newValueShiftedByteForVoutProtectionAndImmediate, f)

            Case "cboDEF_1_High"
                newValueShiftedByteForVoutProtectionAndImmediate _
                    = CType((myDevice.DEF_1_High And 224) + newValue, Byte)
                WriteByteToVirtualDevice(newValueShiftedByteForVoutProtectionAndImmediate, f)
                WriteByteToDeviceAndDisplayError(newValueShiftedByteForVoutProtectionAndImmediate, f)

            Case "cboDEF_2"
                newValueShiftedByteForVoutProtectionAndImmediate _
                    = CType((myDevice.DEF_2 And 224) + newValue, Byte)
                WriteByteToVirtualDevice(newValueShiftedByteForVoutProtectionAndImmediate, f)
                WriteByteToDeviceAndDisplayError(newValueShiftedByteForVoutProtectionAndImmediate, f)
            Case "cboSpeed"
                myDevice.SetBusSpeed(CType(newValue, xUSBProtocol.xUSBProtocol.EasyScaleSpeed))
            Case Else

                'Do nothing
        End Select

        RefreshEntireScreen(f)
    End Sub
    Private Sub WriteByteToVirtualDevice(ByVal _byte As Byte, ByRef f As frmGUI)
        If Not myDevice.WriteByteToVirtualDevice(_byte) Then
            f.lblErrorMessage.Visible = True
            MessageBox.Show("Error! Data: " & _byte.ToString, "Error! Data: " & _byte.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
            f.lblErrorMessage.Text = "Bad Value"
        End If

    End Sub
    Private Sub WriteByteToDeviceAndDisplayError(ByVal _byte As Byte, ByRef f As frmGUI)
        Dim AcknowledgeBit As Boolean

        If Not myDevice.WriteByteToDevice(_byte, AcknowledgeBit) Then 'fires if it is not able to write the byte to the device
            f.lblErrorMessage.Visible = True
            MessageBox.Show("Error! Data: " & _byte.ToString, "Error! Data: " & _byte.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else 'fires if it is able to write the byte to the device
            If f.checkBoxAcknowladge.Checked And Not AcknowledgeBit And myDevice.AreDeviceAndBridgeConnectedAndOperational Then ' fires if acknowledge bit is displayed but not turned to true
                MessageBox.Show("Error! Acknowladge bit is false. Data: " & _byte.ToString, "Error! Acknowladge bit is false. Data: " & _byte.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    'executes if a command button is clicked
    ' - write to chip command
    Public Sub CommandButtonPressed(ByVal Name As String, ByRef f As frmGUI)

        Select Case Name
            'Register 0 (+06) DEF_1_Low
            Case "cmdWrite00"
                WriteByteToDeviceAndDisplayError(f.reg00.GetByteValue(), f)
                f.cmdWrite00.ForeColor = Color.Black
            Case "cmdWrite01"
                'Register 1 (+07) DEF_1_High
                WriteByteToDeviceAndDisplayError(f.reg01.GetByteValue(), f)
                f.cmdWrite01.ForeColor = Color.Black

            Case "cmdWrite02"
                'Register 2 DEF_2
                WriteByteToDeviceAndDisplayError(f.reg02.GetByteValue(), f)
                f.cmdWrite02.ForeColor = Color.Black


            Case "cmdWriteAll"
                'Register 0 (+06) DEF_1_Low
                WriteByteToDeviceAndDisplayError(f.reg00.GetByteValue(), f)
                'Register 1 (+07) DEF_1_High
                WriteByteToDeviceAndDisplayError(f.reg01.GetByteValue(), f)
                'Register 2 DEF_2
                WriteByteToDeviceAndDisplayError(f.reg02.GetByteValue(), f)
                f.cmdWrite00.ForeColor = Color.Black
                f.cmdWrite01.ForeColor = Color.Black
                f.cmdWrite02.ForeColor = Color.Black
            Case Else

                'Do nothing
        End Select

        RefreshEntireScreen(f)


    End Sub
    'executes if a user clicks a menu item
    Public Sub MenuItemPressed(ByVal Text As String, ByRef f As frmGUI)

        Select Case Text
            Case "Test Mode"
                Dim PasswordForm As Object = New fclsPassword()
                If PasswordForm.showDialog("barracuda") = True Then 'show that you tried to do a test
                    f.TabControl1.Controls.Add(f.tabTest)

                End If
            Case "Save Configuration File"
                SaveConfigurationFile(f)
            Case "Load Configuration File"
                LoadConfigurationFile(f)


            Case "Exit"
                CloseSoftware()

            Case "FAQ"
                OpenURL("Support\FAQ.html")
            Case "First-Time Installation"
                OpenURL("support\FirstInstall.html")
            Case "Known Issues"

                OpenURL("support\KnownProbs.html")
            Case "Other"
                OpenURL("support\Special.html")
            Case "Uninstalling"
                OpenURL("Support\Uninstall.html")
            Case "Updating"
                OpenURL("support\Update.html")
            Case "TPS6240x Datasheet"
                OpenURL("http://datasheets.example/sc/ds/tps62400.pdf")
            Case "TPS6242x Datasheet"
                OpenURL("http://datasheets.example/sc/ds/tps62420.pdf")
            Case "Disclaimer"
                Dim disclaimer As New frmDisclaimer
                disclaimer.ShowDialog()
            Case "Help"
                MsgBox("a Help file is not available at this time", MsgBoxStyle.Information, "")


            Case "About"
                'no action assigned
            Case "Load Macro File"
                OpenMacroFile(f)

            Case Else

                'Do nothing
        End Select

    End Sub
    Private Sub OpenMacroFile(ByRef f As frmGUI)
        Dim openMacroDialog As New OpenFileDialog()
        openMacroDialog.Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv"
        openMacroDialog.FilterIndex = 2
        openMacroDialog.RestoreDirectory = True

        If openMacroDialog.ShowDialog() = DialogResult.OK Then
            macroForm = New fclsMacro(f)
            Try

                Using sr As StreamReader = New StreamReader(openMacroDialog.OpenFile())
                    Dim s As String
                    Do
                        s = sr.ReadLine()
                        If s IsNot Nothing Then
                            macroForm.lbMacro.Items.Add(s)
                        End If
                    Loop While Not (s Is Nothing)
                    sr.Close()
                End Using
            Catch Ex As Exception
                MessageBox.Show("The file could not be read.", Ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End Try
            If macroForm.lbMacro.Items.Count > 0 Then macroForm.lbMacro.SelectedIndex = 0
            macroForm.ShowDialog()
        End If
    End Sub
    'executes if the timer is fired
    Public Sub TimerEventFired(ByRef f As frmGUI)
        'fires if the polling is turned on
        If PollingIsEnabled Then
            'fires if the device and bridge are not connected or not operational
            If Not myDevice.EVM_Device_Status Then
                myDevice.Open_USB_Bridge()


            Else
                'updates each register
                RefreshEntireScreen(f)

            End If
        End If
    End Sub
    'executes if a user selects a preference panel from preferences
    Public Sub PreferenceListChanged(ByVal Item As String, ByRef f As frmGUI)

        Select Case Item
            Case "Registers"
                f.fraGeneral.SendToBack()
                f.fraRegister.BringToFront()
                f.fraGeneral.Visible = False
                f.fraRegister.Visible = True
            Case "Modify EVM"
                f.fraRegister.SendToBack()
                f.fraGeneral.BringToFront()
                f.fraRegister.Visible = False
                f.fraGeneral.Visible = True

            Case Else

                'Do nothing
        End Select
    End Sub
    'executes if a toolbar button is pressed
    Public Sub ToolBarButtonPressed(ByRef button As ToolStripButton, ByRef f As frmGUI)

        Select Case button.Name
            Case "toolSave"
                SaveConfigurationFile(f)
            Case "toolMacro"
                OpenMacroFile(f)
            Case "toolOpen"
                LoadConfigurationFile(f)
            Case "toolNotes"
                OpenURL("notepad")
            Case "toolCalc"
                OpenURL("calc")
            Case Else

                'Do nothing
        End Select


    End Sub
    'calculates DEF_1_Low value from multiplier State
    Private Function Calculate_Voltage_From_MultiplierState_DEF_1_Low(ByVal MultiplierState As Integer) As Double
        Dim minVoltage As Double 'minimum value
        Const stepSize As Double = 0.025 'V
        If MultiplierState < 0 Or MultiplierState > 31 Then Return 0 'if not in range return 0
        Dim MultiplierState_Short As Short = CType(MultiplierState, Short)
        minVoltage = myDevice.ControllerInfo.minDEF1Low
        Dim voltage As Double 'voltage
        If MultiplierState = 0 And myDevice.ControllerInfo.PN <> "TPS62401" Then
            voltage = 0.6 'can program at 0.6V
        Else
            voltage = minVoltage + MultiplierState_Short * stepSize 'use min + increments
        End If


        Return voltage
    End Function
    'calculates DEF_1_High value from multiplier State
    Private Function Calculate_Voltage_From_MultiplierState_DEF_1_High(ByVal MultiplierState As Integer) As Double
        Dim minVoltage As Double 'minimum value
        Const stepSize As Double = 0.025 'V

        If MultiplierState < 0 Or MultiplierState > 31 Then Return 0 'if not in range return 0
        Dim MultiplierState_Short As Short = CType(MultiplierState, Short)
        minVoltage = myDevice.ControllerInfo.minDEF1High
        Dim voltage As Double 'voltage
        If MultiplierState >= 29 Then  'voltages are not consistent above index 28
            voltage = 1.6 + 0.1 * (MultiplierState - 28)
        Else
            voltage = minVoltage + MultiplierState_Short * stepSize 'use min + increments
        End If

        Return voltage
    End Function
    'calculates DEF_2 value from multiplier State
    Private Function Calculate_Voltage_From_MultiplierState_DEF_2(ByVal MultiplierState As Integer) As Double
        Dim minVoltage As Double 'minimum value
        Const stepSizeA As Double = 0.05 'V for index 1 =< x =< 16
        Const stepSizeB As Double = 0.1 'V for index 17 =< x =< 28 and index = 30
        If MultiplierState < 0 Or MultiplierState > 31 Then Return 0 'if not in range return 0
        Dim MultiplierState_Short As Short = CType(MultiplierState, Short)
        minVoltage = myDevice.ControllerInfo.minDEF2
        Dim voltage As Double 'voltage
        'voltages are inconsistent
        Select Case MultiplierState
            Case 0 'index = 0
                voltage = minVoltage
            Case 1 To 16 'index 1 =< x =< 16
                voltage = 0.8 + stepSizeA * MultiplierState
            Case 17, 18, 20 To 28, 30 ' index 17 =< x =< 28 and index = 30
                voltage = 1.6 + stepSizeB * (MultiplierState - 16)
            Case 19 'index =19
                voltage = 1.85
            Case 29 'index =29
                voltage = 2.85
            Case 31 ' index = 31
                voltage = 3.3
        End Select
        Return voltage
    End Function
    'calculates output voltage from shifted value
    Private Function Calculate_Voltage_From_MultiplierState_VSEL(ByVal MultiplierState As Integer) As Double
        Dim minVoltage As Double 'minimum value
        Const stepSize As Double = 0.0125 'V
        If MultiplierState < 0 Or MultiplierState > 63 Then Return 0 'if not in range return 0
        Dim MultiplierState_Short As Short = CType(MultiplierState, Short)
        minVoltage = myDevice.ControllerInfo.minVout
        Dim voltage As Double 'voltage
        voltage = minVoltage + MultiplierState_Short * stepSize 'use min + increments
        Return voltage
    End Function
    'calculates shifted value from output voltage
    Private Function Calculate_MultiplierState_From_Voltage_VSEL(ByVal newOutputVoltage As Double) As Integer
        Dim stepSize As Double = 0.0125 'V
        Dim minVoltage As Double = myDevice.ControllerInfo.minVout 'minimum value
        Dim multiplierState_Short As Short = CType((newOutputVoltage - minVoltage) / stepSize, Short) 'used (voltage - min / step)
        Return multiplierState_Short
    End Function
    Private Function GetValueToDisplayInRegLabel(ByVal byteValue As Byte) As String

        If RegisterValuesAsHex Then 'display in hex
            Return Format(byteValue, "X")
        Else 'display in decimal
            Return Format(byteValue, "")
        End If
    End Function
    Private Function Calculate_DeltaV_From_index(ByVal index As Integer) As Double

        Const step_DeltaV As Double = 0.025
        If index < 0 Or index > 10 Then Return 0
        Dim deltaV As Double = 0.8 + (index * step_DeltaV)
        Return deltaV
    End Function
    Private Function Calculate_index_From_DeltaV(ByVal deltaV As Double) As Integer
        Const step_DeltaV As Double = 0.025
        If deltaV < 0 Or deltaV > 1.0 Then Return 0
        Dim index As Double = (deltaV - 0.8) / step_DeltaV
        Return CType(index, Integer)
    End Function
    Private Function Calculate_min_Ceiling_Index_from_Floor_Index(ByVal FloorIndex As Short) As Integer

        'convert floor to voltage in
        Dim FloorVoltage As Double = Calculate_Voltage_From_MultiplierState_VSEL(FloorIndex)
        Dim CeilingIndex As Short
        Dim CeilingVoltage As Double = FloorVoltage / myPreferences.DeltaV

        CeilingIndex = CType(Calculate_MultiplierState_From_Voltage_VSEL(CeilingVoltage), Short)
        Return CeilingIndex
    End Function
    Private Function Calculate_max_Floor_Index_from_Ceiling_Index(ByVal CeilingIndex As Short) As Integer

        Dim CeilingVoltage As Double = Calculate_Voltage_From_MultiplierState_VSEL(CeilingIndex)
        Dim FloorIndex As Short
        Dim FloorVoltage As Double = CeilingVoltage * myPreferences.DeltaV

        FloorIndex = CType(Calculate_MultiplierState_From_Voltage_VSEL(FloorVoltage), Short)
        Return FloorIndex
    End Function
    Private Sub RefreshEntireScreen(ByRef myForm As frmGUI)
        'the software is updating the form, not a user so any change events should be ignored
        UpdatingInterfaceNow = True

        myForm.reg00.updateByteValue(myDevice.DEF_1_Low)
        myForm.reg01.updateByteValue(myDevice.DEF_1_High)
        myForm.reg02.updateByteValue(myDevice.DEF_2)

        myForm.cmdWrite00.ForeColor = Color.Black
        myForm.cmdWrite01.ForeColor = Color.Black
        myForm.cmdWrite02.ForeColor = Color.Black

        myForm.lblReg00.Text = GetValueToDisplayInRegLabel(myForm.reg00.GetByteValue())
        myForm.lblReg01.Text = GetValueToDisplayInRegLabel(myForm.reg01.GetByteValue())
        myForm.lblReg02.Text = GetValueToDisplayInRegLabel(myForm.reg02.GetByteValue())

        ' set Acknowladge
        myForm.checkBoxAcknowladge.Checked = myDevice.Ack


        If myDevice.AreDeviceAndBridgeConnectedAndOperational Then
            myForm.ToolStripStatusLabel5.Text = GetPN() & " Operational"
            myForm.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Black
        Else
            myForm.ToolStripStatusLabel5.Text = "Device NOT Operational"
            myForm.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Red
        End If

        myForm.cboDEF_1_Low.SelectedIndex = myDevice.DEF_1_Low And 31
        myForm.cboDEF_1_High.SelectedIndex = myDevice.DEF_1_High And 31
        myForm.cboDEF_2.SelectedIndex = myDevice.DEF_2 And 31

        myForm.optPFM_PWM.Checked = Not myDevice.PFM_Mode
        myForm.optPWM.Checked = myDevice.PFM_Mode


        If myDevice.BridgeVersion = "False" Then
            myForm.StatusStrip1.Items(1).Text = ""

        Else
            If myDevice.IsBridgeAttached Then
                myForm.StatusStrip1.Items(1).Text = "USB Bridge Version: " & myDevice.BridgeVersion
            Else
                myForm.StatusStrip1.Items(1).Text = "USB Bridge is not attached"
            End If

        End If


        'the program is no longer updating the user interface so events should fire if a user changes values
        UpdatingInterfaceNow = False
    End Sub

    Public Sub UpdateByteValueLabel(ByRef ByteControl As myByte, ByRef f As frmGUI)
        Dim ByteToDisplayInLabel As String = GetValueToDisplayInRegLabel(ByteControl.GetByteValue())


        Select Case ByteControl.Name

            Case "reg00"
                f.lblReg00.Text = ByteToDisplayInLabel
            Case "reg01"
                f.lblReg01.Text = ByteToDisplayInLabel
            Case "reg02"
                f.lblReg02.Text = ByteToDisplayInLabel
            Case Else
                'Do nothing
        End Select
    End Sub

    Public Sub UpdateDef2Combo(ByRef MainForm As frmGUI)
        Dim OldIndex As Integer = MainForm.cboDEF_2.SelectedIndex
        MainForm.cboDEF_2.items.clear()

        If MyDevice.ControllerInfo.PN = "TPS62400/20" And Not (myPreferences.SetADJ2_to_vout) Then
            MainForm.cboDEF_2.Items.Add("Set By R4/R5")
            For Index As Short = 1 To 31 'fill in the rest as errors
                MainForm.cboDEF_2.Items.Add("ERROR")
            Next
        Else


            For DEF_2_Index As Integer = 0 To 31
                MainForm.cboDEF_2.Items.Add(Format(Calculate_Voltage_From_MultiplierState_DEF_2(DEF_2_Index), "0.00") & " V")
            Next
        End If

        MainForm.cboDEF_2.SelectedIndex = OldIndex
    End Sub

    Public Sub UpdateDef1_LowCombo(ByRef MainForm As frmGUI)
        Dim OldIndex As Integer = MainForm.cboDEF_1_Low.SelectedIndex
        MainForm.cboDEF_1_Low.items.clear()

        If MyDevice.ControllerInfo.PN = "TPS62400/20" And Not (myPreferences.SetDEF1_to_vout) Then
            MainForm.cboDEF_1_Low.Items.Add("Set By R6/R7")
            For DEF_1_Low_Index As Integer = 1 To 31 'skip Ootion 0, fill in the rest
                MainForm.cboDEF_1_Low.Items.Add(Format(Calculate_Voltage_From_MultiplierState_DEF_1_Low(DEF_1_Low_Index), "0.000") & " V")
            Next
        Else 'other options
            For DEF_1_Low_Index As Integer = 0 To 31 'fill in the rest
                MainForm.cboDEF_1_Low.Items.Add(Format(Calculate_Voltage_From_MultiplierState_DEF_1_Low(DEF_1_Low_Index), "0.000") & " V")
            Next

        End If

        MainForm.cboDEF_1_Low.SelectedIndex = OldIndex
    End Sub
    Public Sub UpdateDef1_HighCombo(ByRef MainForm As frmGUI)
        Dim OldIndex As Integer = MainForm.cboDEF_1_High.SelectedIndex
        MainForm.cboDEF_1_High.items.clear()
        For DEF_1_High_Index As Integer = 0 To 31 'fill in the combo box
            MainForm.cboDEF_1_High.Items.Add(Format(Calculate_Voltage_From_MultiplierState_DEF_1_High(DEF_1_High_Index), "0.000") & " V")
        Next
        If MyDevice.ControllerInfo.PN = "TPS62400/20" Then
            MainForm.cmdWrite01.Enabled = False
            MainForm.LabelDef_1_High.Visible = False
            MainForm.reg01.updateReadOnlyMaskValue(255)
            MainForm.cboDEF_1_High.Visible = False
        Else
            MainForm.cmdWrite01.Enabled = True
            MainForm.LabelDef_1_High.Visible = True
            MainForm.reg01.updateReadOnlyMaskValue(224)
            MainForm.cboDEF_1_High.Visible = True
        End If
        MainForm.cboDEF_1_High.SelectedIndex = OldIndex
    End Sub

End Class
