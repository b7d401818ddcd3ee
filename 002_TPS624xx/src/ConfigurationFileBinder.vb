''' <summary>
''' Lets the SOAP formatter build only the program's own file types (Device, its Controller and
''' Preferences) from a configuration or preferences file; any other type in the file is refused
''' with a SerializationException, as a file that this program did not write.
''' </summary>
Friend Class ConfigurationFileBinder
    Inherits SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        For Each fileType As Type In {GetType(Device), GetType(Controller), GetType(Preferences)}
            If typeName = fileType.FullName Then Return fileType
        Next
        Throw New SerializationException("The file holds a type that this program does not write: " & typeName)
    End Function
End Class
