''' <summary>
''' The proxy settings the main program reaches through crmLinks (its mProxy inherits this): the same
''' class and registry settings as crmDBA's.
''' </summary>
Public Class Proxy
    Inherits crmDBA.Proxy
End Class
