''' <summary>
''' Holds two shared Boolean flags, starting False, reachable class-wide without any instance.
''' </summary>
Public Class GlobalVariables
    Public Shared Conn1 As Boolean
    Public Shared Conn2 As Boolean
    Public Sub New()
    End Sub
End Class
