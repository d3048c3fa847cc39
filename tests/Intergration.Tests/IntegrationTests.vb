Imports System.IO
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK

''' <summary>
''' A plug-in as the integration runner finds it: the class marked IntegratorStartup that
''' implements Iintegration. It quotes for the first client, and fails without a client.
''' </summary>
<IntegratorStartup()>
Public Class TestQuotePlugIn
    Implements Iintegration

    ''' <summary>
    ''' Stays Nothing until Start meets an empty client list; a later successful Start does not
    ''' clear it.
    ''' </summary>
    Private _LastError As String
    ''' <summary>
    ''' Created once per instance, so each successful Start on the same instance appends one more
    ''' quote to the same list.
    ''' </summary>
    Private _QuoteInformation As New IntergrationReturnedData

    Public Function Start(ByVal ClientInfo As ClientInformation) As Boolean Implements Iintegration.Start
        ' Checked before Clients(0) is read: an empty list would otherwise throw instead of
        ' returning False. CoreReportsThePlugInsFailureAndLastError expects this exact message.
        If ClientInfo.Clients.Count = 0 Then
            _LastError = "No client to quote for."
            Return False
        End If
        Dim Quote As New InsuranceQuote
        Quote.Provider = "Quote for " & ClientInfo.Clients(0).Surname
        ' The request's type is copied as is; the test below sets LifeQuote and expects Life, so
        ' those two names carry one value.
        Quote.ProductType = ClientInfo.IntegrationType
        _QuoteInformation.InsuranceQuotes.Add(Quote)
        Return True
    End Function

    Public ReadOnly Property LastError() As String Implements Iintegration.LastError
        Get
            Return _LastError
        End Get
    End Property

    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData Implements Iintegration.QuoteInformation
        Get
            Return _QuoteInformation
        End Get
    End Property
End Class

Public Class IntegrationTests

    Private Shared Function PlugInDetail() As IntegrationDetail
        Dim Detail As New IntegrationDetail
        Detail.IntegrationName = "Test"
        ' Points Core at this test assembly itself, so the class it finds by the IntegratorStartup
        ' attribute is TestQuotePlugIn.
        Detail.Filename = GetType(TestQuotePlugIn).Assembly.Location
        Return Detail
    End Function

    ''' <summary>
    ''' The shipped InsuranceConfig.xml, read from the application folder, names the plug-ins; an
    ''' entry is found by its name and by any name of its type.
    ''' </summary>
    <Fact>
    Public Sub InsuranceConfigLoadsAndFindsAnIntegration()
        Dim Config As New Integrations
        ' Without an argument Load reads the configuration from the application folder; the
        ' overload taking a path is used further down.
        Config.Load()

        ' Asking for Phi finds an entry whose type reads IncomeProtection, so the lookup compares
        ' enum values and those names share one value.
        Dim Found = Config.FindIntegration("TheExchange", eIntegrationType.Phi)

        Assert.NotNull(Found)
        Assert.Equal(eIntegrationType.IncomeProtection, Found.IntegrationType)
        Assert.Equal("Exchange2.dll", Found.Filename)
        Assert.Equal(eIntegrationMethod.Dll, Found.IntegrationMethod)
    End Sub

    <Fact>
    Public Sub FindIntegrationGivesNothingForAnotherTypeOrName()
        Dim Config As New Integrations
        Config.Load()

        ' The name alone is not enough: the same name with another type gives Nothing, as does an
        ' unknown name.
        Assert.Null(Config.FindIntegration("TheExchange", eIntegrationType.Home))
        Assert.Null(Config.FindIntegration("No such integration", eIntegrationType.Life))
    End Sub

    <Fact>
    Public Sub LoadOfAMissingFileThrows()
        ' A fresh GUID file name in the temp folder is a path that cannot already exist; Call is
        ' needed because a VB statement cannot begin with New.
        Assert.Throws(Of FileNotFoundException)(Sub() Call New Integrations().Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xml")))
    End Sub

    ''' <summary>
    ''' Core loads the dll named by the detail, runs its IntegratorStartup class with ClientInfo
    ''' and hands back what it returned.
    ''' </summary>
    <Fact>
    Public Sub CoreRunsThePlugInClassMarkedIntegratorStartup()
        Dim Runner As New Core
        Runner.ClientInfo = New ClientInformation
        Runner.ClientInfo.IntegrationType = eIntegrationType.LifeQuote
        Runner.ClientInfo.Clients.Add(New Client With {.Surname = "Smith"})

        Assert.True(Runner.Start(PlugInDetail()))

        Assert.Equal("Quote for Smith", Runner.QuoteInfo.InsuranceQuotes(0).Provider)
        Assert.Equal(eIntegrationType.Life, Runner.QuoteInfo.InsuranceQuotes(0).ProductType)
    End Sub

    <Fact>
    Public Sub CoreReportsThePlugInsFailureAndLastError()
        Dim Runner As New Core
        ' No clients are added, so the plug-in's guard makes Start return False and Core passes
        ' the plug-in's LastError through word for word.
        Runner.ClientInfo = New ClientInformation

        Assert.False(Runner.Start(PlugInDetail()))
        Assert.Equal("No client to quote for.", Runner.LastError)
    End Sub

    <Fact>
    Public Sub CoreFailsForADllWithoutAPlugInClass()
        Dim Detail As New IntegrationDetail
        ' The library's own assembly has no class marked IntegratorStartup; the error text names
        ' the attribute it looked for.
        Detail.Filename = GetType(IntegrationDetail).Assembly.Location
        Dim Runner As New Core

        Assert.False(Runner.Start(Detail))
        Assert.Contains("IntegratorStartup", Runner.LastError)
    End Sub

    <Fact>
    Public Sub CoreFailsForAMissingDll()
        Dim Detail As New IntegrationDetail
        Detail.IntegrationName = "Gone"
        Detail.Filename = "NoSuchPlugIn.dll"
        Dim Runner As New Core

        Assert.False(Runner.Start(Detail))
        ' A load failure is reported as the integration's name followed by ": " and the cause.
        Assert.StartsWith("Gone: ", Runner.LastError)
    End Sub

    ''' <summary>
    ''' An Executable integration succeeds when the program ends with code 0 and fails otherwise.
    ''' </summary>
    <Fact>
    Public Sub CoreRunsAnExecutableAndChecksItsExitCode()
        Dim Detail As New IntegrationDetail
        ' /bin/true exits with 0 and /bin/false with 1, so this test needs a Unix-like system.
        Detail.Filename = "/bin/true"
        Detail.IntegrationMethod = eIntegrationMethod.Executable
        Dim Runner As New Core
        Runner.ClientInfo = New ClientInformation
        Assert.True(Runner.Start(Detail))

        ' The same Core and Detail are reused, so the second Start's outcome and LastError replace
        ' the first's.
        Detail.Filename = "/bin/false"
        Detail.IntegrationMethod = eIntegrationMethod.Executable
        Assert.False(Runner.Start(Detail))
        Assert.Contains("ended with code 1", Runner.LastError)
    End Sub

End Class
