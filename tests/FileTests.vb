Imports System.IO
Imports System.Runtime.Serialization.Formatters.Soap
Imports TPS624xx

''' <summary>Configuration files: saving and loading them.</summary>
Public Class FileTests
    Private Shared Function NewPath() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
    End Function

    Private Shared Function ReadDevice(ByVal fileName As String) As Device
        Using s As Stream = File.OpenRead(fileName)
            Return CType(New SoapFormatter().Deserialize(s), Device)
        End Using
    End Function

    <Fact>
    Public Sub Save_Configuration_File_writes_the_device_state_as_SOAP_XML()
        Dim fileName As String = NewPath()
        Using f As frmGUI = OpenMain(Part1)
            f.cboDEF_1_Low.SelectedIndex = 3
            ChooseFile(fileName)
            f.mnuFile_SaveConfig.PerformClick()
            Assert.Equal("File saved.", f.StatusStrip1.Items(0).Text)
        End Using
        Assert.StartsWith("<SOAP-ENV:Envelope", File.ReadAllText(fileName))
        Dim saved As Device = ReadDevice(fileName)
        Assert.Equal({&H83, &HA8, &HC0}, {saved.DEF_1_Low, saved.DEF_1_High, saved.DEF_2})
        Assert.Equal(Part1, saved.ControllerInfo.PN)
    End Sub

    <Fact>
    Public Sub Load_Configuration_File_restores_the_device_and_writes_all_three_registers_to_the_EVM()
        Dim fileName As String = NewPath()
        Dim config As New Device(Part1)
        config.WriteByteToVirtualDevice(&H83)
        config.WriteByteToVirtualDevice(&HC7)
        Using s As Stream = File.Create(fileName)
            Call New SoapFormatter().Serialize(s, config)
        End Using
        Using f As frmGUI = OpenMain(Part1)
            ChooseFile(fileName)
            f.mnuFile_LoadConfig.PerformClick()
            Assert.Equal("File Loaded.", f.StatusStrip1.Items(0).Text)
            Assert.Equal({"131", "168", "199"}, {f.lblReg00.Text, f.lblReg01.Text, f.lblReg02.Text})
            Assert.Equal({"A8", "A8", "83", "A8", "C7"}, Writes())
            Assert.Equal(2, BridgeLines().Count(Function(l) l.Contains("firmware")))
            Assert.Equal("TPS62401 Operational", f.ToolStripStatusLabel5.Text)
        End Using
    End Sub

    <Fact>
    Public Sub A_file_the_program_did_not_write_is_refused()
        Dim fileName As String = NewPath()
        File.WriteAllText(fileName, "not a configuration file")
        Using f As frmGUI = OpenMain(Part1)
            f.cboDEF_1_Low.SelectedIndex = 3
            ChooseFile(fileName)
            CloseMessageBox()
            f.mnuFile_LoadConfig.PerformClick()
            Assert.StartsWith("Error Opening File", Messages.Single())
            Assert.Equal("File wasn't Loaded.", f.StatusStrip1.Items(0).Text)
            Assert.Equal("131", f.lblReg00.Text)
            ' A SOAP file of a type that the program does not write is refused as not its own.
            Using s As Stream = File.Create(fileName)
                Call New SoapFormatter().Serialize(s, New Specialized.StringCollection())
            End Using
            ChooseFile(fileName)
            CloseMessageBox()
            f.mnuFile_LoadConfig.PerformClick()
            Assert.Contains("wasn't created with this application", Messages.Last())
        End Using
    End Sub
End Class
