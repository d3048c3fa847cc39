' Holds a database setting and, when a token is given, passes it to LoginToken; Start returns a
' Boolean.
Imports crmDBA.Publics

Namespace Compliance
Public Class Alerts
    Dim m_DBsetting As DBSetting

    Public Sub New(ByVal DBvalue As DBSetting, Optional ByVal token As String = "")
        m_DBsetting = DBvalue
        LoginToken.m_DBvalue = DBvalue
        If token <> "" Then LoginToken.SetToken(token)
    End Sub

    Public Function Start() As Boolean

    End Function
End Class
End Namespace
