''' <summary>
''' Holds a name for use with List.Find, and reports whether a post variable's Name equals that
''' stored name.
''' </summary>
Public Class PostVarMatch

    Public sMatchName As String
    Public Sub New(ByVal MatchName As String)
        sMatchName = MatchName
    End Sub
    Friend Function MatchPostVar(ByVal oPostVar As claPostVar) As Boolean
        If oPostVar.Name = sMatchName Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
