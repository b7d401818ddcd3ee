Imports TPS624xx

''' <summary>The start, Select IC, the Connections dialog and the bridge connection.</summary>
Public Class StartTests
    <Fact>
    Public Sub Splash_shows_the_version_and_SelectIC_opens_the_main_window_for_the_chosen_part()
        ' The splash shows the minor number padded to two digits, so version 1.2 reads "Version
        ' 1.02". The title bar uses the full four-part version.
        Dim version As Version = GetType(frmGUI).Assembly.GetName().Version
        Using splash As New StartSplashScreen
            splash.Show()
            Assert.Equal(String.Format("Version {0}.{1:00}", version.Major, version.Minor), splash.Version.Text)
        End Using
        ' Select IC starts on TPS62400. OK hides the dialog and opens exactly one main window,
        ' which has to be waited for until its status reads operational.
        Dim selection As New frmDeviceSelection
        selection.Show()
        Assert.True(selection.optTPS62400.Checked)
        selection.optTPS62401.Checked = True
        selection.OK_Button.PerformClick()
        Dim main As frmGUI = Application.OpenForms.OfType(Of frmGUI)().Single()
        WaitFor(Function() main.ToolStripStatusLabel5.Text = "TPS62401 Operational")
        Assert.False(selection.Visible)
        Assert.Equal("CalteZa  TPS624xx EVM  v." & version.ToString(), main.Text)
        ' These forms were not opened with Using, so they are disposed here.
        main.Dispose()
        selection.Dispose()
    End Sub

    ''' <summary>
    ''' Part1 is the TPS62401, with defaults &amp;H9F, &amp;HA8 and &amp;HC0. Part0 starts at
    ''' &amp;H80, &amp;HA0 and &amp;HC0.
    ''' </summary>
    <Theory>
    <InlineData(Part1, "159", "168", "192", "0.800 V", "0.60 V", True)>
    <InlineData(Part0, "128", "160", "192", "Set By R6/R7", "Set By R4/R5", False)>
    Public Sub SelectIC_opens_the_part_with_its_register_defaults_and_combos(ByVal part As String, ByVal reg00 As String, ByVal reg01 As String, ByVal reg02 As String, ByVal def1Low0 As String, ByVal def2_0 As String, ByVal is62401 As Boolean)
        Using f As frmGUI = OpenMain(part)
            Assert.Equal({reg00, reg01, reg02}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Assert.Equal(Format(Now, "d"), f.StatusStrip1.Items(2).Text)
            For Each row As ByteControl.myByte In {f.reg00, f.reg01, f.reg02}
                ' Of the top four bits only bit 4 can be clicked. Bit 0 ends within 4 pixels of
                ' the row's right edge, so bits run from 7 on the left to 0 on the right.
                Assert.Equal({False, False, False, True}, {Bit(row, 7).Enabled, Bit(row, 6).Enabled, Bit(row, 5).Enabled, Bit(row, 4).Enabled})
                Assert.InRange(Bit(row, 0).Right, row.Width - 4, row.Width + 4)
            Next
            ' There are 32 entries, one for each value of the five low bits.
            Assert.Equal(32, f.cboDEF_1_Low.Items.Count)
            Assert.Equal(def1Low0, f.cboDEF_1_Low.Items(0))
            Assert.Equal(def2_0, f.cboDEF_2.Items(0))
            ' Only the 62401 shows the DEF_1 high combo. Only the other part lets the two link
            ' check boxes be changed.
            Assert.Equal(is62401, f.cboDEF_1_High.Visible)
            Assert.Equal(is62401, f.LabelDef_1_High.Visible)
            Assert.Equal(Not is62401, f.chkDEF_1.Enabled)
            Assert.Equal(Not is62401, f.chkAdjust2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Connections_dialog_Yes_turns_the_linked_combo_into_its_voltage_list()
        ' The two flags answer the Connections dialog. A linked pin turns its combo from the
        ' resistor text into a list of voltages, and the main window is enabled once the dialog is
        ' answered.
        Using f As frmGUI = OpenMain(Part0, def1Linked:=True, adj2Linked:=False)
            Assert.True(f.chkDEF_1.Checked)
            Assert.True(f.Enabled)
            Assert.Equal("0.600 V", f.cboDEF_1_Low.Items(0))
            Assert.Equal("0.825 V", f.cboDEF_1_Low.Items(1))
            Assert.Equal("Set By R4/R5", f.cboDEF_2.Items(0))
        End Using
        Using f As frmGUI = OpenMain(Part0, def1Linked:=False, adj2Linked:=True)
            Assert.Equal("Set By R6/R7", f.cboDEF_1_Low.Items(0))
            Assert.Equal("0.60 V", f.cboDEF_2.Items(0))
        End Using
    End Sub

    ''' <summary>
    ''' At start the bridge gets its firmware and the EVM check write of A8. A device change loads
    ''' the firmware once more but adds two more A8 writes.
    ''' </summary>
    <Fact>
    Public Sub Bridge_gets_the_firmware_and_the_EVM_check_write_at_start_and_after_a_device_change()
        Using f As frmGUI = OpenMain(Part1)
            Assert.Contains("xUSB: firmware 0 bytes, version 18.2.1, bridge attached True", BridgeLines())
            Assert.Equal({"A8"}, Writes())
            Assert.Equal("TPS62401 Operational", f.ToolStripStatusLabel5.Text)
            Assert.Equal("USB Bridge Version: 18.2.1", f.StatusStrip1.Items(1).Text)
            f.OnDeviceChange()
            Assert.Equal(2, BridgeLines().Count(Function(l) l.Contains("firmware")))
            Assert.Equal({"A8", "A8", "A8"}, Writes())
        End Using
    End Sub

    ''' <summary>
    ''' With XUSB_BRIDGE set to "absent" no bridge is found. Clearing bit 4 still gives &amp;H8F
    ''' (143) in the window, and W sends nothing.
    ''' </summary>
    <Fact>
    Public Sub Without_a_bridge_the_program_says_so_and_still_edits_its_virtual_registers()
        Environment.SetEnvironmentVariable("XUSB_BRIDGE", "absent")
        Try
            Using f As frmGUI = OpenMain(Part1)
                Assert.Equal("Device NOT Operational", f.ToolStripStatusLabel5.Text)
                Assert.Equal("USB Bridge is not attached", f.StatusStrip1.Items(1).Text)
                Bit(f.reg00, 4).PerformClick()
                f.cmdWrite00.PerformClick()
                Assert.Equal("143", f.lblReg00.Text)
                Assert.Equal(&H8F, f.reg00.GetByteValue())
                Assert.Empty(Writes())
            End Using
        Finally
            ' The variable is cleared in Finally so that later tests find the bridge again even if
            ' an assert fails.
            Environment.SetEnvironmentVariable("XUSB_BRIDGE", Nothing)
        End Try
    End Sub
End Class
