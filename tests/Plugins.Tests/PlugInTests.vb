Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Serialization
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK

''' <summary>
''' The integration plug-ins run as far as they get without their outside services and programs
''' (their settings point where nothing answers, INERTIA is not installed).
''' </summary>
Public Class PlugInTests

    ''' <summary>
    ''' The plug-ins' services are pointed at a port of this machine where nothing answers, so that
    ''' a server on their default port (the README's Services stand-in) changes nothing here.
    ''' </summary>
    Public Sub New()
        Dim Down As String = ServicesServer.Nowhere()
        For Each Setting As String In {"thekeywebService_QuotePersist", "ExchangePreviewUrl", "errorws_MI"}
            ServicesServer.PointSetting(GetType(ExchangeIntegration).Assembly, "My.MySettings", Setting, Down)
        Next
        For Each Setting As String In {"GalnoRix_Integration_Exchange2_Quotepersist2_QuotePersist2", "ExchangePreviewUrl", "Errorws_MI"}
            ServicesServer.PointSetting(GetType(Exchange.Integration).Assembly, "My.MySettings", Setting, Down)
        Next
        ServicesServer.PointSetting(GetType(GalnoRix.Integration.Elmelia.Main).Assembly, "GalnoRix.Integration.Elmelia.My.MySettings", "ElmeliaUrl", Down)
    End Sub

    ''' <summary>
    ''' A case as the program hands it to a plug-in: two applicants and the mortgaged property.
    ''' </summary>
    Private Shared Function NewClientInfo() As ClientInformation
        Dim Info As New ClientInformation
        Info.Clients.Add(New Client With {.Title = "Mr", .Forenames = "John Paul", .Surname = "Smith", .Sex = "Male", .Date_of_birth = New Date(1970, 5, 17), .IsSmoker = True})
        Info.Clients.Add(New Client With {.Title = "Mrs", .Forenames = "Jane", .Surname = "Jones", .Sex = "Female", .Date_of_birth = New Date(1972, 3, 2)})
        With Info.Mortgage.PropertyAddress
            .Line1 = "1 High Street"
            .Line3 = "Leeds"
            .PostCode = "LS1 1AA"
            .PropertyType = "House Semi-Detached"
            .NumberBedrooms = 3
        End With
        Info.Mortgage.LoanAmount = 150000
        Info.Mortgage.CoverPeriodTerm.Years = 25
        Info.InsuranceRequest.BenefitAmount = 150000
        Info.InsuranceRequest.Term = 25
        Info.ApplicationData.ComparisonRef = "CMP-1"
        Info.CardPayment.Merchant = "M100"
        Info.UserName = "broker"
        Info.Password = "secret"
        Return Info
    End Function

    ''' <summary>
    ''' Closes the windows a plug-in opens (dialogs, message boxes, the browser) while it runs.
    ''' </summary>
    Private NotInheritable Class WindowCloser
        Implements IDisposable

        Private WithEvents Timer As New Windows.Forms.Timer With {.Interval = 300, .Enabled = True}

        Private Shared Sub CloseAll()
            For Each Window As Form In Application.OpenForms.Cast(Of Form).ToList
                Window.Close()
            Next
        End Sub

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            CloseAll()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Dispose()
            CloseAll()
        End Sub
    End Class

    ''' <summary>
    ''' Each plug-in InsuranceConfig.xml lists is started by Core through its IntegratorStartup
    ''' class, and fails for want of its service with its own message.
    ''' </summary>
    <Fact>
    Public Sub CoreStartsEachListedPlugInThroughItsStartupClass()
        ' Integrated capture needs the integration type in WebCapture's settings: none here.
        Using Writer As New StreamWriter(Path.Combine(Integrations.ApplicationFolder, "WebCapture.Settings.xml"))
            Call New XmlSerializer(GetType(WebCapture.claSettings)).Serialize(Writer, New WebCapture.claSettings)
        End Using
        Dim Expected As New Dictionary(Of String, String) From {
            {"GalnoRixIntegrationInertia.dll", "INERTIA not installed"},
            {"Exchange.dll", "web service not running please try again later"},
            {"Exchange2.dll", "The WebService isnt avaliable"},
            {"WebCapture.dll", "is not configured"},
            {"GalnoRixIntegrationElmelia.dll", "The Elmelia service is not available"},
            {"DalreFen.dll", ""}}  ' the card form closed unpaid
        Dim Config As New Integrations
        Config.Load()

        For Each PlugIn As KeyValuePair(Of String, String) In Expected
            Dim Detail As IntegrationDetail = Config.IntegrationDetails.Find(Function(d) d.Filename = PlugIn.Key)
            Dim Runner As New Core With {.ClientInfo = NewClientInfo()}
            Using New WindowCloser
                Assert.False(Runner.Start(Detail), PlugIn.Key)
            End Using
            Assert.Contains(PlugIn.Value, If(Runner.LastError, ""))
            Assert.DoesNotContain("IntegratorStartup", If(Runner.LastError, ""))
        Next
    End Sub

    ''' <summary>
    ''' Inertia writes the case to its interface file (i2.xml in the temp folder) before it looks
    ''' for the installed program.
    ''' </summary>
    <Fact>
    Public Sub InertiaWritesTheCaseToItsInterfaceFile()
        Dim PlugIn As New GalnoRix.Integration.Inertia.Main
        Assert.False(PlugIn.Start(NewClientInfo()))
        Assert.Equal("INERTIA not installed", PlugIn.LastError)

        Dim Sent As GalnoRix.Integration.Inertia.QuotationInformation
        Using Reader As New StreamReader(Path.Combine(Path.GetTempPath, "i2.xml"))
            Sent = CType(New XmlSerializer(GetType(GalnoRix.Integration.Inertia.QuotationInformation)).Deserialize(Reader), GalnoRix.Integration.Inertia.QuotationInformation)
        End Using
        Assert.Equal("CMP-1", Sent.ClientGUID)
        Assert.Equal("J", Sent.Client1.Initials1)
        Assert.Equal("Yes", Sent.Client1.Smoker1)
        Assert.Equal("Jones", Sent.Client2.Surname2)
        Assert.Equal("No", Sent.Client2.Smoker2)
        Assert.Equal("LS1 1AA", Sent.Address.CorrespondencePostcode)
        Assert.Equal("SDH", Sent.Property.Type)
        Assert.Equal("3", Sent.Property.NumberOfBedrooms)
    End Sub

    ''' <summary>
    ''' The older Exchange plug-in's linking message, from its embedded template: the first
    ''' client of a single-life request fills C1, the C2 fields are blanked. (Built directly: Start
    ''' builds it only after the quote service answers.)
    ''' </summary>
    <Fact>
    Public Sub ExchangeLinkingMessageCarriesTheCase()
        Dim Info As ClientInformation = NewClientInfo()
        Info.InsuranceRequest.Holder = eClientInfoHolderInfo.single_life
        Dim Id As Guid = Guid.NewGuid
        Dim Build As MethodInfo = GetType(ExchangeIntegration).GetMethod("CreateExtranetLinkingMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Message As New XmlDocument
        Using New WindowCloser
            Message.LoadXml(CStr(Build.Invoke(New ExchangeIntegration, New Object() {Id, Info})))
        End Using

        Assert.Equal(Id.ToString, Message.SelectSingleNode("//initiator_orchestration_id").InnerText)
        Assert.Equal("broker", Message.SelectSingleNode("//initiator_id").InnerText)
        Assert.Equal("Smith", Message.SelectSingleNode("//personal_client[@id='pc1']/surname").InnerText)
        Assert.Equal("1970-05-17", Message.SelectSingleNode("//personal_client[@id='pc1']/date_of_birth").InnerText)
        Assert.Equal("Y", Message.SelectSingleNode("//personal_client[@id='pc1']/smoker_ind").InnerText)
        Assert.Equal("", Message.SelectSingleNode("//personal_client[@id='pc2']/surname").InnerText)
        Assert.Equal("25", Message.SelectSingleNode("//years").InnerText)
        Assert.Equal("150000", Message.SelectSingleNode("//amount").InnerText)
    End Sub

    ''' <summary>
    ''' A password with an ampersand reaches the older Exchange plug-in's linking message as typed.
    ''' </summary>
    <Fact>
    Public Sub ExchangeLinkingMessageKeepsAnAmpersandInThePassword()
        Dim Info As ClientInformation = NewClientInfo()
        Info.Password = "fish&chips"
        Dim Build As MethodInfo = GetType(ExchangeIntegration).GetMethod("CreateExtranetLinkingMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Message As New XmlDocument
        Using New WindowCloser
            Message.LoadXml(CStr(Build.Invoke(New ExchangeIntegration, New Object() {Guid.NewGuid, Info})))
        End Using
        Assert.Equal("fish&chips", Message.SelectSingleNode("//initiator_password").InnerText)
    End Sub

    ''' <summary>
    ''' The newer Exchange plug-in: with the quote service down Start stops before posting, and
    ''' posting stops at the service; the linking message it posts holds both applicants of a joint
    ''' term request and the critical illness cover.
    ''' </summary>
    <Fact>
    Public Sub Exchange2LinkingMessageCarriesTheCase()
        Dim Info As ClientInformation = NewClientInfo()
        Info.IntegrationType = eIntegrationType.Term
        Info.Category = "Term Assurance"
        Info.TestMode = True
        With Info.InsuranceRequest
            .Holder = eClientInfoHolderInfo.JointHolder
            .isCriticalIllness = True
            .CISumassured = 50000
        End With
        Dim PlugIn As New Exchange.Integration
        Assert.False(PlugIn.Start(Info))
        Assert.StartsWith("The WebService isnt avaliable", PlugIn.LastError)

        Using New WindowCloser
            Assert.Throws(Of Exchange.PostDataException)(Function() New Exchange.PostData().Execute(Info, New Quotepersist2.QuotePersist2))
        End Using
        Dim Message As New XmlDocument
        Message.LoadXml(New Exchange.Messages().CreateExtranetLinkingMessage())

        Assert.Equal("QuotesTermAssurance", Message.SelectSingleNode("//service_id").InnerText)
        Assert.Equal(Exchange.Integration.Id.ToString, Message.SelectSingleNode("//initiator_orchestration_id").InnerText)
        Assert.Equal("M", Message.SelectSingleNode("//personal_client[@id='pc1']/sex").InnerText)
        Assert.Equal("Jones", Message.SelectSingleNode("//personal_client[@id='pc2']/surname").InnerText)
        Assert.Equal("25", Message.SelectSingleNode("//years").InnerText)
        Assert.Equal("50000", Message.SelectSingleNode("//risk_cover[risk_event='Critical Illness']//amount").InnerText)
    End Sub

    ''' <summary>
    ''' WebCapture fills its pre-population template from the case: an element repeated per
    ''' applicant, each copy with that applicant's values through the post variables' instructions.
    ''' </summary>
    <Fact>
    Public Sub WebCaptureFillsItsTemplateFromTheCase()
        Dim Settings As New WebCapture.claSettings
        For Each Var As String() In {New String() {"APPLICANTS", "OBJECT_COUNT", "Clients"},
                                     New String() {"N", "ELEMENT_REPEAT_COUNTER", ""},
                                     New String() {"FORENAME", "OBJECT_VALUE", "Clients.Client[$N$].Forenames", "FIRST_WORD", ""},
                                     New String() {"DOB", "OBJECT_VALUE", "Clients.Client[$N$].Date_of_birth", "FORMAT_DATE", "yyyyMMdd"}}
            Dim PostVar As New WebCapture.claPostVar With {.Name = Var(0), .ProcessingInstructions = New List(Of WebCapture.claProcessingInstruction)}
            For i As Integer = 1 To Var.Length - 1 Step 2
                PostVar.ProcessingInstructions.Add(New WebCapture.claProcessingInstruction With {.Instruction = Var(i), .Data = Var(i + 1)})
            Next
            Settings.PostVars.Add(PostVar)
        Next
        Dim PostData As New WebCapture.claHTTPPostData
        PostData.PreProcessedXML.LoadXml("<Quote><Applicant MBL_REPEAT=""$APPLICANTS$"" Forename=""$FORENAME$"" DOB=""$DOB$"" /></Quote>")

        Assert.True(PostData.ProcessXML(NewClientInfo(), Settings, New WebCapture.claLogger(String.Empty)))
        Assert.Equal("<Quote><Applicant Forename=""John"" DOB=""19700517"" /><Applicant Forename=""Jane"" DOB=""19720302"" /></Quote>", PostData.ProcessedXML)
    End Sub

    ''' <summary>
    ''' A post variable may read the case by an XPath on its XML, or name a product's insurance type
    ''' by its place in the settings' link types.
    ''' </summary>
    <Fact>
    Public Sub WebCaptureReadsValuesByXPathAndInsuranceType()
        Dim Settings As New WebCapture.claSettings With {.LinkTypes = New List(Of WebCapture.claLinkType)}
        Settings.LinkTypes.Add(New WebCapture.claLinkType With {.eInsuranceType = eIntegrationType.UAIS})
        For Each Var As String() In {New String() {"SURNAME", "Clients/Client[2]/Surname"}, New String() {"TYPE", "MBLInsuranceType[1]"}}
            Dim PostVar As New WebCapture.claPostVar With {.Name = Var(0), .ProcessingInstructions = New List(Of WebCapture.claProcessingInstruction)}
            PostVar.ProcessingInstructions.Add(New WebCapture.claProcessingInstruction With {.Instruction = "OBJECT_VALUE", .Data = Var(1)})
            Settings.PostVars.Add(PostVar)
        Next
        Dim PostData As New WebCapture.claHTTPPostData
        PostData.PreProcessedXML.LoadXml("<Quote Surname=""$SURNAME$"" Type=""$TYPE$"" />")

        Assert.True(PostData.ProcessXML(NewClientInfo(), Settings, New WebCapture.claLogger(String.Empty)))
        Assert.Equal("<Quote Surname=""Jones"" Type=""" & eIntegrationType.UAIS.ToString & """ />", PostData.ProcessedXML)
    End Sub

    ''' <summary>
    ''' Elmelia sends a new quote request built from the case, or, once the case holds the
    ''' insurer's quote number, an enquiry about that quote; with the service down Start fails.
    ''' Each request is written to the integration trace log.
    ''' </summary>
    <Fact>
    Public Sub ElmeliaSendsAQuoteRequestOrAnEnquiry()
        Dim Info As ClientInformation = NewClientInfo()
        Dim PlugIn As New GalnoRix.Integration.Elmelia.Main
        Assert.False(PlugIn.Start(Info))
        Assert.StartsWith("The Elmelia service is not available", PlugIn.LastError)
        Dim Request As New XmlDocument
        Request.LoadXml(LastLoggedRequest("Quote XML created OK"))
        Assert.Equal("Y", Request.SelectSingleNode("/quote/joint_application").InnerText)
        Assert.Equal("Jones", Request.SelectNodes("/quote/customer")(1).SelectSingleNode("surname").InnerText)
        Assert.Equal("1970-05-17", Request.SelectSingleNode("/quote/customer/date_of_birth").InnerText)
        Assert.Equal("LS1 1AA", Request.SelectSingleNode("/quote/address/postcode").InnerText)

        Info.ApplicationData.QuoteRef = "Q-77"
        Assert.False(PlugIn.Start(Info))
        Request.LoadXml(LastLoggedRequest("Enquiry Quote XML created OK"))
        Assert.Equal("broker", Request.SelectSingleNode("/enquiry/username").InnerText)
        Assert.Equal("Q-77", Request.SelectSingleNode("/enquiry/quote_number").InnerText)
    End Sub

    Private Shared Function LastLoggedRequest(ByVal Entry As String) As String
        Dim Log As String = File.ReadAllText(Path.Combine(Path.GetTempPath, "GalnoRix.Intergration.log"))
        Dim Start As Integer = Log.IndexOf(vbLf, Log.LastIndexOf(Entry)) + 1
        Dim Finish As Integer = Log.IndexOf(vbLf & DateTime.Now.Year, Start)
        Return If(Finish < 0, Log.Substring(Start), Log.Substring(Start, Finish - Start))
    End Function

    ''' <summary>
    ''' DalreFen reads the gateway's reply, passed back by the MI service: each "-" token is a
    ''' two-letter key and its value; rc is the reply code, ms the message.
    ''' </summary>
    <Fact>
    Public Sub DalreFenReadsTheGatewayReply()
        Dim Read As MethodInfo = GetType(DalreFen.CardDetailsForm).GetMethod("getValue", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using Form As New DalreFen.CardDetailsForm(NewClientInfo())
            Assert.Equal("00", Read.Invoke(Form, New Object() {"-rc00-msAUTH123 -x", "rc"}))
            Assert.Equal("AUTH123", Read.Invoke(Form, New Object() {"-rc00-msAUTH123 -x", "ms"}))
            Assert.Equal("", Read.Invoke(Form, New Object() {"-msDECLINED", "rc"}))
        End Using
    End Sub

    ''' <summary>
    ''' The newer Exchange plug-in takes an applicant up to 87 at the next birthday, and a term up to
    ''' 100 less that age: one who is 86 now, three weeks before that birthday, with a term of 13,
    ''' passes its checks and Start stops only at the service.
    ''' </summary>
    <Fact>
    Public Sub Exchange2TakesAnApplicantOfTheOldestNextBirthdayAge()
        Dim Info As ClientInformation = NewClientInfo()
        Info.IntegrationType = eIntegrationType.Term
        Info.Clients(0).Date_of_birth = Today.AddYears(-87).AddDays(21)
        Info.InsuranceRequest.Term = 13
        Dim PlugIn As New Exchange.Integration
        Assert.False(PlugIn.Start(Info))
        Assert.StartsWith("The WebService isnt avaliable", PlugIn.LastError)
    End Sub

End Class
