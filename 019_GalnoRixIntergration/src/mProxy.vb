Imports System.Net
Public Class mProxy
    Inherits Proxy

    ''' <summary>
    ''' Returns Proxy.GetProxy(), which is Nothing unless a saved address is enabled.
    ''' </summary>
    Public Shared Function GetMyProxy() As WebProxy
        Return Proxy.GetProxy()
    End Function
End Class
