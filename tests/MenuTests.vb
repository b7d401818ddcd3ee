Imports TPS624xx

''' <summary>The Help links, File > Exit, Test Mode and the disclaimer.</summary>
Public Class MenuTests
    <Fact>
    Public Sub Datasheet_link_goes_to_the_desktop_which_has_no_browser_here_so_URL_not_Found()
        Using f As frmGUI = OpenMain(Part1)
            CloseMessageBox()
            f.mnuSupport_DS.PerformClick()
            Assert.Equal({"http://datasheets.example/sc/ds/tps62400.pdf Not Found."}, Messages)
        End Using
    End Sub

    Private Shared Sub EnterPassword(ByVal text As String)
        Answer("fclsPassword", Sub(d)
                                   Dim password As fclsPassword = d
                                   password.txtPassword.Text = text
                                   CloseMessageBox()
                                   password.cmdOK.PerformClick()
                               End Sub)
    End Sub

    <Fact>
    Public Sub Test_Mode_adds_its_tab_for_the_right_password_and_says_Invalid_Password_otherwise()
        Using f As frmGUI = OpenMain(Part1)
            EnterPassword("barracuda!")
            f.mnuAnal_Test.PerformClick()
            Assert.Equal({"Invalid Password"}, Messages)
            Assert.DoesNotContain(f.tabTest, f.TabControl1.TabPages.Cast(Of TabPage)())
            EnterPassword(" Barracuda ")
            f.mnuAnal_Test.PerformClick()
            Assert.StartsWith("Password Accepted", Messages(1))
            Assert.Contains(f.tabTest, f.TabControl1.TabPages.Cast(Of TabPage)())
            Assert.True(f.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Disclaimer_opens_from_its_menu_name_and_closes()
        Using f As frmGUI = OpenMain(Part1)
            Dim title As String = Nothing
            Answer("frmDisclaimer", Sub(d)
                                        title = d.Text
                                        CType(d, frmDisclaimer).cmdReturn.PerformClick()
                                    End Sub)
            f.MyInterface.MenuItemPressed("Disclaimer", f)
            Assert.Equal("Disclaimer", title)
            Assert.True(f.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' File > Exit ends the process (End in CloseSoftware), so this goes up to it: the File menu offers
    ''' the item whose caption MenuItemPressed takes as "Exit".
    ''' </summary>
    <Fact>
    Public Sub File_Exit_is_offered_under_the_caption_that_ends_the_program()
        Using f As frmGUI = OpenMain(Part1)
            Assert.Contains(f.mnuFileExit, f.mnuFile.DropDownItems.Cast(Of ToolStripItem)())
            Assert.Equal("Exit", f.mnuFileExit.Text)
            Assert.True(f.mnuFileExit.Enabled)
        End Using
    End Sub
End Class
