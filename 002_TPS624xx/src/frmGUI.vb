' A Windows Forms front end that hands almost every control event to an InterfaceHandler built on
' load, passing itself so the handler can read and update the controls. The LoadingFinished flag
' stays False until the end of the Shown handler, so most handlers drop events raised while
' controls are still being set up. Once the flag is set, ReInitialize reloads the registers.
' Device-change window messages are debounced by USBEventTimer: the first message starts a 1500 ms
' one-shot timer, and later messages are ignored until its tick reopens the USB device and
' rechecks the connection. Menu, toolbar, colour and preference buttons are not gated by the flag.
Imports xUSBProtocol
Imports System.IO.Ports

Public Class frmGUI
    Public MyInterface As InterfaceHandler
    ''' <summary>
    ''' Gate for the event handlers. It stays False through construction, Load and the device dialog
    ''' in Shown, so any handler that checks it ignores events raised by code that sets control
    ''' values.
    ''' </summary>
    Private LoadingFinished As Boolean = False
    ''' <summary>
    ''' True while a debounce cycle is pending. WndProc checks it so that a burst of device-change
    ''' messages starts only one timer run.
    ''' </summary>
    Private _isUSBEventTimerActivated As Boolean = False
    Private DeviceToUse As String
    Private _lastOnDeviceChangedEvent As Date = Date.Now

#Region " From Dialog - no interface "
    ''' <summary>
    ''' The device string is kept for Load, which passes it to InterfaceHandler, and for Shown,
    ''' which compares it against "TPS62400/20".
    ''' </summary>
    Public Sub New(ByVal Device As String)
        DeviceToUse = Device          'Define which Chip to Use for this form
        InitializeComponent()
    End Sub

    Private Sub FrmGUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This raises cboSpeed.SelectedIndexChanged before MyInterface exists. The handler does
        ' not reach the Nothing reference because LoadingFinished is still False.
        Me.cboSpeed.SelectedIndex = 1
        MyInterface = New InterfaceHandler(Me, DeviceToUse) 'This is the primary helper class which does nearly all of the coding. (The Wizard)
        ' Removing tabTest from the TabControl's collection hides the tab page.
        TabControl1.Controls.Remove(tabTest)                ' Hide hidden tabs
        TabControl1.SelectedIndex = 0                       ' Start with Configuration tab
    End Sub

    Private Sub frmGUI_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Gives the handler a chance to shut down before the form closes.
        MyInterface.CloseSoftware()
    End Sub

#Region " Device Event Handle "
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H219 is the Win32 WM_DEVICECHANGE message.
        Dim WM_DEVICECHANGE As Integer = &H219
        Try
            'make sure that usb events are not fired multiple times because the form was not fully initialized.
            If m.Msg = WM_DEVICECHANGE AndAlso _
                LoadingFinished AndAlso _
                Not _isUSBEventTimerActivated Then

                ' The flag is set before the timer starts. For example, three messages on plug-in
                ' lead to a single OnDeviceChange call 1500 ms after the first one.
                _isUSBEventTimerActivated = True
                USBEventTimer.Interval = 1500
                USBEventTimer.Start()
            End If
            ' The base WndProc runs for every message, including device-change messages, so normal
            ' window handling is not affected.
            MyBase.WndProc(m)
        Catch ex As Exception
            MsgBox("Exception was thrown during the WndProc Sub. " & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#End Region


#Region " General Functions "


#Region " CheckBoxes "
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxAcknowladge.CheckedChanged
        If LoadingFinished Then
            MyInterface.CheckBoxChanged(sender, Me)
        End If
    End Sub
#End Region

#Region "Combo Box"
    Private Sub combBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboDEF_1_High.SelectedIndexChanged, cboDEF_1_Low.SelectedIndexChanged, cboSpeed.SelectedIndexChanged, cboDEF_2.SelectedIndexChanged
        If LoadingFinished Then
            MyInterface.ComboBoxChanged(sender, Me)
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub cmdButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWriteAll.Click, cmdWrite00.Click, cmdWrite01.Click, cmdWrite02.Click
        If LoadingFinished Then
            ' Only the button's name is passed, so the handler tells the buttons apart by their
            ' Name property.
            MyInterface.CommandButtonPressed(sender.name, Me)
        End If
    End Sub
#End Region

#Region "RadioButtons"
    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPWM.CheckedChanged, optPFM_PWM.CheckedChanged, optDecimal.CheckedChanged, optHex.CheckedChanged
        If LoadingFinished Then
            MyInterface.RadioButtonChanged(sender, Me)
        End If
    End Sub
#End Region

#Region "TextBoxes"
    Private Sub Register_Changed(ByRef sender As Object) Handles reg00.UserChanged, reg01.UserChanged, reg02.UserChanged
        If LoadingFinished Then
            MyInterface.ByteControlChanged(sender, Me)
        End If
    End Sub
#End Region

#Region "MenuStrip"
    Private Sub mnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_LoadMacro.Click, mnuFile_SaveConfig.Click, mnuFile_LoadConfig.Click, mnuFileExit.Click, mnuAnal_Test.Click, mnuSupport_DS.Click, mnuEdit_Pref.Click, TPS6242xDatasheetToolStripMenuItem.Click
        ' The handler receives the item's Text, so renaming a caption changes which action it maps
        ' to. This handler is not gated by LoadingFinished.
        MyInterface.MenuItemPressed(sender.text, Me)
    End Sub

#End Region

#Region "ToolBar"
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles toolMacro.Click, toolOpen.Click, toolSave.Click, toolNotes.Click, toolCalc.Click
        MyInterface.ToolBarButtonPressed(sender, Me)
    End Sub

#End Region

#Region " USB "

    Private Sub USBEventTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles USBEventTimer.Tick
        ' The flag is cleared and the timer stopped first, so each cycle fires once. A device
        ' message that arrives during OnDeviceChange can then start a new cycle.
        _isUSBEventTimerActivated = False
        USBEventTimer.Stop()
        OnDeviceChange()
    End Sub

    Friend Sub OnDeviceChange()
        ' The flag is checked again because this Friend method can also be called directly, not
        ' only from the timer.
        If LoadingFinished Then
            ' The device is opened before checkConnectionStatus runs, so the status reflects the
            ' new open attempt.
            MyInterface.OpenUSBDevice()                        ' Checks for a connected MCU and opens all devices
            MyInterface.checkConnectionStatus(Me)
        End If
    End Sub

#End Region

#End Region


#Region " Settings Tab - Preference Tab "

#Region " Listbox "
    Private Sub listPrefs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles listPrefs.SelectedIndexChanged
        If LoadingFinished Then
            ' The sender is cast to ListBox to read its SelectedItem, which decides the option
            ' shown.
            Dim PrefList As ListBox = sender
            'Display hidden option depending on which button is pressed
            MyInterface.PreferenceListChanged(PrefList.SelectedItem, Me)
        End If
    End Sub
#End Region

#Region " Color Buttons "
    'Defines the Colors for bits and registers
    Private Sub cmdSetBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetBack.Click
        ' The dialog is seeded with the current colour. The label changes, and preferences are
        ' applied, only when the user presses OK.
        ColorDialog1.Color = lblBitSet.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblBitSet.BackColor = ColorDialog1.Color
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub

    Private Sub cmdSetFore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetFore.Click
        ColorDialog1.Color = lblBitSet.ForeColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblBitSet.ForeColor = ColorDialog1.Color
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub


    Private Sub cmdUnSetBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnSetBack.Click
        ColorDialog1.Color = lblBitNotSet.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblBitNotSet.BackColor = ColorDialog1.Color
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub

    Private Sub cmdUnSetFore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnSetFore.Click
        ColorDialog1.Color = lblBitNotSet.ForeColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblBitNotSet.ForeColor = ColorDialog1.Color
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub

#End Region

#Region " Buttons "

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        MyInterface.ApplyPreferences(Me)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        MyInterface.CancelPreferences(Me)
    End Sub

    Private Sub cmdDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
        ' Defaults are restored first and then applied, so the form shows them at once.
        MyInterface.DefaultPreferences(Me)
        MyInterface.ApplyPreferences(Me)
    End Sub

#End Region

#Region " Radio Buttons "
    Private Sub BitOptions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optValue.CheckedChanged
        If LoadingFinished Then
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub
#End Region

#Region " CheckBox "

    Private Sub chkDisableXLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If LoadingFinished Then
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub

#End Region

#Region " Combo Box"
    Private Sub cboDeltaV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If LoadingFinished Then
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub
#End Region

#Region " Check Box"

    Private Sub chkAdjust2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdjust2.CheckedChanged
        If LoadingFinished Then
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub

    Private Sub chkDEF_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDEF_1.CheckedChanged
        If LoadingFinished Then
            MyInterface.ApplyPreferences(Me)
        End If
    End Sub
#End Region

#End Region


    Private Sub frmGUI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The connection dialog runs only for this device string. It runs while LoadingFinished is
        ' still False, so setting the checkboxes below does not trigger their ApplyPreferences
        ' handlers.
        If (DeviceToUse = "TPS62400/20") Then

            ' The status label is hidden while Form2 is open modally and shown again after
            ' preferences are applied.
            ToolStripStatusLabel5.Visible = False
            Form2.ShowDialog()
            ' Conn1 and Conn2, set after Form2 closes, copy straight into chkDEF_1 and chkAdjust2.
            If (Conn1 = True) Then
                chkDEF_1.Checked = True
            Else
                chkDEF_1.Checked = False
            End If

            If (Conn2 = True) Then
                chkAdjust2.Checked = True
            Else
                chkAdjust2.Checked = False
            End If
            ' One explicit apply replaces the two CheckedChanged calls that the gate suppressed.
            MyInterface.ApplyPreferences(Me)
            ToolStripStatusLabel5.Visible = True
        End If

        ' From here on, control events reach MyInterface. Setting this any earlier would let the
        ' checkbox changes above apply preferences twice.
        LoadingFinished = True          'Allow objects to activate now that lading is finished

        ' This runs after the flag is set, so any control events it raises are forwarded to the
        ' handler rather than dropped.
        MyInterface.ReInitialize(Me)    'Once its set to true, Reload the registers.


    End Sub
End Class
