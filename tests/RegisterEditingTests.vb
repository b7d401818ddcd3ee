Imports TPS624xx

''' <summary>Editing, writing and showing the three registers on the main window.</summary>
Public Class RegisterEditingTests
    ''' <summary>
    ''' Bit 0 is the lowest bit, so clicking it on the Part1 default of &amp;H9F (159) gives
    ''' &amp;H9E (158). Only the edited row's W button turns red. Bit 7 is disabled, so clicking it
    ''' changes nothing. Editing bits sends nothing to the device, so only the start-up write stays
    ''' recorded.
    ''' </summary>
    <Fact>
    Public Sub Clicking_a_bit_flips_it_updates_the_label_and_marks_the_row_unwritten()
        Using f As frmGUI = OpenMain(Part1)
            Bit(f.reg00, 0).PerformClick()
            Assert.Equal(&H9E, f.reg00.GetByteValue())
            Assert.Equal("158", f.lblReg00.Text)
            Assert.Equal(Color.Red, f.cmdWrite00.ForeColor)
            Assert.Equal(Color.Black, f.cmdWrite02.ForeColor)
            Bit(f.reg00, 7).PerformClick()
            Assert.Equal(&H9E, f.reg00.GetByteValue())
            Assert.Empty(Writes().Skip(1))
        End Using
    End Sub

    ''' <summary>
    ''' Flipping bit 0 of reg02 turns its default &amp;HC0 into &amp;HC1. W sends only that row,
    ''' after the start-up A8, and turns the button black again. WRITE REGISTERS then sends rows 00,
    ''' 01 and 02 in that order: 9F, A8, C1.
    ''' </summary>
    <Fact>
    Public Sub W_writes_its_row_and_WRITE_REGISTERS_writes_all_three_to_the_bridge_and_the_device()
        Using f As frmGUI = OpenMain(Part1)
            Bit(f.reg02, 0).PerformClick()
            f.cmdWrite02.PerformClick()
            Assert.Equal({"A8", "C1"}, Writes())
            Assert.Equal(Color.Black, f.cmdWrite02.ForeColor)
            Assert.EndsWith("ack asked True ack given True", BridgeLines().Last())
            f.cmdWriteAll.PerformClick()
            Assert.Equal({"A8", "C1", "9F", "A8", "C1"}, Writes())
            Assert.Equal("193", f.lblReg02.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Setting reg00 to &amp;H1F clears bit 7, and the bridge line then reports ack asked False.
    ''' With the check box still ticked, the write is reported as failed, and the message shows the
    ''' data in decimal (31). CloseMessageBox is set up before the click, since the box appears
    ''' during it.
    ''' </summary>
    <Fact>
    Public Sub A_write_whose_ack_was_asked_for_and_not_given_shows_an_error()
        Using f As frmGUI = OpenMain(Part1)
            Assert.True(f.checkBoxAcknowladge.Checked)
            f.reg00.updateByteValue(&H1F)
            CloseMessageBox()
            f.cmdWrite00.PerformClick()
            Assert.Equal({"Error! Acknowladge bit is false. Data: 31"}, Messages)
            Assert.EndsWith("ack asked False ack given False", BridgeLines().Last())
        End Using
    End Sub

    ''' <summary>
    ''' Each combo writes as soon as it changes, with no W click. The top three bits of the row are
    ''' kept and the index fills the low five bits. For example, reg00 &amp;H9F keeps &amp;H80 and
    ''' index 5 gives &amp;H85 (133); &amp;HA8 keeps &amp;HA0 plus 29 (&amp;H1D), giving &amp;HBD
    ''' (189); &amp;HC0 plus 31 gives &amp;HDF (223). The indexes stay as chosen afterwards.
    ''' </summary>
    <Fact>
    Public Sub Choosing_a_voltage_writes_the_index_under_the_kept_top_three_bits()
        Using f As frmGUI = OpenMain(Part1)
            f.cboDEF_1_Low.SelectedIndex = 5
            f.cboDEF_1_High.SelectedIndex = 29
            f.cboDEF_2.SelectedIndex = 31
            Assert.Equal({"A8", "85", "BD", "DF"}, Writes())
            Assert.Equal({"133", "189", "223"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Assert.Equal({5, 29, 31}, {f.cboDEF_1_Low.SelectedIndex, f.cboDEF_1_High.SelectedIndex, f.cboDEF_2.SelectedIndex})
        End Using
    End Sub

    ''' <summary>
    ''' The start-up write logs the default speed by name. A speed chosen in the combo is logged by
    ''' its index, and reg00 is still sent unchanged as 9F.
    ''' </summary>
    <Fact>
    Public Sub The_chosen_speed_is_used_for_the_next_write()
        Using f As frmGUI = OpenMain(Part1)
            Assert.Contains("speed Speed_E2C_35kHz", BridgeLines().Last())
            f.cboSpeed.SelectedIndex = 3
            f.cmdWrite00.PerformClick()
            Assert.Contains("data 9F speed 3 ", BridgeLines().Last())
        End Using
    End Sub

    ''' <summary>
    ''' Unticking subtracts 128 from each default: 159→31, 168→40 and 192→64. All three rows are
    ''' marked unwritten, and ticking again restores the values. Neither change writes anything
    ''' beyond the start-up A8.
    ''' </summary>
    <Fact>
    Public Sub The_Ack_check_box_sets_or_clears_bit_7_of_all_three_registers()
        Using f As frmGUI = OpenMain(Part1)
            f.checkBoxAcknowladge.Checked = False
            Assert.Equal({"31", "40", "64"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Assert.Equal({Color.Red, Color.Red, Color.Red}, {f.cmdWrite00.ForeColor, f.cmdWrite01.ForeColor, f.cmdWrite02.ForeColor})
            f.checkBoxAcknowladge.Checked = True
            Assert.Equal({"159", "168", "192"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Assert.Equal({"A8"}, Writes())
        End Using
    End Sub

    ''' <summary>
    ''' PFM/PWM drives the mode pin low and PWM drives it high. The pin lines are logged in the
    ''' order the options are chosen.
    ''' </summary>
    <Fact>
    Public Sub The_mode_pin_follows_PWM_or_PFM_PWM()
        Using f As frmGUI = OpenMain(Part1)
            f.optPFM_PWM.Checked = True
            f.optPWM.Checked = True
            Assert.Equal({"xUSB: mode pin False", "xUSB: mode pin True"}, BridgeLines().Where(Function(l) l.Contains("mode pin")))
        End Using
    End Sub

    ''' <summary>
    ''' Hex labels are two uppercase digits. A bit click while in Hex updates the label in Hex, and
    ''' switching back to Dec shows the same value in decimal.
    ''' </summary>
    <Fact>
    Public Sub Hex_and_Dec_switch_the_register_labels()
        Using f As frmGUI = OpenMain(Part1)
            f.optHex.Checked = True
            Assert.Equal({"9F", "A8", "C0"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Bit(f.reg00, 0).PerformClick()
            Assert.Equal("9E", f.lblReg00.Text)
            f.optDecimal.Checked = True
            Assert.Equal("158", f.lblReg00.Text)
        End Using
    End Sub
End Class
