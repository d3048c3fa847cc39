Imports Microsoft.Win32
Imports System.Net
Public Class mProxy
    Inherits Proxy

    ''' <summary>
    ''' Exposes the base class GetProxy result under a shadowing shared name.
    ''' </summary>
    Public Shared Shadows Function GetMyProxy() As WebProxy
        Return GetProxy()
    End Function
End Class
