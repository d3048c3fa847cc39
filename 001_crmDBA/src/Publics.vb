''' <summary>
''' Holds application-wide members: the assembly version text and one shared login token.
''' </summary>
Public Module Publics

    Public Function ApplicationVersion() As String
        Return My.Application.Info.Version.ToString
    End Function

    Public LoginToken As New cLoginToken
End Module
