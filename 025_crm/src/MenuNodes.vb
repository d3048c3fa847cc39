''' <summary>
''' Class for holding menu information based on XML file
''' </summary>
Public Class MenuNodes

    Public Nodes() As MenuNode

    ''' <summary>
    ''' Each string is "text;tag"; DrawTree splits it at the first semicolon.
    ''' </summary>
    Structure MenuNode
        Dim Level1 As String
        Dim Level2() As String
    End Structure
End Class
