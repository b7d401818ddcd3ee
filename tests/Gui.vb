Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as its user does: opens frmGUI as frmDeviceSelection does, answers
''' the modal dialogs that the code under test opens, and reads what reached the bridge stand-in
''' (its lines on standard output).
''' </summary>
Module Gui
    Public Const Part0 As String = "TPS62400/20"
    Public Const Part1 As String = "TPS62401"
    ''' <summary>The texts of the message boxes closed by CloseMessageBox.</summary>
    Public Messages As New List(Of String)
    Private Output As New StringWriter

    ''' <summary>
    ''' Opens frmGUI for a part and waits until its Shown handler is done; for TPS62400/20 it answers
    ''' the Connections dialog first. The bridge lines are collected from here on.
    ''' </summary>
    Public Function OpenMain(ByVal part As String, Optional ByVal def1Linked As Boolean = False, Optional ByVal adj2Linked As Boolean = False) As TPS624xx.frmGUI
        ' Mono's file dialogs fall back to the desktop folder when the last one used is gone
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.GetTempPath())
        CaptureBridgeLines()
        Messages.Clear()
        Dim f As New TPS624xx.frmGUI(part)
        Dim shown As Boolean = False
        AddHandler f.Shown, Sub() shown = True
        If part = Part0 Then
            Answer("Form2", Sub(d)
                                Dim connections As TPS624xx.Form2 = d
                                connections.RadioButton_Conn1_YES.Checked = def1Linked
                                connections.RadioButton_Conn2_YES.Checked = adj2Linked
                                connections.Button1.PerformClick()
                            End Sub)
        End If
        f.Show()
        WaitFor(Function() shown)
        Return f
    End Function

    ''' <summary>Pumps the message loop until the condition holds (five seconds at most).</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(5)
        Do Until condition() OrElse Date.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Assert.True(condition(), "waited five seconds in vain")
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog of the given type (by name) from a timer, since the code under
    ''' test waits in its ShowDialog. A dialog still waiting after three seconds is closed, and its
    ''' type goes into Messages, so that a test fails rather than hangs.
    ''' </summary>
    Public Sub Answer(ByVal typeName As String, ByVal reply As Action(Of Form))
        Dim t As New Timer With {.Interval = 20}
        Dim limit As Date = Date.Now.AddSeconds(3)
        AddHandler t.Tick, Sub()
                               Dim modal As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal).ToArray()
                               Dim d As Form = modal.LastOrDefault(Function(o) o.GetType().Name = typeName)
                               If d Is Nothing AndAlso Date.Now > limit AndAlso modal.Any() Then
                                   t.Dispose()
                                   Messages.Add("unanswered " & modal.Last().GetType().Name)
                                   modal.Last().Close()
                               End If
                               If d Is Nothing Then Return
                               t.Dispose()
                               reply(d)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Closes the next message box and keeps its text in Messages.</summary>
    Public Sub CloseMessageBox()
        Answer("MessageBoxForm", Sub(d)
                                     Messages.Add(CStr(d.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d)))
                                     d.Close()
                                 End Sub)
    End Sub

    ''' <summary>Types a path into the next file dialog and presses its Save or Open button.</summary>
    Public Sub ChooseFile(ByVal path As String)
        Answer("DialogForm", Sub(d)
                                 d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                 d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                             End Sub)
    End Sub

    ''' <summary>Collects the bridge stand-in's lines from here on.</summary>
    Public Sub CaptureBridgeLines()
        Output = New StringWriter
        Console.SetOut(Output)
    End Sub

    ''' <summary>The lines the bridge stand-in printed since CaptureBridgeLines.</summary>
    Public Function BridgeLines() As String()
        Return Output.ToString().Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>The data bytes of the EasyScale writes that reached the board, in hex.</summary>
    Public Function Writes() As String()
        Return BridgeLines().Where(Function(l) l.Contains(" write ")).Select(Function(l) l.Split(" "c)(5)).ToArray()
    End Function

    ''' <summary>
    ''' Raises a control's Click as a user's click does, also for the preferences page's buttons,
    ''' which the program keeps hidden.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Function Bit(ByVal row As ByteControl.myByte, ByVal index As Integer) As Button
        Return CType(row.Controls("cmd" & index), Button)
    End Function
End Module
