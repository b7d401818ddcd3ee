Imports System.IO
Imports TPS624xx

''' <summary>Macro files, listed and run by fclsMacro.</summary>
Public Class MacroTests
    ''' <summary>Loads the lines as a macro file from the File menu and hands the macro window to use.</summary>
    Private Shared Sub RunMacro(ByVal f As frmGUI, ByVal lines As String(), ByVal use As Action(Of fclsMacro))
        Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        File.WriteAllLines(fileName, lines)
        ChooseFile(fileName)
        Answer("fclsMacro", Sub(d)
                                use(CType(d, fclsMacro))
                                CType(d, fclsMacro).cmdClose.PerformClick()
                            End Sub)
        f.mnuFile_LoadMacro.PerformClick()
    End Sub

    <Fact>
    Public Sub Step_writes_each_line_and_marks_a_bad_line_without_writing_it()
        Using f As frmGUI = OpenMain(Part1)
            Dim listed As String() = Nothing
            RunMacro(f, {"00h,5,100", "'comment", "02h,40,1", "01h,3,1"},
                     Sub(macro)
                         For i As Integer = 1 To 4
                             macro.cmdStep.PerformClick()
                         Next
                         listed = macro.lbMacro.Items.Cast(Of String)().ToArray()
                     End Sub)
            Assert.Equal({"00h,5,100", "'comment", "'Err: data > 31: 02h,40,1", "01h,3,1"}, listed)
            Assert.Equal({"A8", "85", "A3"}, Writes())
            Assert.Equal({"133", "163", "192"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            ' Close gives the main window back.
            Assert.True(f.Enabled)
            Bit(f.reg00, 1).PerformClick()
            Assert.Equal("135", f.lblReg00.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Run_with_Loop_repeats_the_file_until_Pause_or_Close()
        Using f As frmGUI = OpenMain(Part1)
            Dim written As Integer
            RunMacro(f, {"00h,1,10", "02h,2,10"},
                     Sub(macro)
                         macro.chkLoop.Checked = True
                         macro.cmdRun.PerformClick()
                         WaitFor(Function() Writes().Length >= 6)
                         macro.cmdPause.PerformClick()
                         written = Writes().Length
                         Threading.Thread.Sleep(50)
                         Application.DoEvents()
                         Assert.Equal(written, Writes().Length)
                         Assert.True(macro.cmdRun.Enabled)
                         macro.cmdRun.PerformClick()
                         WaitFor(Function() Writes().Length >= written + 4)
                     End Sub)
            written = Writes().Length
            Threading.Thread.Sleep(100)
            Application.DoEvents()
            Assert.Equal(written, Writes().Length)
            Assert.Equal({"A8", "81", "C2", "81", "C2"}, Writes().Take(5))
        End Using
    End Sub

    <Fact>
    Public Sub Run_waits_a_delay_longer_than_32767_ms()
        Using f As frmGUI = OpenMain(Part1)
            RunMacro(f, {"00h,1,40000", "02h,2,1"},
                     Sub(macro)
                         macro.cmdRun.PerformClick()
                         WaitFor(Function() Writes().Length >= 2)
                         Threading.Thread.Sleep(50)
                         Application.DoEvents()
                         Assert.Equal(40000, macro.Timer1.Interval)
                     End Sub)
            Assert.Equal({"A8", "81"}, Writes())
        End Using
    End Sub

    <Fact>
    Public Sub Run_and_Step_do_nothing_for_an_empty_file_or_with_no_line_selected()
        Using f As frmGUI = OpenMain(Part1)
            For Each lines As String() In {New String() {}, New String() {"00h,5,1"}}
                RunMacro(f, lines,
                         Sub(macro)
                             macro.lbMacro.SelectedIndex = -1
                             macro.cmdRun.PerformClick()
                             macro.cmdStep.PerformClick()
                             Threading.Thread.Sleep(50)
                             Application.DoEvents()
                         End Sub)
            Next
            Assert.Equal({"A8"}, Writes())
        End Using
    End Sub

    <Fact>
    Public Sub Bad_delays_data_registers_and_commands_are_marked_and_01h_is_skipped_on_TPS62400_20()
        Using f As frmGUI = OpenMain(Part0)
            Dim listed As String() = Nothing
            RunMacro(f, {"", "00h,5,0", "00h,32,5", "03h,1,5", "00h,x,5", "01h,7,5"},
                     Sub(macro)
                         For i As Integer = 1 To 6
                             macro.cmdStep.PerformClick()
                         Next
                         listed = macro.lbMacro.Items.Cast(Of String)().ToArray()
                     End Sub)
            Assert.Equal({"", "'Err: Invalid delay time:00h,5,0", "'Err: data > 31: 00h,32,5", "'Err: Invalid Register:03h,1,5", "'Err: Invalid Command:00h,x,5", "01h,7,5"}, listed)
            Assert.Equal({"A0"}, Writes())
            Assert.Equal("160", f.lblReg01.Text)
        End Using
    End Sub
End Class
