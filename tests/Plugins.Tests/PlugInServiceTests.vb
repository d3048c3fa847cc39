Imports System.IO
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The plug-ins run by Core against the stand-ins of their outside services (stubs/Services), their
''' settings pointed at it: the quotes and the card payment they bring back land in the returned data.
''' </summary>
Public Class PlugInServiceTests
    Implements IClassFixture(Of ServicesServer)

    Private ReadOnly Server As ServicesServer

    Public Sub New(ByVal Server As ServicesServer)
        Me.Server = Server
    End Sub

    Private Shared Function NewClientInfo() As ClientInformation
        Dim Info As New ClientInformation
        Info.Clients.Add(New Client With {.Title = "Mr", .Forenames = "John", .Surname = "Smith", .Sex = "Male", .Date_of_birth = New Date(1970, 5, 17), .IsSmoker = True})
        Info.Clients.Add(New Client With {.Title = "Mrs", .Forenames = "Jane", .Surname = "Jones", .Sex = "Female", .Date_of_birth = New Date(1972, 3, 2)})
        Info.Mortgage.PropertyAddress.Line1 = "1 High Street"
        Info.Mortgage.PropertyAddress.PostCode = "LS1 1AA"
        Info.Mortgage.LoanAmount = 150000
        Info.Mortgage.CoverPeriodTerm.Years = 25
        Info.InsuranceRequest.BenefitAmount = 150000
        Info.InsuranceRequest.Term = 25
        Info.UserName = "broker"
        Info.Password = "secret"
        Info.TestMode = True
        Return Info
    End Function

    Private Shared Function Detail(ByVal Filename As String) As IntegrationDetail
        Dim Config As New Integrations
        Config.Load()
        Return Config.IntegrationDetails.Find(Function(d) d.Filename = Filename)
    End Function

    ''' <summary>
    ''' Plays the user while a plug-in runs: closes the browser's window by its close box once its
    ''' page is loaded (the plug-ins then fetch the quotes), answers message boxes, and on the card
    ''' form presses Make Payment once, then closes it.
    ''' </summary>
    Private NotInheritable Class User
        Implements IDisposable

        Private WithEvents Timer As New Windows.Forms.Timer With {.Interval = 300, .Enabled = True}
        Private Paid As Boolean

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            Dim Open As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
            Dim Box As Form = Open.Find(Function(f) f.GetType.Name.Contains("MessageBox"))
            If Box IsNot Nothing Then
                Box.Close()
                Return
            End If
            Desktop.CloseWindows("http")
            For Each Window As Form In Open
                If Window.GetType Is GetType(DalreFen.CardDetailsForm) Then
                    If Paid Then
                        Window.Close()
                    Else
                        Paid = True
                        ' Pressed after this tick: the payment shows its own message box, which a later tick answers.
                        Window.BeginInvoke(New MethodInvoker(AddressOf CType(Window.Controls.Find("ButtonMakePayment", True)(0), Button).PerformClick))
                    End If
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The newer Exchange plug-in posts the joint term request to the quote portal and brings back
    ''' each insurer's quote from the quote store: the quotes carry the cover asked for and the
    ''' comparison reference of the session.
    ''' </summary>
    <Fact>
    Public Sub Exchange2QuotesLandInTheReturnedData()
        Dim Part As Reflection.Assembly = GetType(Exchange.Integration).Assembly
        For Each Setting As String In {"GalnoRix_Integration_Exchange2_Quotepersist2_QuotePersist2", "ExchangePreviewUrl", "Errorws_MI"}
            Server.PointSetting(Part, "My.MySettings", Setting)
        Next
        Dim Info As ClientInformation = NewClientInfo()
        Info.IntegrationType = eIntegrationType.Term
        Info.Category = "Term Assurance"
        Info.InsuranceRequest.Holder = eClientInfoHolderInfo.JointHolder
        Info.InsuranceRequest.isCriticalIllness = True
        Info.InsuranceRequest.CISumassured = 50000

        Dim Runner As New Core With {.ClientInfo = Info}
        Using New User
            Assert.True(Runner.Start(Detail("Exchange2.dll")), Runner.LastError)
        End Using

        Dim Quotes As List(Of InsuranceQuote) = Runner.QuoteInfo.InsuranceQuotes.Cast(Of InsuranceQuote).ToList
        Assert.Equal(3, Quotes.Count)
        For Each Quote As InsuranceQuote In Quotes
            Assert.True(Quote.Premium > 0)
            Assert.Equal("Level Term with Critical Illness", Quote.ProductName)
            Assert.Contains("John aged", Quote.Notes)
            Assert.Contains("Jane aged", Quote.Notes)
            Assert.StartsWith("EX", Quote.ApplicationData.ComparisonRef)
            Assert.Equal(Exchange.Integration.Id.ToString, Quote.ApplicationData.ComparisonAdviceProcessID)
        Next
        Assert.Equal(3, Quotes.Select(Function(q) q.Provider).Distinct.Count)
    End Sub

    ''' <summary>
    ''' The older Exchange plug-in: the same round trip through its own quote store, each quote read
    ''' from the store's fields (premium, sum assured, term).
    ''' </summary>
    <Fact>
    Public Sub ExchangeQuotesLandInTheReturnedData()
        Dim Part As Reflection.Assembly = GetType(ExchangeIntegration).Assembly
        For Each Setting As String In {"thekeywebService_QuotePersist", "ExchangePreviewUrl", "errorws_MI"}
            Server.PointSetting(Part, "My.MySettings", Setting)
        Next
        Dim Info As ClientInformation = NewClientInfo()
        Info.InsuranceRequest.Holder = eClientInfoHolderInfo.single_life

        Dim Runner As New Core With {.ClientInfo = Info}
        Using New User
            Assert.True(Runner.Start(Detail("Exchange.dll")), Runner.LastError)
        End Using

        Dim Quotes As List(Of InsuranceQuote) = Runner.QuoteInfo.InsuranceQuotes.Cast(Of InsuranceQuote).ToList
        Assert.Equal(3, Quotes.Count)
        Assert.All(Quotes, Sub(q)
                               Assert.True(q.Premium > 0)
                               Assert.Equal(150000, q.LifeQuote.SumAssured)
                               Assert.Equal(25, q.LifeQuote.TermsYears)
                               Assert.Contains("John aged", q.Notes)
                               Assert.DoesNotContain("Jane", q.Notes)
                           End Sub)
    End Sub

    ''' <summary>
    ''' Without a portal login the newer Exchange plug-in stops at the portal's refusal (403.6).
    ''' </summary>
    <Fact>
    Public Sub Exchange2StopsWhenThePortalRefusesTheLogin()
        Dim Part As Reflection.Assembly = GetType(Exchange.Integration).Assembly
        For Each Setting As String In {"GalnoRix_Integration_Exchange2_Quotepersist2_QuotePersist2", "ExchangePreviewUrl", "Errorws_MI"}
            Server.PointSetting(Part, "My.MySettings", Setting)
        Next
        Dim Info As ClientInformation = NewClientInfo()
        Info.IntegrationType = eIntegrationType.Term
        Info.Category = "Term Assurance"
        Info.InsuranceRequest.Holder = eClientInfoHolderInfo.Client1
        Info.Password = ""

        Dim Runner As New Core With {.ClientInfo = Info}
        Using New User
            Assert.False(Runner.Start(Detail("Exchange2.dll")))
        End Using
        Assert.Contains("403.6 - Forbidden", Runner.LastError)
        Assert.Equal(0, Runner.QuoteInfo.InsuranceQuotes.Count)
    End Sub

    ''' <summary>
    ''' Elmelia's quote request comes back as a priced home quote with the insurer's reference; an
    ''' enquiry with that reference brings back the same quote.
    ''' </summary>
    <Fact>
    Public Sub ElmeliaQuoteAndEnquiryLandInTheReturnedData()
        Server.PointSetting(GetType(GalnoRix.Integration.Elmelia.Main).Assembly, "GalnoRix.Integration.Elmelia.My.MySettings", "ElmeliaUrl")
        Dim Info As ClientInformation = NewClientInfo()
        Dim Runner As New Core With {.ClientInfo = Info}
        Assert.True(Runner.Start(Detail("GalnoRixIntegrationElmelia.dll")), Runner.LastError)
        Dim Quote As InsuranceQuote = Runner.QuoteInfo.InsuranceQuotes(0)
        Assert.True(Quote.Premium > 0)
        Assert.Contains("LS1 1AA", Quote.Notes)

        Info.ApplicationData.QuoteRef = Quote.Reference
        Assert.True(Runner.Start(Detail("GalnoRixIntegrationElmelia.dll")), Runner.LastError)
        Dim Again As InsuranceQuote = Runner.QuoteInfo.InsuranceQuotes(0)
        Assert.Equal(Quote.Reference, Again.Reference)
        Assert.Equal(Quote.Premium, Again.Premium)
    End Sub

    ''' <summary>
    ''' Takes a payment of 250 with the card through the plug-in's form; with MiDown the MI
    ''' service's setting names a port where nothing answers.
    ''' </summary>
    Private Function CardPayment(ByVal CardNumber As String, Optional ByVal MiDown As Boolean = False) As Core
        Server.PointSetting(GetType(DalreFen.Main).Assembly, "DalreFen.My.MySettings", "GatewayTestSite")
        Server.PointSetting(GetType(crmDBA.DataAccess).Assembly, "crmDBA.My.MySettings", "crmDBA_sollaVik_MI")
        If MiDown Then ServicesServer.PointSetting(GetType(crmDBA.DataAccess).Assembly, "crmDBA.My.MySettings", "crmDBA_sollaVik_MI", ServicesServer.Nowhere())
        Dim Info As ClientInformation = NewClientInfo()
        Info.Advisor.FirstName = "Ann"
        Info.Advisor.LastName = "Adviser"
        With Info.CardPayment
            .Merchant = "M100"
            .CardHolder = "J Smith"
            .CardNumber = CardNumber
            .ExpiryDateMonth = 6
            .ExpiryDateYear = Today.Year + 3
            .SecurityCode = "123"
            .Amount = 250
            .AddressLine1 = "1 High Street"
            .HouseNumber = "1"
            .PostCode = "LS1 1AA"
            .ProductCaseRef = "CASE-9"
        End With
        Dim Runner As New Core With {.ClientInfo = Info}
        Using New User
            Runner.Start(Detail("DalreFen.dll"))
        End Using
        Return Runner
    End Function

    ''' <summary>
    ''' A card payment goes through the MI service to the gateway; an accepted card comes back paid
    ''' with the gateway's authorisation and the amount.
    ''' </summary>
    <Fact>
    Public Sub DalreFenCardPaymentIsTaken()
        Dim Runner As Core = CardPayment("4111 1111 1111 1111")
        Assert.True(Runner.QuoteInfo.CreditCardPayment.PaymentSuccess, Runner.LastError)
        Assert.StartsWith("AUTH", Runner.QuoteInfo.CreditCardPayment.AuthorisationResponse)
        Assert.Equal("250", Runner.QuoteInfo.CreditCardPayment.TotalValue)
    End Sub

    ''' <summary>
    ''' A card the gateway refuses comes back unpaid with its reason; with the MI service down the
    ''' payment fails with the error.
    ''' </summary>
    <Fact>
    Public Sub DalreFenCardPaymentRefusedOrServiceDown()
        Dim Runner As Core = CardPayment("4111 1111 1111 1112")
        Assert.False(Runner.QuoteInfo.CreditCardPayment.PaymentSuccess)
        Assert.Equal("Invalid card number", Runner.QuoteInfo.CreditCardPayment.FailureReason)
        Assert.Equal("0", Runner.QuoteInfo.CreditCardPayment.TotalValue)

        Runner = CardPayment("4111 1111 1111 1111", MiDown:=True)
        Assert.False(Runner.QuoteInfo.CreditCardPayment.PaymentSuccess)
        Assert.Contains("refused", Runner.LastError)
    End Sub

End Class
