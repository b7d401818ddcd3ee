''' <summary>
''' Holds the voltage limits of one part; setControllerProperties fills them from the exact
''' part-number text.
''' </summary>
<Serializable()> Public Class Controller
    Private tpscntrlType As String
    Private tpsminVout, tpsmaxVout, tpsVsel0, tpsVsel1 As Double
    Private tpsMinDEF1Low, tpsMinDEF1High, tpsMinDEF2 As Double ' minimum DEFs

    Public Sub New(ByVal PN As String)
        ' The Select Case in setControllerProperties compares the given text as is.
        tpscntrlType = PN
        ' Nothing assigned to a Double gives 0, so every limit starts at 0 until
        ' setControllerProperties runs.
        Me.tpsminVout = Nothing
        Me.tpsmaxVout = Nothing
        Me.tpsVsel0 = Nothing
        Me.tpsVsel1 = Nothing
        Me.tpsMinDEF1Low = Nothing ' minimum DEFs
        Me.tpsMinDEF1High = Nothing
        Me.tpsMinDEF2 = Nothing
        setControllerProperties()
    End Sub

    Public ReadOnly Property PN() As String
        'returns the "model" or PN of the tps controller
        Get
            Return tpscntrlType
        End Get
    End Property

    ' minimum DEFs
    Public Property minDEF1Low() As Double
        'sets/gets the minimum DEF1 Low values
        Get
            Return tpsMinDEF1Low
        End Get
        Set(ByVal value As Double)
            tpsMinDEF1Low = value
        End Set
    End Property

    Public Property minDEF1High() As Double
        'sets/gets the minimum DEF1 High values
        Get
            Return tpsMinDEF1High
        End Get
        Set(ByVal value As Double)
            tpsMinDEF1High = value
        End Set
    End Property

    Public Property minDEF2() As Double
        'sets/gets the minimum DEF2 values
        Get
            Return tpsMinDEF2
        End Get
        Set(ByVal value As Double)
            tpsMinDEF2 = value
        End Set
    End Property

    Public Property minVout() As Double
        'sets/gets the minimum voltage output 
        Get
            Return tpsminVout
        End Get
        Set(ByVal value As Double)
            tpsminVout = value
        End Set
    End Property

    Public Property maxVout() As Double
        'sets/gets the maximum voltage output 
        Get
            Return tpsmaxVout
        End Get
        Set(ByVal value As Double)
            tpsmaxVout = value
        End Set
    End Property

    Public Property Vsel0() As Double
        'sets/gets the Vout sel0 control pin's related voltage output value
        Get
            Return tpsVsel0
        End Get
        Set(ByVal value As Double)
            tpsVsel0 = value
        End Set
    End Property

    Public Property Vsel1() As Double
        'sets/gets the Vout sel1 control pin's related voltage output value
        Get
            Return tpsVsel1
        End Get
        Set(ByVal value As Double)
            tpsVsel1 = value
        End Set
    End Property

    Public Sub setControllerProperties()
        ' minimum DEFs
        Select Case tpscntrlType
            ' The whole string, slash included, must match.
            Case "TPS62400/20" : tpsMinDEF1Low = 0.8 : tpsMinDEF1High = 0.9 : tpsMinDEF2 = 0.6 : tpsVsel0 = 1.05 : tpsVsel1 = 1.35 'Vsel1
            Case "TPS62401" : tpsMinDEF1Low = 0.8 : tpsMinDEF1High = 0.9 : tpsMinDEF2 = 0.6 : tpsVsel0 = 1.05 : tpsVsel1 = 1.35 'Vsel1
            Case "TPS62351" : tpsminVout = 0.6 : tpsmaxVout = 1.3875 : tpsVsel0 = 0.9 : tpsVsel1 = 1.1 'Vsel1
            Case "TPS62352" : tpsminVout = 0.6 : tpsmaxVout = 1.3875 : tpsVsel0 = 0.9 : tpsVsel1 = 1.1 'Vsel1
            Case Else : tpsminVout = 0 : tpsmaxVout = 0 : tpsVsel0 = 0 : tpsVsel1 = 0
        End Select

    End Sub
End Class
