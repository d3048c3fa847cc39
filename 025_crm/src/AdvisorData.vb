''' <summary>
''' Pairs an advisor name with a reference, and ToString returns the name for display in list
''' controls.
''' </summary>
Public Class AdvisorData
    Public Name As String
    Public Ref As String

    Public Overloads Overrides Function ToString() As String
        Return Name
    End Function
End Class
