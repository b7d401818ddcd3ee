' A user control that shows one byte as eight buttons, one per bit, with the most significant bit
' on the left, and lets the user toggle unlocked bits by clicking. The value and a read-only mask
' are kept in two byte fields. updateByteValue and updateReadOnlyMaskValue store them and call
' RefreshView, which walks the bits from weight 128 down to 1 and passes each button to
' CalculateAndSetBits to set its caption, colours and enabled state. A click flips one bit,
' repaints and raises UserChanged. The colour properties only store values, so a new colour
' appears at the next repaint.
Imports System.ComponentModel

Public Class myByte
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Current value shown by the buttons; it is written only by updateByteValue and bit_Click.
    ''' </summary>
    Private myByteValue As Byte
    Dim SetBackColor As Color
    Dim ClearBackColor As Color
    Dim SetForeColor As Color
    Dim ClearForeColor As Color

    Dim ReadOnlySetForeColor As Color
    Dim ReadOnlySetBackColor As Color
    Dim ReadOnlyClearForeColor As Color
    Dim ReadOnlyClearBackColor As Color


    Private Mode As ModeType
    ''' <summary>
    ''' A 1 bit here locks the matching button: it is drawn in the read-only colours and disabled.
    ''' Zero leaves every bit editable.
    ''' </summary>
    Private myReadOnlyMask As Byte = 0

    Public Sub New()
        ' Required by the Windows Form Designer
        InitializeComponent()
        ' Initialize the byte value and other variables
        myByteValue = 0
        SetBackColor = New Color
        ClearBackColor = New Color
        SetForeColor = New Color
        ClearBackColor = New Color
        ReadOnlyClearBackColor = New Color
        ReadOnlyClearForeColor = New Color
        ReadOnlySetBackColor = New Color
        ReadOnlySetForeColor = New Color
        'Initialize the colors for active, inactive, readonly active and readonly inactive.
        'Set bits default to the system highlight colors, cleared bits to the system control color.
        SetBackColor = SystemColors.Highlight
        ' Takes the control's background as it is during construction, so later changes to
        ' BackColor do not reach cleared bits unless BitClearBackColor is set.
        ClearBackColor = Me.BackColor
        SetForeColor = SystemColors.HighlightText
        ClearForeColor = Color.Black
        ReadOnlyClearBackColor = Color.LightGray
        ReadOnlyClearForeColor = Color.DarkGray
        ReadOnlySetBackColor = Color.Gray
        ReadOnlySetForeColor = Color.DarkGray

        'Refresh the view with the populated values that were set by initialization.

        Me.updateByteValue(0)
    End Sub


    ''' <summary>
    ''' Like the other colour properties, this setter only stores the colour; buttons change at the
    ''' next RefreshView, which runs on a value, mask or display-mode change.
    ''' </summary>
    <Description("Gets/Sets the BackColor of Control when it's value is Set(equal to 1)")> _
    Public Property BitSetBackColor() As Color
        Get
            Return SetBackColor
        End Get
        Set(ByVal Value As Color)
            SetBackColor = Value
        End Set
    End Property

    <Description("Gets/Sets the ForeColor of Control when it's value is Set(equal to 1)")> _
    Public Property BitSetForeColor() As Color
        Get
            ' Get SetForeColor
            Return SetForeColor
        End Get
        Set(ByVal Value As Color)
            SetForeColor = Value
        End Set
    End Property
    <Description("Gets/Sets the BackColor of Control when it's value is cleared(equal to 0)")> _
    Public Property BitClearBackColor() As Color
        Get
            Return ClearBackColor
        End Get
        Set(ByVal Value As Color)
            ClearBackColor = Value
        End Set
    End Property
    <Description("Gets/Sets the ForeColor of Control when it's value is cleared(equal to 0)")> _
    Public Property BitClearForeColor() As Color
        Get
            Return ClearForeColor
        End Get
        Set(ByVal Value As Color)
            ClearForeColor = Value
        End Set
    End Property

    <Description("Gets/Sets the BackColor of the bits in the Control when it's readonly and set")> _
    Public Property BitReadOnlySetBackColor() As Color
        Get
            Return ReadOnlySetBackColor
        End Get
        Set(ByVal Value As Color)
            ReadOnlySetBackColor = Value
        End Set
    End Property
    <Description("Gets/Sets the ForeColor of the bits in the Control when it's readonly and set")> _
    Public Property BitReadOnlySetForeColor() As Color
        Get
            ' Get SetForeColor
            Return ReadOnlySetForeColor
        End Get
        Set(ByVal Value As Color)
            ReadOnlySetForeColor = Value
        End Set
    End Property
    <Description("Gets/Sets the BackColor of the bits in the Control when it's readonly and cleared")> _
    Public Property BitReadOnlyClearBackColor() As Color
        Get
            Return ReadOnlyClearBackColor
        End Get
        Set(ByVal Value As Color)
            ReadOnlyClearBackColor = Value
        End Set
    End Property
    <Description("Gets/Sets the ForeColor of the bits in the Control when it's readonly and cleared")> _
    Public Property BitReadOnlyClearForeColor() As Color
        Get
            Return ReadOnlyClearForeColor
        End Get
        Set(ByVal Value As Color)
            ReadOnlyClearForeColor = Value
        End Set
    End Property

    Public Enum ModeType
        BitWeightMode = 0 'Default display mode.
        BitValueMode = 1  'This mode displays 1's and 0's for each bit in the total byte value
    End Enum
    <Description("Gets/Sets the Display Mode of the Control. BitValueMode Shows the 1 or 0 in the caption for each bit while BitWeightMode displays the power of 2 weight of that bit")> _
    Public Property DisplayMode() As ModeType
        Get
            Return Mode
        End Get
        Set(ByVal Value As ModeType)
            ' An enum variable can hold any integer, so values other than the two members are
            ' ignored and the current mode is kept.
            If Value = ModeType.BitValueMode Or Value = ModeType.BitWeightMode Then
                Mode = Value
                'Update the view
                Me.RefreshView()
            End If
        End Set
    End Property

    Public Sub updateByteValue(ByVal newValue As Byte)

        ' Update the value in the control
        If (newValue < 256) And (newValue >= 0) Then

            myByteValue = newValue

            'Update the view
            Me.RefreshView()
        End If

    End Sub
    ''' <summary>
    ''' Each 1 bit locks the button of the same weight, for example 0x81 locks the leftmost and
    ''' rightmost buttons.
    ''' </summary>
    Public Sub updateReadOnlyMaskValue(ByVal newValue As Byte)

        ' Update the value in the control
        If (newValue < 256) And (newValue >= 0) Then

            myReadOnlyMask = newValue

            'Refresh the view
            RefreshView()

        End If
    End Sub
    ''' <summary>
    ''' Changes only the four normal colours; the read-only colours stay as they are and nothing is
    ''' repainted here.
    ''' </summary>
    Public Sub setColors(ByVal ActiveBackColor As Color, ByVal InactiveBackColor As Color, ByVal ActiveForeColor As Color, ByVal InactiveForeColor As Color)
        ' Set the active and inactive colors either on form initialization or at runtime.
        SetBackColor = ActiveBackColor
        ClearBackColor = InactiveBackColor
        SetForeColor = ActiveForeColor
        ClearForeColor = InactiveForeColor
    End Sub

    ''' <summary>
    ''' In BitWeightMode the caption is the button's Tag whether the bit is on or off, so only
    ''' colour shows the state; BitValueMode writes 1 or 0.
    ''' </summary>
    Private Sub SetIndividualBitValue(ByRef b As Button, ByVal _On As Boolean)

        If _On = True Then
            If Me.Mode = ModeType.BitValueMode Then
                b.Text = 1
            Else
                b.Text = b.Tag
            End If
        Else
            If Me.Mode = ModeType.BitValueMode Then
                b.Text = 0
            Else
                b.Text = b.Tag
            End If
        End If
    End Sub
    'This function sets the color and enables or disables the button based on its read-only state

    Private Sub SetIndividualBitColor(ByRef b As Button, ByVal _On As Boolean, ByVal _ReadOnly As Boolean)
        ' Disabled buttons raise no Click, so a read-only bit cannot be toggled by the user, while
        ' its colours still tell set from cleared.
        If _On = True Then
            If _ReadOnly = True Then
                b.BackColor = ReadOnlySetBackColor
                b.ForeColor = ReadOnlySetForeColor
                b.Enabled = False
            Else
                b.BackColor = SetBackColor
                b.ForeColor = SetForeColor
                b.Enabled = True
            End If
        Else
            If _ReadOnly = True Then
                b.BackColor = ReadOnlyClearBackColor
                b.ForeColor = ReadOnlyClearForeColor
                b.Enabled = False
            Else
                b.BackColor = ClearBackColor
                b.ForeColor = ClearForeColor
                b.Enabled = True
            End If
        End If
    End Sub
    'This function decides what state(1/0)each bit is in and sets/clears it accordingly

    Private Sub CalculateAndSetBits(ByRef _button As Button, ByRef _offset As Byte, ByRef ByteMask As Byte, ByRef ByteValue As Byte)

        ' The value and mask are working copies passed ByRef, and each call takes off its own
        ' weight when that bit is present, so the next call only sees the lower bits. For example
        ' 200 at weight 128 leaves 72, then 72 at weight 64 leaves 8.
        If ByteValue >= _offset Then
            ByteValue = ByteValue - _offset
            SetIndividualBitValue(_button, True)

            If ByteMask >= _offset Then
                ByteMask = ByteMask - _offset
                SetIndividualBitColor(_button, True, True)
            Else
                SetIndividualBitColor(_button, True, False)
            End If

        Else
            SetIndividualBitValue(_button, False)
            If ByteMask >= _offset Then
                ByteMask = ByteMask - _offset
                SetIndividualBitColor(_button, False, True)
            Else
                SetIndividualBitColor(_button, False, False)

            End If

        End If

    End Sub

    Private Sub RefreshView()
        'Format the display based on the Value and ReadOnlyMask variables
        Dim tbyte As Byte = myByteValue
        Dim tbyteMask As Byte = myReadOnlyMask
        ' Calls must run from weight 128 down to 1; a greater-or-equal test only isolates a bit
        ' once all higher weights have been removed. With value 200 and mask 72, bits 7, 6 and 3
        ' show as set, and bits 6 and 3 are locked.
        CalculateAndSetBits(cmd7, 128, tbyteMask, tbyte)
        CalculateAndSetBits(cmd6, 64, tbyteMask, tbyte)
        CalculateAndSetBits(cmd5, 32, tbyteMask, tbyte)
        CalculateAndSetBits(cmd4, 16, tbyteMask, tbyte)
        CalculateAndSetBits(cmd3, 8, tbyteMask, tbyte)
        CalculateAndSetBits(cmd2, 4, tbyteMask, tbyte)
        CalculateAndSetBits(cmd1, 2, tbyteMask, tbyte)
        CalculateAndSetBits(cmd0, 1, tbyteMask, tbyte)

    End Sub

    Public Function GetByteValue() As Byte
        Return myByteValue
    End Function
    Private Sub bit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click
        Dim caption As Button
        Dim bitLoopCount As Short
        Dim temp As Byte
        Dim offset As Byte

        caption = CType(sender, Button)
        ' Tag must hold the bit index 0 to 7, because it gives both the shift amount and the
        ' weight of the bit.
        bitLoopCount = CShort(CInt(caption.Tag))

        temp = myByteValue
        ' Shifting left by 7 minus the index drops every higher bit off the byte, and shifting
        ' right by 7 drops every lower one. For 44 and index 3, 44 shifted left 4 is 192, and 192
        ' shifted right 7 is 1, so bit 3 is set.
        temp = temp << 7 - bitLoopCount
        temp = temp >> 7
        ' The power operator returns a Double that is narrowed to Byte here; index 7 gives 128.
        offset = 2 ^ bitLoopCount


        ' Subtracting only when the bit is set and adding only when it is clear flips just that
        ' bit, and the result stays within 0 to 255.
        If temp = 1 Then
            myByteValue = myByteValue - offset
        Else
            myByteValue = myByteValue + offset
        End If


        RefreshView()

        ' Raised only for clicks; updateByteValue changes the value without raising it.
        RaiseEvent UserChanged(Me)

    End Sub

    ''' <summary>
    ''' Handlers receive the sender ByRef.
    ''' </summary>
    Public Event UserChanged(ByRef sender As Object)


    ' Layout runs this too, so the buttons are laid out again after a form's auto-scaling has
    ' scaled them.
    Private Sub myByte_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize, MyBase.Layout

        Dim button As Button
        ' Width divided by 8 is a Double that is rounded to a Long, so a width of 203 gives 25 and
        ' leaves a few pixels unused at the right.
        Dim mywidth As Long = Me.Width / 8
        Dim myheight As Long = Me.Height

        ' Every child control is cast to Button here, so any other kind of child control would
        ' throw an invalid cast.
        For Each button In Me.Controls()
            button.Width = mywidth
            button.Height = myheight
        Next
        ' cmd7 holds weight 128 and sits at the left, the same order RefreshView uses.
        cmd7.Left = 0
        cmd6.Left = mywidth
        cmd5.Left = mywidth * 2
        cmd4.Left = mywidth * 3
        cmd3.Left = mywidth * 4
        cmd2.Left = mywidth * 5
        cmd1.Left = mywidth * 6
        cmd0.Left = mywidth * 7
    End Sub
End Class
