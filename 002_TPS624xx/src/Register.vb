<Serializable()> Public Class Register


    '
    ' Private data members of the register
    '
    Private sRegName As String
    ''' <summary>
    ''' Holds the register contents. Value and SetBitValue change it only through the mask below,
    ''' while OverrideValue does not.
    ''' </summary>
    Private bValue As Byte
    ''' <summary>
    ''' Each set bit marks a writable bit. The field starts at 0, so writes through Value store 0
    ''' until bits are made read-write.
    ''' </summary>
    Private bReadWriteDef As Byte

    Property Name() As String
        Get
            Return (sRegName)
        End Get
        Set(ByVal svalue As String)
            sRegName = svalue
        End Set
    End Property

    Property Value() As Byte
        Get
            Return (bValue)
        End Get
        Set(ByVal newValue As Byte)
            ' Read-only bits are forced to 0, not kept. For example, with a mask of &H0F, writing
            ' &HFF stores &H0F.
            bValue = bReadWriteDef And newValue
        End Set
    End Property

    Property ReadWriteFilter() As Byte
        Get
            Return (bReadWriteDef)
        End Get
        Set(ByVal bValue As Byte)
            bReadWriteDef = bValue
        End Set
    End Property

    Public Sub SetBitValue(ByVal index As Short, ByVal Value As Boolean)
        Dim b As Byte
        Dim o As Boolean = False
        ' An index outside 0 to 7 is ignored without any error.
        If ((index >= 0) And (index <= 7)) Then
            ' Determine Old Value
            o = getBitValue(index)
            If (o = Value) Then
                Exit Sub
            Else
                If ((o = True) And Value = False) Then
                    b = bValue
                    ' This branch runs only when the bit is set, so the subtraction cannot go
                    ' below zero. For example, index 3 turns &H0C into &H04.
                    b = b - (2 ^ index)
                    ' Re-applying the mask also clears any other read-only bits that OverrideValue
                    ' had set.
                    bValue = b And bReadWriteDef
                Else
                    b = bValue
                    b = b + (2 ^ index)
                    ' Because of the mask, setting a read-only bit has no effect.
                    bValue = b And bReadWriteDef
                End If
            End If
        End If
    End Sub

    Public Function getBitValue(ByVal index As Short) As Boolean
        Dim bcheck As Byte
        bcheck = bValue
        ' The left shift pushes the bits above index out of the byte, and the right shift by 7
        ' leaves only the wanted bit. For example, index 2 with &B00000100 becomes &B10000000
        ' after the first shift and 1 after the second.
        bcheck = bcheck << (7 - index)
        bcheck = bcheck >> 7
        If bcheck = 1 Then
            getBitValue = True
            Exit Function
        End If
        getBitValue = False
        Exit Function
    End Function

    Public Sub SetBitReadOnly(ByVal index As Short)
        Dim bbReadWriteDef As Byte
        Dim bOldValue As Boolean
        If ((index >= 0) And (index <= 7)) Then
            bbReadWriteDef = bReadWriteDef
            ' This uses the same two-shift bit test as getBitValue, applied to the mask.
            bbReadWriteDef = bbReadWriteDef << (7 - index)
            bbReadWriteDef = bbReadWriteDef >> 7
            If (bbReadWriteDef = 1) Then
                bOldValue = True
            Else
                bOldValue = False
            End If
            If (bOldValue = True) Then
                ' The bit is subtracted only when it is set, so the other mask bits are untouched.
                ' The current value is not re-filtered.
                bReadWriteDef = bReadWriteDef - (2 ^ index)
            End If
        End If
    End Sub

    Public Sub SetBitReadWrite(ByVal index As Short)
        Dim bbReadWriteDef As Byte
        Dim bOldValue As Boolean
        If ((index >= 0) And (index <= 7)) Then
            bbReadWriteDef = bReadWriteDef
            bbReadWriteDef = bbReadWriteDef << (7 - index)
            bbReadWriteDef = bbReadWriteDef >> 7
            If (bbReadWriteDef = 1) Then
                bOldValue = True
            Else
                bOldValue = False
            End If
            If (bOldValue = False) Then
                ' The bit is added only when it is clear, which keeps the mask within a byte.
                bReadWriteDef = bReadWriteDef + (2 ^ index)
            End If
        End If
    End Sub

    Public Sub SetAllReadOnly()
        Dim i As Byte
        i = 0
        While (i <= 7)
            SetBitReadOnly(i)
            i = i + 1
        End While
    End Sub

    Public Sub SetAllReadWrite()
        Dim i As Byte
        i = 0
        While (i <= 7)
            SetBitReadWrite(i)
            i = i + 1
        End While
    End Sub

    Public Sub OverrideValue(ByVal newValue As Byte)
        ' Stores the byte as given and ignores the mask, so read-only bits can hold 1 here.
        bValue = newValue
    End Sub
End Class
