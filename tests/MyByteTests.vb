Imports ByteControl

''' <summary>The myByte control, used as a library's caller uses it.</summary>
Public Class MyByteTests
    Private Shared Function Shown(ByVal bits As myByte) As Form
        Dim host As New Form
        host.Controls.Add(bits)
        host.Show()
        Return host
    End Function

    <Fact>
    Public Sub Shows_a_byte_as_eight_bits_and_a_click_flips_one_and_raises_UserChanged()
        Dim bits As New myByte With {.DisplayMode = myByte.ModeType.BitValueMode}
        Dim changes As Integer = 0
        AddHandler bits.UserChanged, Sub() changes += 1
        Using host As Form = Shown(bits)
            bits.updateByteValue(&H28)
            Assert.Equal("00101000", String.Concat(Enumerable.Range(0, 8).Reverse().Select(Function(i) Bit(bits, i).Text)))
            Bit(bits, 3).PerformClick()
            Assert.Equal(&H20, bits.GetByteValue())
            Bit(bits, 0).PerformClick()
            Assert.Equal(&H21, bits.GetByteValue())
            Assert.Equal(2, changes)
            bits.updateByteValue(&HFF)
            Assert.Equal(2, changes)
            bits.DisplayMode = myByte.ModeType.BitWeightMode
            Assert.Equal("76543210", String.Concat(Enumerable.Range(0, 8).Reverse().Select(Function(i) Bit(bits, i).Text)))
            bits.DisplayMode = CType(5, myByte.ModeType)
            Assert.Equal(myByte.ModeType.BitWeightMode, bits.DisplayMode)
        End Using
    End Sub

    <Fact>
    Public Sub Read_only_bits_are_disabled_and_coloured_as_read_only()
        Dim bits As New myByte
        Using host As Form = Shown(bits)
            bits.updateByteValue(&H81)
            bits.updateReadOnlyMaskValue(&HC0)
            Assert.Equal({False, False, True}, {Bit(bits, 7).Enabled, Bit(bits, 6).Enabled, Bit(bits, 5).Enabled})
            Bit(bits, 7).PerformClick()
            Assert.Equal(&H81, bits.GetByteValue())
            Assert.Equal({Color.Gray, Color.LightGray}, {Bit(bits, 7).BackColor, Bit(bits, 6).BackColor})
        End Using
    End Sub

    <Fact>
    Public Sub Colours_from_the_properties_or_setColors_show_at_the_next_refresh()
        Dim bits As New myByte
        Using host As Form = Shown(bits)
            bits.updateByteValue(&H1)
            Assert.NotEqual(Bit(bits, 1).BackColor, Bit(bits, 0).BackColor)
            bits.BitSetBackColor = Color.Red
            Assert.NotEqual(Color.Red, Bit(bits, 0).BackColor)
            bits.updateByteValue(&H1)
            Assert.Equal(Color.Red, Bit(bits, 0).BackColor)
            bits.setColors(Color.Green, Color.Navy, Color.White, Color.Yellow)
            bits.updateByteValue(&H1)
            Assert.Equal({Color.Green, Color.White}, {Bit(bits, 0).BackColor, Bit(bits, 0).ForeColor})
            Assert.Equal({Color.Navy, Color.Yellow}, {Bit(bits, 1).BackColor, Bit(bits, 1).ForeColor})
        End Using
    End Sub

    <Fact>
    Public Sub Lays_its_buttons_out_on_resize()
        Dim bits As New myByte
        Using host As Form = Shown(bits)
            bits.Size = New Size(160, 20)
            Assert.Equal({0, 140}, {Bit(bits, 7).Left, Bit(bits, 0).Left})
            Assert.Equal(New Size(20, 20), Bit(bits, 3).Size)
        End Using
    End Sub
End Class
