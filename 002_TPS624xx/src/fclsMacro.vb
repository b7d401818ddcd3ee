''' <summary>
''' Plays a macro of register writes against the main form, one text line at a time, either timed or
''' stepped by hand. Each line has the form "register,data,delay". ExecuteLineReturnDelayTime merges
''' the data into the register's current byte, triggers the main form's matching write command and
''' returns the delay. Run arms Timer1, whose tick runs the selected line, picks the next one with
''' SelectNextLine and rearms itself with that delay. Step and Pause stop the timer, and
''' _nextValidLineIndex carries the position between ticks.
''' </summary>
Public Class fclsMacro
    Dim _nextValidLineIndex As Integer = 0
    Dim _isSelectedIndexChanging As Boolean = False
    Dim _MainFormInterfaceHandler As InterfaceHandler
    Dim _mainFormRef As frmGUI
    Dim _Def1HighEnabled As Boolean

    Public Sub New(ByRef MainFormRef As frmGUI)
        Me.New()
        _mainFormRef = MainFormRef
        _MainFormInterfaceHandler = MainFormRef.MyInterface
        ' Only this part number accepts "01h" lines; for any other part those lines are skipped
        ' with no error note.
        If _MainFormInterfaceHandler.GetPN() = "TPS62401" Then
            _Def1HighEnabled = True
        Else
            _Def1HighEnabled = False
        End If
    End Sub

    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Blank lines, lines starting with an apostrophe and bad lines all return a delay of 1. A bad
    ''' line gets an "'Err:" prefix, which turns it into a comment line.
    ''' </summary>
    Private Function ExecuteLineReturnDelayTime(ByRef line As String) As Integer

        Dim params(2) As String
        Dim delay As Integer = 1
        Dim data As Byte

        If line.Trim().Length = 0 Then
            Return delay
        End If

        If line(0) = "'" Then
            Return delay
        End If

        Try
            params = line.Split(",")
            ' Fewer than three fields, a non-numeric delay or data above 255 throws here, and the
            ' Catch reports it as an invalid command.
            delay = CInt(params(2))
            If (delay <= 0) Then
                delay = 1
                line = "'Err: Invalid delay time:" & line
                Exit Try
            End If
            data = CByte(params(1))
            If data > &H1F Then
                line = "'Err: data > 31: " & line
                Exit Try
            End If
            Select Case params(0)
                Case "00h"
                    ' Keeps the register's top three bits and puts the data in the low five. For
                    ' example, a current value of &HA7 with data 5 gives (&HA7 And &HE0) + 5 =
                    ' &HA5.
                    data = (_mainFormRef.reg00.GetByteValue And &HE0) + data
                    _mainFormRef.reg00.updateByteValue(data)
                    _MainFormInterfaceHandler.CommandButtonPressed("cmdWrite00", _mainFormRef)
                Case "01h"
                    If _Def1HighEnabled = True Then
                        data = (_mainFormRef.reg01.GetByteValue And &HE0) + data
                        _mainFormRef.reg01.updateByteValue(data)
                        _MainFormInterfaceHandler.CommandButtonPressed("cmdWrite01", _mainFormRef)
                    End If
                Case "02h"
                    data = (_mainFormRef.reg02.GetByteValue And &HE0) + data
                    _mainFormRef.reg02.updateByteValue(data)
                    _MainFormInterfaceHandler.CommandButtonPressed("cmdWrite02", _mainFormRef)
                Case Else
                    line = "'Err: Invalid Register:" & line
            End Select

        Catch
            delay = 1
            line = "'Err: Invalid Command:" & line
        End Try

        Return delay

    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        _nextValidLineIndex = lbMacro.SelectedIndex
        ' Run starts at the selected line and needs one. Run stays disabled until the macro ends
        ' or Pause or Step is pressed.
        If _nextValidLineIndex = -1 Then Return
        cmdRun.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Timer1.Start()
        Return
    End Sub

    'Return -1 if no next valid line exist
    Private Function SelectNextLine(ByVal currentLineIndex As Integer) As Integer
        Dim nextLineIndex As Integer = currentLineIndex + 1
        If nextLineIndex > lbMacro.Items.Count - 1 Then
            If (chkLoop.Checked) Then
                Return 0
            Else
                Return -1
            End If
        End If

        Return nextLineIndex
    End Function


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim delayTime As Integer
        ' Stopping first means no tick fires while the line executes; the timer restarts only with
        ' the new interval.
        Timer1.Stop()
        lbMacro.SelectedIndex = _nextValidLineIndex
        delayTime = ExecuteLineReturnDelayTime(lbMacro.Items.Item(lbMacro.SelectedIndex))
        _nextValidLineIndex = SelectNextLine(lbMacro.SelectedIndex)
        ' A non-looping macro has ended here, and the selection stays on the last line run.
        If _nextValidLineIndex = -1 Then
            _nextValidLineIndex = lbMacro.SelectedIndex
            cmdRun.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            ' The delay of the line just run is the wait before the next line.
            Timer1.Interval = delayTime
            Timer1.Start()
        End If
        Return
    End Sub

    Private Sub cmdStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStep.Click
        Timer1.Stop()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdRun.Enabled = True
        ' Step runs the selected line at once, ignoring its delay, then moves the selection on.
        If lbMacro.SelectedIndex = -1 Then Return
        ExecuteLineReturnDelayTime(lbMacro.Items.Item(lbMacro.SelectedIndex))
        _nextValidLineIndex = SelectNextLine(lbMacro.SelectedIndex)
        If _nextValidLineIndex = -1 Then
            _nextValidLineIndex = lbMacro.SelectedIndex
        End If
        lbMacro.SelectedIndex = _nextValidLineIndex
    End Sub

    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        Timer1.Stop()
        cmdRun.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub fclsMacro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selects the first line on opening, so Run or Step can start without a click.
        lbMacro.SelectedIndex = SelectNextLine(-1)
    End Sub


End Class
