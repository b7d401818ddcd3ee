Imports System.IO
Imports TPS624xx

''' <summary>The preferences, kept in preferences.xml beside the program.</summary>
Public Class PreferencesTests
    Private Const FileName As String = "preferences.xml"

    <Fact>
    Public Sub Defaults_are_written_on_the_first_start_and_applied_from_the_file_on_later_starts()
        File.Delete(FileName)
        Try
            OpenMain(Part1).Dispose()
            Dim written As New Preferences
            Assert.True(written.LoadFromDisk(FileName))
            Assert.Equal(Color.FromArgb(0, 0, 225).ToArgb(), written.OnBackColor.ToArgb())
            Assert.Equal(Color.FromArgb(64, 128, 128).ToArgb(), written.OffBackColor.ToArgb())
            Assert.False(written.BitWeight)
            written.BitWeight = True
            written.OnBackColor = Color.Red
            Assert.True(written.SaveToDisk(FileName))
            Using f As frmGUI = OpenMain(Part1)
                Assert.True(f.optWeight.Checked)
                Assert.Equal(ByteControl.myByte.ModeType.BitWeightMode, f.reg00.DisplayMode)
                Assert.Equal("4", Bit(f.reg00, 4).Text)
                Assert.Equal(Color.Red.ToArgb(), Bit(f.reg00, 4).BackColor.ToArgb())
            End Using
        Finally
            File.Delete(FileName)
        End Try
    End Sub

    Private Shared Sub PickColour(ByVal f As frmGUI, ByVal button As Button, ByVal colour As Color)
        Answer("DialogForm", Sub(d)
                                 f.ColorDialog1.Color = colour
                                 d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                             End Sub)
        Click(button)
    End Sub

    <Fact>
    Public Sub Colour_buttons_Apply_Cancel_and_Use_Defaults_of_the_preferences_page()
        File.Delete(FileName)
        Try
            Using f As frmGUI = OpenMain(Part1)
                PickColour(f, f.cmdSetBack, Color.Green)
                PickColour(f, f.cmdSetFore, Color.Yellow)
                PickColour(f, f.cmdUnSetBack, Color.Navy)
                PickColour(f, f.cmdUnSetFore, Color.Orange)
                Assert.Equal({Color.Green, Color.Yellow}, {Bit(f.reg00, 4).BackColor, Bit(f.reg00, 4).ForeColor})
                Assert.Equal({Color.Navy, Color.Orange}, {Bit(f.reg02, 4).BackColor, Bit(f.reg02, 4).ForeColor})
                f.lblBitSet.BackColor = Color.Black
                Click(f.cmdCancel)
                Assert.Equal(Color.Green.ToArgb(), f.lblBitSet.BackColor.ToArgb())
                f.lblBitSet.BackColor = Color.Black
                Click(f.cmdApply)
                Assert.Equal(Color.Black, Bit(f.reg00, 4).BackColor)
                Click(f.cmdDefault)
                Assert.Equal(Color.FromArgb(0, 0, 225), Bit(f.reg00, 4).BackColor)
                Assert.Equal(Color.FromArgb(64, 128, 128), Bit(f.reg02, 4).BackColor)
            End Using
            Dim saved As New Preferences
            Assert.True(saved.LoadFromDisk(FileName))
            Assert.Equal(Color.FromArgb(0, 0, 225).ToArgb(), saved.OnBackColor.ToArgb())
        Finally
            File.Delete(FileName)
        End Try
    End Sub

    <Fact>
    Public Sub SaveToDisk_and_LoadFromDisk_store_and_restore_every_preference()
        Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Dim saved As New Preferences With {.BitWeight = True, .OnBackColor = Color.Red, .OffBackColor = Color.Navy, .OnFontColor = Color.Yellow, .OffFontColor = Color.Orange, .SetADJ2_to_vout = True, .SetDEF1_to_vout = True, .DeltaV = 0.9}
        Assert.True(saved.SaveToDisk(fileName))
        Dim loaded As New Preferences
        Assert.True(loaded.LoadFromDisk(fileName))
        Assert.Equal({Color.Red, Color.Navy, Color.Yellow, Color.Orange}, {loaded.OnBackColor, loaded.OffBackColor, loaded.OnFontColor, loaded.OffFontColor})
        Assert.Equal({True, True, True}, {loaded.BitWeight, loaded.SetADJ2_to_vout, loaded.SetDEF1_to_vout})
        Assert.Equal(0.9, loaded.DeltaV)
        File.WriteAllText(fileName, "not a preferences file")
        Assert.False(loaded.LoadFromDisk(fileName))
        Assert.False(loaded.LoadFromDisk(fileName & ".missing"))
        Assert.Equal(Color.Red, loaded.OnBackColor)
    End Sub
End Class
