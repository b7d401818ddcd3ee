' Holds the application's user settings (a cross-link switch, a voltage step, two paths, four
' display colours, a reference voltage, a step count and two output flags) as plain fields behind
' get/set properties, and stores them as SOAP XML. SaveToDisk writes this whole object to a file.
' LoadFromDisk reads a file into a temporary instance and then copies its fields into this one, so
' code already holding this object sees the new values. Both methods report any failure by
' returning False rather than throwing.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary


''' <summary>
''' The Serializable attribute lets SoapFormatter write every private field, including the Color
''' values. The field names therefore make up the stored file layout, and renaming or adding a field
''' changes what a saved file must contain.
''' </summary>
<Serializable()> Public Class Preferences

    Private bDisableCrossLink As Boolean
    Private dDeltaV As Double
    Private sTestPath As String
    Private sConfigPath As String
    Private bBitWeight As Boolean
    Private sOnFontColor As Color
    Private sOffFontColor As Color
    Private sOnBackColor As Color
    Private sOffBackColor As Color
    Private bSaveVref As Boolean
    Private dVref As Double
    Private lNumSteps As Long
    Private SetAdjust2ToVout As Boolean
    Private SetDEF1ToVout As Boolean

    Property DisableCrossLink() As Boolean
        Get
            Return (bDisableCrossLink)
        End Get
        Set(ByVal bValue As Boolean)
            bDisableCrossLink = bValue
        End Set
    End Property

    Property DeltaV() As Double
        Get
            Return (dDeltaV)
        End Get
        Set(ByVal bValue As Double)
            dDeltaV = bValue
        End Set
    End Property

    Property TestPath() As String
        Get
            Return (sTestPath)
        End Get
        Set(ByVal svalue As String)
            sTestPath = svalue
        End Set
    End Property

    Property ConfigPath() As String
        Get
            Return (sConfigPath)
        End Get
        Set(ByVal svalue As String)
            sConfigPath = svalue
        End Set
    End Property

    Property BitWeight() As Boolean
        Get
            Return (bBitWeight)
        End Get
        Set(ByVal svalue As Boolean)
            bBitWeight = svalue
        End Set
    End Property

    Property OnFontColor() As Color
        Get
            Return (sOnFontColor)
        End Get
        Set(ByVal cvalue As Color)
            sOnFontColor = cvalue
        End Set
    End Property

    Property OffFontColor() As Color
        Get
            Return (sOffFontColor)
        End Get
        Set(ByVal cvalue As Color)
            sOffFontColor = cvalue
        End Set
    End Property

    Property OnBackColor() As Color
        Get
            Return (sOnBackColor)
        End Get
        Set(ByVal cvalue As Color)
            sOnBackColor = cvalue
        End Set
    End Property

    Property OffBackColor() As Color
        Get
            Return (sOffBackColor)
        End Get
        Set(ByVal cvalue As Color)
            sOffBackColor = cvalue
        End Set
    End Property

    Property SaveVref() As Boolean
        Get
            Return (bSaveVref)
        End Get
        Set(ByVal svalue As Boolean)
            bSaveVref = svalue
        End Set
    End Property

    Property Vref() As Double
        Get
            Return (dVref)
        End Get
        Set(ByVal svalue As Double)
            dVref = svalue
        End Set
    End Property
    Property NumSteps() As Long
        Get
            Return (lNumSteps)
        End Get
        Set(ByVal svalue As Long)
            lNumSteps = svalue
        End Set
    End Property

    Property SetADJ2_to_vout() As Boolean
        Get
            Return (SetAdjust2ToVout)
        End Get
        Set(ByVal svalue As Boolean)
            SetAdjust2ToVout = svalue
        End Set
    End Property
    Property SetDEF1_to_vout() As Boolean
        Get
            Return (SetDEF1ToVout)
        End Get
        Set(ByVal svalue As Boolean)
            SetDEF1ToVout = svalue
        End Set
    End Property

    Public Function SaveToDisk(ByVal Path As String) As Boolean
        Try
            ' File.Create replaces any existing file at Path. The Using block closes the stream
            ' even when Serialize throws.
            Using Saver As Stream = File.Create(Path)
                Dim mySoapFormatter As New SoapFormatter
                mySoapFormatter.Serialize(Saver, Me)
            End Using
            Return True
        Catch ex As Exception
            ' Any error, such as a bad path, denied access or a serialization failure, is
            ' swallowed, so the caller learns only that saving failed.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads a file written by SaveToDisk back into this object, every stored field.
    ''' </summary>
    Public Function LoadFromDisk(ByVal Path As String) As Boolean
        Try
            Dim Loaded As Preferences
            Using Opener As Stream = File.OpenRead(Path)
                Dim mySoapFormatter As New SoapFormatter With {.Binder = New ConfigurationFileBinder}
                ' DirectCast throws if the file's root object is not a Preferences. The Catch
                ' below turns that into False and leaves this object unchanged.
                Loaded = DirectCast(mySoapFormatter.Deserialize(Opener), Preferences)
            End Using
            ' GetSerializableMembers lists the fields the formatter stores. GetObjectData reads
            ' their values from Loaded in that same order, and PopulateObjectMembers writes them
            ' into Me. The copy runs only after the whole file has been read, so a file that fails
            ' to read leaves the current settings as they were.
            Dim Fields As Reflection.MemberInfo() = FormatterServices.GetSerializableMembers(GetType(Preferences))
            FormatterServices.PopulateObjectMembers(Me, Fields, FormatterServices.GetObjectData(Loaded, Fields))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
