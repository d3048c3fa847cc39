' Exposes the base proxy lookup as GetMyProxy, returning crmDBA.Proxy.GetProxy's WebProxy
' unchanged.
Imports System.Net
Imports crmDBA.Index
Imports crmDBA.DataAccess
Imports crmLinks.MBRoutines
Imports crmLinks
Imports crmCommon
Imports crmCommon.crmCommon

Public Class mProxy
    Inherits crmDBA.Proxy

    Public Shared Function GetMyProxy() As System.Net.WebProxy
        Return crmDBA.Proxy.GetProxy()
    End Function


End Class
