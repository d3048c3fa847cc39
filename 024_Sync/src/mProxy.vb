' Subclass whose GetMyProxy returns the same WebProxy, or Nothing, as GetProxy.
Imports System.Net

Public Class mProxy
	Inherits Proxy

	Public Shared Function GetMyProxy() As WebProxy
		Return GetProxy()
	End Function

	Sub New()

	End Sub
End Class
