Imports GalnoRix.Intergration
''' <summary>
''' Serializable makes every private field below part of the serialized form, so renaming or
''' retyping a field changes what stored instances carry.
''' </summary>
<Serializable(), System.ComponentModel.TypeConverter(GetType(PropertyGridConverter)), CLSCompliant(True)> _
Public Class IntegrationDetail
    ''' <summary>
    ''' The constructor assigns this same default again, so the two must be changed together.
    ''' </summary>
    Private _integrationName As String = "Default Name"
''' <summary>
''' Never given a default here or in the constructor, so a new instance holds the enum's zero value
''' until it is set.
''' </summary>
Private _IntegrationType As eIntegrationType
    Private _IntegrationMethod As eIntegrationMethod
Private _userNameRequired As Boolean
    Private _fileName As String = String.Empty
    Private _passwordrequired As Boolean
    ''' <summary>
    ''' Starts True and, apart from the constructor, only the Filename setter changes it.
    ''' </summary>
    Private _isweblink As Boolean = True
    Private _url As String = String.Empty

    Private _MiEventCode As Integer
    ''' <summary>
    ''' Unlike the other strings this starts as Nothing, not String.Empty.
    ''' </summary>
    Private _CompanyDataIdentifier As String

    Public Property [MiEventCode] As Integer
        Get
            Return _MiEventCode
        End Get
        Set(ByVal value As Integer)
            _MiEventCode = value
        End Set
    End Property

    Public Property [CompanyDataIdentifier] As String
        Get
            Return _CompanyDataIdentifier
        End Get
        Set(ByVal value As String)
            _CompanyDataIdentifier = value
        End Set
    End Property

    Public Property [IntegrationName]() As String
        Get
            Return _integrationName
        End Get
        Set(ByVal value As String)
            _integrationName = value
        End Set
    End Property
    Public Property [IntegrationType]() As eIntegrationType
        Get
            Return _IntegrationType
        End Get
        Set(ByVal value As eIntegrationType)
            _IntegrationType = value
        End Set
    End Property
    Public Property [IntegrationMethod]() As eIntegrationMethod
        Get
            Return _IntegrationMethod
        End Get
        Set(ByVal value As eIntegrationMethod)
            _IntegrationMethod = value
        End Set
    End Property
    ''' <summary>
    ''' Setting a file name also chooses IntegrationMethod from its extension and overwrites
    ''' whatever method was set before.
    ''' </summary>
    Public Property [Filename]() As String
        Get
            Return _fileName
        End Get
        Set(ByVal Value As String)
            ' The name is stored before the extension check, so passing Nothing stores Nothing and
            ' clears the web-link flag before ToLower throws.
            _fileName = Value
            ' Cleared first so that only the fallback branch below turns it back on.
            _isweblink = False
            ' Lower-casing only the local copy makes the extension check case-insensitive, so
            ' "Tool.DLL" counts as a library while the stored name keeps its original case.
            Value = Value.ToLower
            If Value.EndsWith(".dll") Then
                _IntegrationMethod = eIntegrationMethod.Dll
            ElseIf Value.EndsWith(".exe") Then
                ' The .exe, .js, .vbs, .wsh and .bat extensions all choose Executable. For
                ' example, "Run.BAT" is lowered to "run.bat", becomes Executable, and isWebLink
                ' stays False.
                _IntegrationMethod = eIntegrationMethod.Executable
            ElseIf Value.EndsWith(".js") Then
                _IntegrationMethod = eIntegrationMethod.Executable
            ElseIf Value.EndsWith(".vbs") Then
                _IntegrationMethod = eIntegrationMethod.Executable
            ElseIf Value.EndsWith(".wsh") Then
                _IntegrationMethod = eIntegrationMethod.Executable
            ElseIf Value.EndsWith(".bat") Then
                _IntegrationMethod = eIntegrationMethod.Executable
            Else
                ' Any other name, including one with no extension or an empty string, is treated
                ' as a link, so "page.htm" gives href and isWebLink True.
                _isweblink = True
                _IntegrationMethod = eIntegrationMethod.href
            End If
        End Set
    End Property
    Public Property [UserNameRequired]() As Boolean
        Get
            Return _userNameRequired
        End Get
        Set(ByVal value As Boolean)
            _userNameRequired = value
        End Set
    End Property

    Public Property [PasswordRequired]() As Boolean
        Get
            Return _passwordrequired
        End Get
        Set(ByVal value As Boolean)
            _passwordrequired = value
        End Set
    End Property

    ''' <summary>
    ''' Only the name is returned, so two details with the same name print alike.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return [IntegrationName]
    End Function
    ''' <summary>
    ''' Only the Filename setter changes this value, so it can disagree with IntegrationMethod if
    ''' the method is set directly.
    ''' </summary>
    Public ReadOnly Property isWebLink As Boolean
        Get
            Return _isweblink
        End Get
    End Property
    ''' <summary>
    ''' Independent of Filename, so setting a Url changes neither IntegrationMethod nor isWebLink.
    ''' </summary>
    Public Property Url() As String
        Get
            Return _url
        End Get
        Set(ByVal value As String)
            _url = value
        End Set
    End Property

    ''' <summary>
    ''' Restores the same defaults as the field initializers and sets the method to href, which
    ''' agrees with the initial isWebLink value of True.
    ''' </summary>
    Public Sub New()
        _integrationName = "Default Name"
        _IntegrationMethod = eIntegrationMethod.href
        _fileName = String.Empty
        _isweblink = True
        _url = String.Empty
    End Sub
End Class
