''' <summary>
''' Turns a caught exception into an mbStatusError that carries its message and a caller-supplied
''' location; ErrorCode stays at zero.
''' </summary>
Friend Class ErrorHelper

    Private Sub New()

    End Sub

    Friend Shared Function CreateMBError(ByVal ex As Exception, _
                                         ByVal location As String) As mbStatusError
        Dim mbError As New mbStatusError

        With mbError
            .ErrorDescription = ex.Message
            .ErrorLocation = location
        End With

        Return mbError
    End Function

End Class
