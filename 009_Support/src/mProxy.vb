''' <summary>
''' Publishes the inherited GetProxy result through a shared, public WebProxy function.
''' </summary>
Public Class mProxy
    Inherits Proxy

    Public Shared Function GetMyProxy() As System.Net.WebProxy
        Return GetProxy()

    End Function
End Class
