''' <summary>
''' Holds a shared error-reporting routine that takes an exception plus optional context text.
''' </summary>
Module ErrorFunctions
    Public Sub ShowError(ByVal ex As Exception, Optional ByVal strInfo As String = "")
    End Sub

End Module
