Namespace KeyReporting
''' <summary>
''' The connection the reports run on. The program sets it before it loads the reports.
''' </summary>
Public Class Settings
    Public Shared DbSetting As crmDBA.Client
End Class
End Namespace
