' Turns CRM client records into requests for an external integration library, runs the
' integration, and imports what comes back as new insurance products and documents. There are two
' entry paths. The shared Execute takes a ClientInformation that the caller has already built. The
' instance path uses the constructor, then GetClientInfoFromProduct, then ExecuteFromProduct, and
' builds the request from the product, mortgage and insurance rows. Both paths either start Core,
' or hand the quote to LG2 when isLegalAndGeneral matches, and Core results end in ProcessQuotes,
' which maps each returned quote by product type, attaches documents, deletes temporary files and
' reports counts. Most state is shared: the current integration, system data, global variables,
' site reference and advisor. The setters or the constructor must therefore run first, and the
' latest caller's values apply to every later call.
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK
Imports GalnoRix


Public NotInheritable Class Integrations
    ''' <summary>
    ''' Marker that can start an integration name. GetIntegration and StartWebLink strip it, so
    ''' "(WebLink) X" is looked up as "X".
    ''' </summary>
    Public Const WEBLINK_PREFIX As String = "(WebLink) "
    ''' <summary>
    ''' Per-instance insurance row that FillInsuranceDetails reads. It may be Nothing; the
    ''' constructor does not require it.
    ''' </summary>
    Private _InsuranceDetails As crmDBA.ClientDataSet.InsuranceDetailsRow
    ''' <summary>
    ''' The last request prepared by Execute, kept after the call returns. ExecuteFromProduct does
    ''' not update it.
    ''' </summary>
    Private Shared _ClientInfo As ClientInformation
    Public Shared ReadOnly Property ClientInfo() As ClientInformation
        Get
            Return _ClientInfo
        End Get
    End Property
    ''' <summary>
    ''' The current integration, shared by every instance. ProcessQuotes and its helpers read it
    ''' (conveyance or card payment checks, sourcing id, stored integration name), so it must be set
    ''' before they run.
    ''' </summary>
    Private Shared _Integration As IntegrationDetail

    Private Shared _SystemData As crmDBA.SystemData
    ''' <summary>
    ''' Written by Execute; nothing else in this class reads it.
    ''' </summary>
    Private Shared _client As crmDBA.Client
    Private _MortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow
    Private _Product As crmDBA.ClientDataSet.ClientProductsRow
    Private _holder As eClientInfoHolderInfo
    ''' <summary>
    ''' Shared property details. GetPropertyAddress builds the request address from them, and
    ''' ProcessBuildingsContentsQuote copies them onto imported buildings or contents cover.
    ''' </summary>
    Public Shared Property PropertyDetails() As crmDBA.PropertyDetails
        Get
            Return _PropertyDetails
        End Get
        Set(ByVal Value As crmDBA.PropertyDetails)
            _PropertyDetails = Value
        End Set
    End Property
    Private Shared _PropertyDetails As crmDBA.PropertyDetails
    ''' <summary>
    ''' Set only when ExecuteFromProduct fails to quote. Execute reports its error through its ByRef
    ''' argument instead.
    ''' </summary>
    Private _LastError As String
    ''' <summary>
    ''' Set by ProcessQuotes for a card payment, and cleared when the next card payment starts.
    ''' </summary>
    Private Shared _CardPaymentReturnData As CreditCardPayment

    ''' <summary>
    ''' The product entry at index 1 of this object supplies the sub-type list that
    ''' ProductContainSubType searches, so it must be set before any quote is processed.
    ''' </summary>
    Private Shared _globalVar As crmDBA.globalVar
    Private Shared _AdvisorUserRow As crmDBA.UserData.UsersRow
    Private Shared _SiteRef As String
    ''' <summary>
    ''' Stores the global variables used by basis selection. The shared path must call this before
    ''' ProcessQuotes; the constructor sets it for the instance path.
    ''' </summary>
    Public Shared Sub SetGlobalVar(ByVal value As crmDBA.globalVar)
        _globalVar = value
    End Sub
    ''' <summary>
    ''' Needed before Execute, which reads logins, settings and company data through this shared
    ''' object.
    ''' </summary>
    Public Shared Sub SetSystemData(ByVal SystemData As crmDBA.SystemData)
        _SystemData = SystemData
    End Sub
    Public Shared Sub SetSiteRef(ByVal SiteRef As String)
        _SiteRef = SiteRef
    End Sub
    Public Shared ReadOnly Property CardPaymentReturnData() As CreditCardPayment
        Get
            Return _CardPaymentReturnData
        End Get
    End Property
    Public ReadOnly Property InsuranceDetails() As crmDBA.ClientDataSet.InsuranceDetailsRow
        Get
            Return _InsuranceDetails
        End Get
    End Property
    Public ReadOnly Property AdvisorUserRow() As crmDBA.UserData.UsersRow
        Get
            Return _AdvisorUserRow
        End Get
    End Property
    Public ReadOnly Property LastError() As String
        Get
            Return _LastError
        End Get
    End Property
    Public ReadOnly Property MortgageRec() As crmDBA.ClientDataSet.MortgageDetailsRow
        Get
            Return _MortgageRec
        End Get

    End Property

    ''' <summary>
    ''' Nothing is accepted for MortgageRec, InsuranceRec and siteref, but the other five arguments
    ''' are required and throw when missing. Most fields set here are shared, so each new instance
    ''' replaces the integration, system data, advisor, site reference and global variables used by
    ''' every other instance and by the shared methods.
    ''' </summary>
    Public Sub New(ByVal Integration As IntegrationDetail, ByRef ProductRecord As crmDBA.ClientDataSet.ClientProductsRow, ByRef SystemData As crmDBA.SystemData, ByVal MortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow, ByVal InsuranceRec As crmDBA.ClientDataSet.InsuranceDetailsRow, ByVal siteref As String, ByVal Advisor As crmDBA.UserData.UsersRow, ByVal GlobalVars As crmDBA.globalVar)
        If Integration Is Nothing Then
            Throw New Exception("The Integration is required")
        End If

        If ProductRecord Is Nothing Then
            Throw New Exception("The ProductRecord is required")
        End If

        If SystemData Is Nothing Then
            Throw New Exception("The System Data are required")
        End If

        If Advisor Is Nothing Then
            Throw New Exception("The Advisor is required")
        End If

        If GlobalVars Is Nothing Then
            Throw New Exception("The GlobalVars are required")
        End If

        _SiteRef = siteref

        _Integration = Integration
        _Product = ProductRecord
        _SystemData = SystemData
        _MortgageRec = MortgageRec
        _InsuranceDetails = InsuranceRec
        _AdvisorUserRow = Advisor
        _globalVar = GlobalVars
    End Sub
    ''' <summary>
    ''' Runs the integration for a ClientInformation built by GetClientInfoFromProduct.
    ''' ProcessQuotes then works with the shared integration set by the constructor or the latest
    ''' Execute, not with the Integration argument. When a quote fails, the error from Core is kept
    ''' in LastError and False is returned.
    ''' </summary>
    Public Function ExecuteFromProduct(ByRef client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByRef Integration As IntegrationDetail) As Boolean
        Dim objClass As New Core

        objClass.ClientInfo = ClientInfo

        'Used for testing
        IntegrationsDiagnostics.DisplayClientInfoForDebugging(ClientInfo)


        ' A diagnostics cancel stops the run before anything is sent.
        If IntegrationsDiagnostics.Cancel() Then Return False

        ' Replays previously saved returned data through the normal import instead of calling the
        ' integration.
        If IntegrationsDiagnostics.loadSavedData Then
            objClass.QuoteInfo = IntegrationsDiagnostics.ReturnedData
            ProcessQuotes(client, objClass.QuoteInfo, ClientInfo.InsuranceRequest.Holder)
            Return True
        End If


        ' Passes the current product's id so that LG2 can relate its quote to this product; the
        ' shared Execute passes an empty id instead.
        If isLegalAndGeneral(Integration) Then Return QuoteLegalAndGeneral(client, _Product.ID, ClientInfo, Integration)

        If ClientInfo.mode <> Intergration.Mode.Apply Then
            If objClass.Start(Integration) Then
                IntegrationsDiagnostics.DisplayReturnDataForDebugging(objClass.QuoteInfo)
                ProcessQuotes(client, objClass.QuoteInfo, ClientInfo.InsuranceRequest.Holder)
                Return True
            End If
            _LastError = objClass.LastError
            Return False
        Else
            objClass.Start(Integration)

            Return True 'success
        End If

    End Function

    Public Shared Function Execute(ByRef Client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByRef LastError As String _
                             , ByRef Integration As IntegrationDetail, ByRef Advisor As crmDBA.UserData.UsersRow) As Boolean
        ' Must come first: GetCompanyData and the ProcessQuotes helpers read the shared
        ' integration rather than this argument.
        _Integration = Integration
        LastError = String.Empty
        If Integration.IntegrationType = eIntegrationType.CardPayment Then _CardPaymentReturnData = Nothing
        _client = Client
        ClientInfo.SiteRef = _SiteRef
        _AdvisorUserRow = Advisor
        ClientInfo.Advisor = getAdvisor(Advisor)
        ' Set before SetDefaultValues, which chooses its defaults by integration type.
        ClientInfo.IntegrationType = Integration.IntegrationType


        Dim objClass As New Core

        SetDefaultValues(ClientInfo)
        objClass.ClientInfo = ClientInfo
        ClientInfo.CompanyData = GetCompanyData()
        ' Fills the user name, password and test mode from the login stored under the
        ' integration's name.
        GetLogginDetails(ClientInfo, _SystemData, Integration.IntegrationName)


        ClientInfo.SiteRef = _SiteRef
        _ClientInfo = ClientInfo
        'Used for testing
        IntegrationsDiagnostics.DisplayClientInfoForDebugging(ClientInfo)

        If IntegrationsDiagnostics.Cancel() Then Return False

        If IntegrationsDiagnostics.loadSavedData Then
            objClass.QuoteInfo = IntegrationsDiagnostics.ReturnedData
            ProcessQuotes(Client, objClass.QuoteInfo, ClientInfo.InsuranceRequest.Holder)
            Return True
        End If


        If isLegalAndGeneral(Integration) Then Return QuoteLegalAndGeneral(Client, "", ClientInfo, Integration)

        ' Same flow as ExecuteFromProduct: mode Apply starts the call but imports nothing and reports
        ' success.
        If objClass.ClientInfo.mode <> Intergration.Mode.Apply Then
            If objClass.Start(Integration) Then
                IntegrationsDiagnostics.DisplayReturnDataForDebugging(objClass.QuoteInfo)
                ProcessQuotes(Client, objClass.QuoteInfo, ClientInfo.InsuranceRequest.Holder)
                Return True
            End If
            LastError = objClass.LastError
            Return False
        Else
            objClass.Start(Integration)

            Return True 'success
        End If

    End Function
    ''' <summary>
    ''' Resets the property tenure to Undefined for every type except home insurance, conveyance and
    ''' life quotes, and removes card payment data from any request that is not a card payment. The
    ''' tenure reset dereferences ClientInfo.Mortgage, so that object must exist for those types.
    ''' </summary>
    Private Shared Sub SetDefaultValues(ByRef ClientInfo As ClientInformation)
        Select Case ClientInfo.IntegrationType

            Case eIntegrationType.HomeInsurance, eIntegrationType.Conveyance
                'Do nothing


            Case eIntegrationType.LifeQuote

            Case Else
                With ClientInfo.Mortgage
                    .PropertyAddress.Tenure = eTenure.Undefined
                End With
        End Select


        If ClientInfo.IntegrationType <> eIntegrationType.CardPayment Then
            ClientInfo.CardPayment = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Looks up the stored login by integration name. When no login exists, UserName and Password
    ''' keep their current values, but TestMode is always refreshed from the InsuranceTestMode
    ''' setting, which defaults to False.
    ''' </summary>
    Public Shared Sub GetLogginDetails(ByRef ClientInfo As ClientInformation, ByRef systemdata As crmDBA.SystemData, ByVal Integrationname As String)
        'this gets the login details stored for the integration


        'the login for TheExchange is stored as Exchange
            Select Case Integrationname
                Case "TheExchange"
                    Integrationname = "Exchange"
            End Select


        Dim lg As crmDBA.UserData.UserLoginsRow = systemdata.GetUserLogin(Integrationname)
        If Not lg Is Nothing Then
            ClientInfo.UserName = lg.UserName
            ClientInfo.Password = lg.LoginPassWord

            'decrypt 
            If ClientInfo.Password.IndexOf("~") = 0 Then
                ClientInfo.Password = crmDBA.EncryptionRC2.StringDecrypt(ClientInfo.Password.Substring(1, ClientInfo.Password.Length - 1))
            End If
        End If

        ClientInfo.TestMode = systemdata.GetValue("InsuranceTestMode", False)

    End Sub
    ''' <summary>
    ''' First and Second add one client each and Both adds the first client and then the second, in
    ''' that order. Any other holder value returns information with an empty client list.
    ''' </summary>
    Public Shared Function CreateClients(ByVal Client As crmDBA.Client, ByVal holder As eClientInfoHolderInfo) As ClientInformation

        Dim ClientInfo As New GalnoRix.Intergration.ClientInformation
        Select Case holder
            Case eClientInfoHolderInfo.First
                ClientInfo.Clients.Add(GetClient_1(Client))
            Case eClientInfoHolderInfo.Second
                ClientInfo.Clients.Add(GetClient_2(Client))
            Case eClientInfoHolderInfo.Both
                ClientInfo.Clients.Add(GetClient_1(Client))
                ClientInfo.Clients.Add(GetClient_2(Client))

        End Select

        Return ClientInfo
    End Function

    ''' <summary>
    ''' Loads the integration catalogue on every call. The prefix is removed only when the name
    ''' starts with it, and the lookup matches both name and type.
    ''' </summary>
    Public Shared Function GetIntegration(ByVal Name As String, ByVal Type As eIntegrationType) As IntegrationDetail

        Dim Integrations As New GalnoRix.IntergrationSDK.Integrations
        Integrations.Load()

        If Name.StartsWith(WEBLINK_PREFIX) Then
            Name = Name.Replace(WEBLINK_PREFIX, "").Trim
        End If

        Return Integrations.FindIntegration(Name, Type)

    End Function
    ''' <summary>
    ''' Legal &amp; General (the name LG2 stores its login and its quotes under) quotes through its
    ''' own quote engine, LG2, rather than a plug-in that the runner loads.
    ''' </summary>
    Private Shared Function isLegalAndGeneral(ByVal Integration As IntegrationDetail) As Boolean
        Return Integration.IntegrationName = "Legal & General"
    End Function

    ''' <summary>
    ''' Runs the L&amp;G quote engine for the property of the request: home insurance as Home
    ''' Insurance Choices, any other type as Protection Choices. LG2 adds what comes back to the
    ''' client (a quoted case holding the quote, LG_QAT_QUOTE, that its L and G Apply reads) and
    ''' reports its own errors, so True is returned.
    ''' </summary>
    Private Shared Function QuoteLegalAndGeneral(ByVal Client As crmDBA.Client, ByVal ProductID As String, ByVal ClientInfo As ClientInformation, ByVal Integration As IntegrationDetail) As Boolean
        Dim LG As New LG2
        LG.Client = Client
        LG.sysData = _SystemData
        With ClientInfo.Mortgage.PropertyAddress
            LG.Address.Addr1 = .Line1
            LG.Address.Addr2 = .Line2
            LG.Address.Addr3 = .Line3
            LG.Address.Addr4 = .Line4
            LG.Address.AddrPC = .PostCode
            LG.Address.ConstructionYear = .ConstructionYear
            LG.Address.NumberBedrooms = .NumberBedrooms
            LG.Address.PropertyType = .PropertyType
        End With
        LG.Quote(If(Integration.IntegrationType = eIntegrationType.Home, LG2.Mode.HIC, LG2.Mode.PC), ProductID)
        Return True
    End Function

    Public Shared Function HasIntegrations(ByVal IntegrationType As eIntegrationType, ByVal systemdata As crmDBA.SystemData) As Boolean
        Return systemdata.GetList(IntegrationType).Count > 0
    End Function
    ''' <summary>
    ''' Opens the integration's configured URL in a browser process. An empty or blank URL shows a
    ''' message and returns False, and a failure to start the process shows the exception text and
    ''' returns False.
    ''' </summary>
    Public Shared Function StartWebLink(ByVal IntegrationName As String, ByVal type As eIntegrationType) As Boolean

        ' Unlike GetIntegration, this removes the prefix wherever it occurs in the name, not only
        ' at the start.
        IntegrationName = IntegrationName.Replace(WEBLINK_PREFIX, "").Trim

        Dim Integrations As New GalnoRix.IntergrationSDK.Integrations
        Integrations.Load()

        Dim Integration As IntegrationDetail = GetIntegration(IntegrationName, type)

        Dim _url As String = Integration.Url
        If Not _url.Trim = String.Empty Then


            Try

                System.Diagnostics.Process.Start("IExplore.exe", _url)

                Return True 'sucess
            Catch ex As Exception
                Call crmDBA.DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
                Return False
            End Try

        Else
            Call crmDBA.DataAccess.MsgBox(IntegrationName & " has no url please configure the insuranceConfig.xml correctly ", MsgBoxStyle.Information, "The Key")
        End If


        Return False

    End Function
    ''' <summary>
    ''' Maps holder text to the enum: "1st App" gives First, "2nd App" gives Second, "Joint" gives
    ''' Both, and any other text, including "Both", gives First.
    ''' </summary>
    Public Shared Function GetHolder(ByVal holder As String) As eClientInfoHolderInfo

        Select Case holder
            Case "1st App" : Return eClientInfoHolderInfo.First
            Case "2nd App" : Return eClientInfoHolderInfo.Second
            Case "Joint" : Return eClientInfoHolderInfo.Both
            Case "Both" : Return eClientInfoHolderInfo.First
            Case Else : Return eClientInfoHolderInfo.First
        End Select


    End Function

    ''' <summary>
    ''' Builds a property address from the client's property fact-find. When there is no such row,
    ''' an empty address is returned. Nullable columns are copied only when set, so unset values
    ''' keep the address defaults.
    ''' </summary>
    Public Shared Function GetAddressData(ByVal ClientData As crmDBA.Client) As MortgageAddress
        Dim ClientInfo As New MortgageAddress
        Dim ff As crmDBA.ClientDataSet.ffPropertyRow = ClientData.PropertyFactFindRow()
        If ff Is Nothing Then Return ClientInfo

        With ClientInfo
            If Not ff.IsYearHouseBuiltNull Then
                .ConstructionYear = ff.YearHouseBuilt
            End If
            .Line1 = ff.Address_Line1
            .Line2 = ff.Address_Line2
            .Line3 = ff.Address_Line3
            .Line4 = ff.Address_Line4
            .PostCode = ff.Address_PostCode
            .PropertyType = ff.Property_Type

            If Not ff.IsNumberOfBedroomsNull Then
                .NumberBedrooms = ff.NumberOfBedrooms
            End If


            If Not ff.IsShared_OwnershipNull Then
                ' Only the exact text "Yes" means shared ownership; any other stored value gives
                ' False.
                .SharedOwnership = IIf(ff.Shared_Ownership = "Yes", True, False)
            End If
            ' Both flags are substring tests, so a loan purpose that contains both phrases sets
            ' both flags.
            If Not ClientData.MortgageFactFindRow.IsLoan_PurposeNull Then
                .BuyToLet = ClientData.MortgageFactFindRow.Loan_Purpose.Contains("Buy To Let")
                .RightToBuy = ClientData.MortgageFactFindRow.Loan_Purpose.Contains("Right To Buy")
            End If
            ' Enum.Parse is case-sensitive and needs an eTenure member name. Text that does not
            ' match leaves the default tenure because the exception is swallowed.
            Try
                .Tenure = System.Enum.Parse(GetType(eTenure), ff.Tenure)
            Catch ex As Exception

            End Try

        End With
        Return ClientInfo
    End Function
    ''' <summary>
    ''' Builds the request for the instance path. The order of calls matters here, because the later
    ''' steps overwrite fields that the earlier ones set.
    ''' </summary>
    Public Function GetClientInfoFromProduct(ByVal Client As crmDBA.Client, ByRef Holder As eClientInfoHolderInfo) As ClientInformation

        Dim ClientInfo As ClientInformation = CreateClients(Client, Holder)
        ClientInfo.IntegrationType = _Integration.IntegrationType


        ' FillInsuranceDetails later overwrites this holder with the _holder field, which is why
        ' the holder is assigned again after it.
        ClientInfo.InsuranceRequest.Holder = Holder


        SetDefaultValues(ClientInfo)
        ClientInfo.Advisor = getAdvisor(AdvisorUserRow)
        FillInsuranceDetails(ClientInfo)
        fillProductDetails(ClientInfo)

        GetLogginDetails(ClientInfo, _SystemData, _Integration.IntegrationName)
        ClientInfo.CompanyData = GetCompanyData()

        ClientInfo.SiteRef = _SiteRef


        ' GetMortgage gives Nothing when there is no mortgage row. GetPropertyAddress returns a
        ' new address on every path, so a mortgage object is created when needed to carry it.
        ClientInfo.Mortgage = GetMortgage(Holder)
        Dim Address As MortgageAddress = GetPropertyAddress(Client)
        If Not Address Is Nothing Then
            If ClientInfo.Mortgage Is Nothing Then ClientInfo.Mortgage = New ClientInformationMortgage
            ClientInfo.Mortgage.PropertyAddress = Address
        End If

        ' Restores the caller's holder after FillInsuranceDetails replaced it.
        ClientInfo.InsuranceRequest.Holder = Holder
        ClientInfo.ApplicationData = GetApplicationData()

        ClientInfo.SiteRef = _SiteRef
        ClientInfo.TestMode = _SystemData.GetValue("InsuranceTestMode", False)


        Return ClientInfo

    End Function

    ''' <summary>
    ''' A Nothing advisor gives an empty Advisor rather than Nothing.
    ''' </summary>
    Public Shared Function getAdvisor(ByVal Advisor As crmDBA.UserData.UsersRow) As Advisor

        Dim ReturnAdvisor As New Advisor
        If Not IsNothing(Advisor) Then
            With ReturnAdvisor
                .AdvisorID = Advisor.UserRef
                .AddressLine1 = Advisor.Address_Line1
                .AddressLine2 = Advisor.Address_Line2
                .AddressLine3 = Advisor.Address_Line3
                .AddressLine4 = Advisor.Address_Line4
                .PostCode = Advisor.Post_Code
                ' An empty company name falls back to the branch, so an advisor with no company
                ' name reports the branch in its place.
                If Not Advisor.Company_Name.Equals("") Then
                    .CompanyName = Advisor.Company_Name
                Else
                    .CompanyName = Advisor.Branch
                End If
                .EmailAddress = Advisor.Email
                .FirstName = Advisor.Firstname
                .LastName = Advisor.Surname
                .WorkTel = Advisor.Work_Tel

            End With
        End If
        Return ReturnAdvisor
    End Function

    ''' <summary>
    ''' Reads the product's basis. The four critical illness bases count directly. Whole of Life
    ''' counts only when its sub-type text contains "Critical Illness", and every other basis gives
    ''' False.
    ''' </summary>
    Private Function hasCriticallIllness() As Boolean
        Select Case _Product.Basis
            Case "Life Cover with Critical Illness", "Standalone Critical Illness", "Critical Illness", "Combined Term / CIC"
                Return True
            Case "Whole of Life"
                If Not _Product.IsBasisSubTypeNull Then
                    Return _Product.BasisSubType.Contains("Critical Illness")
                End If
                Return False
            Case Else

        End Select

        Return False
    End Function
    ''' <summary>
    ''' With no product row nothing is filled. Otherwise the critical illness flag, the client
    ''' reference from the case reference, and the category from the sub-type are set, the last only
    ''' when the sub-type is not null.
    ''' </summary>
    Private Sub fillProductDetails(ByVal Clientinfo As ClientInformation)
        If Not _Product Is Nothing Then
            Clientinfo.InsuranceRequest.isCriticalIllness = hasCriticallIllness()
            With _Product
                Clientinfo.ClientRef = .CaseReference
                If Not .IsBasisSubTypeNull Then
                    Clientinfo.Category = .BasisSubType
                End If

            End With
        End If


    End Sub
    ''' <summary>
    ''' Copies the stored insurance row into the request. A null sum assured or term becomes 0, and
    ''' the other nullable flags are copied only when set.
    ''' </summary>
    Private Sub FillInsuranceDetails(ByVal Clientinfo As ClientInformation)
        If _InsuranceDetails IsNot Nothing Then
            With _InsuranceDetails
                If Not .IsSumAssuredNull Then
                    ' The same sum assured is sent both as the benefit amount and as the premium
                    ' amount.
                    Clientinfo.InsuranceRequest.BenefitAmount = .SumAssured
                    Clientinfo.InsuranceRequest.PremiumAmount = .SumAssured
                Else
                    Clientinfo.InsuranceRequest.BenefitAmount = 0
                    Clientinfo.InsuranceRequest.PremiumAmount = 0
                End If
                If Not .IsCISumAssuredNull Then
                    Clientinfo.InsuranceRequest.CISumassured = .CISumAssured
                End If

                Clientinfo.InsuranceRequest.BenefitBasis = StringToEnumBenefitBasis(.Benefit_Basis)
                Clientinfo.InsuranceRequest.BenefitRate = StringToEnumBenefitRate(.Benefit_Increase_Value)
                If Not .IshasWaiverNull Then
                    Clientinfo.InsuranceRequest.HasWaiver = .hasWaiver
                End If
                Clientinfo.InsuranceRequest.Holder = _holder

                If Not .IshasTerminal_Illness_BenefitNull Then
                    Clientinfo.InsuranceRequest.IncludeTerminalIllness = .hasTerminal_Illness_Benefit
                End If
                If Not .IsisPremium_GuaranteedNull Then
                    Clientinfo.InsuranceRequest.IsGuaranteed = .isPremium_Guaranteed
                End If

                If Not .IsTermNull Then
                    Clientinfo.InsuranceRequest.Term = .Term
                Else
                    Clientinfo.InsuranceRequest.Term = 0
                End If

            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns the application references that ProcessReturnData stored on this product when it was
    ''' quoted, so an earlier quote's references go back to the integration. With no product,
    ''' Nothing is returned.
    ''' </summary>
    Private Function GetApplicationData() As ApplicationData
        If _Product Is Nothing Then Return Nothing
        Dim _ApplicationData As New ApplicationData
        With _Product

            _ApplicationData.ComparisonRef = .ApplicationData_ComparisonRef
            _ApplicationData.Integration = .ApplicationData_Integration
            _ApplicationData.ProductID = .ApplicationData_ProductID
            _ApplicationData.QuoteRef = .ApplicationData_QuoteRef
            _ApplicationData.TheirServiceId = .ApplicationData_TheirServiceId
            _ApplicationData.ComparisonAdviceProcessID = .ApplicationData_ComparisonAdviceProcessID
        End With
        Return _ApplicationData
    End Function
    ''' <summary>
    ''' Copies the loan amount, valuation (sent as the house price) and term in years when they are
    ''' set. The quote type comes from the trimmed product basis: "Purchase" and "Remortgage" map
    ''' directly, and any other non-null basis becomes Purchase.
    ''' </summary>
    Private Function GetMortgage(ByRef Holder As eClientInfoHolderInfo) As ClientInformationMortgage
        If Me.MortgageRec Is Nothing Then Return Nothing
        Dim mortgage As New GalnoRix.Intergration.ClientInformationMortgage
        With MortgageRec
            If Not .IsLoan_AmountNull Then mortgage.LoanAmount = Me.MortgageRec.Loan_Amount
            If Not Me.MortgageRec.IsValuationNull Then mortgage.HousePrice = Me.MortgageRec.Valuation
            If Not Me.MortgageRec.IsTermNull Then mortgage.CoverPeriodTerm.Years = Me.MortgageRec.Term
        End With
        If Not _Product Is Nothing Then
            If Not _Product.IsBasisNull Then
                Select Case _Product.Basis.Trim
                    Case "Purchase" : mortgage.QuoteType = eQuoteType.Purchase
                    Case "Remortgage" : mortgage.QuoteType = eQuoteType.Remortgage
                    Case Else : mortgage.QuoteType = eQuoteType.Purchase ' default
                End Select
            End If
        End If
        mortgage.Holder = Holder
        Return mortgage
    End Function

    ''' <summary>
    ''' Starts from the shared property details when they are set, then adds buy-to-let, shared
    ''' ownership and right-to-buy flags from the mortgage row and the fact-find.
    ''' </summary>
    Private Function GetPropertyAddress(ByVal Client As crmDBA.Client) As MortgageAddress
        Dim Address As New MortgageAddress
        If Not PropertyDetails Is Nothing Then
            With Address
                .Line1 = PropertyDetails.Addr1
                .Line2 = PropertyDetails.Addr2
                .Line3 = PropertyDetails.Addr3
                .Line4 = PropertyDetails.Addr4
                .PostCode = PropertyDetails.AddrPC

                .ConstructionYear = PropertyDetails.ConstructionYear
                .NumberBedrooms = PropertyDetails.NumberBedrooms
                .PropertyType = PropertyDetails.PropertyType
            End With

        End If

        If Not MortgageRec Is Nothing Then
            ' The mortgage row's BTL value is applied first. The fact-find check below can only
            ' turn buy-to-let on, never off.
            Address.BuyToLet = Me.MortgageRec.BTL
        End If

        If Client.PropertyFactFindRow IsNot Nothing AndAlso Not Client.PropertyFactFindRow.IsShared_OwnershipNull Then
            If Client.PropertyFactFindRow.Shared_Ownership = "Yes" Then
                Address.SharedOwnership = True
            End If
        End If

        If Not Client.MortgageFactFindRow.IsLoan_PurposeNull Then
            ' This is an exact match, unlike the substring test in GetAddressData, so a purpose
            ' such as "Right To Buy Remortgage" sets the flag there but not here.
            If Client.MortgageFactFindRow.Loan_Purpose = "Right To Buy" Then
                Address.RightToBuy = True
            End If
            If Client.MortgageFactFindRow.Loan_Purpose.Contains("Buy To Let") Then
                Address.BuyToLet = True
            End If
        End If

        Return Address

    End Function

    ''' <summary>
    ''' Recognises only "Decreasing", "Increasing" and "Level", matched exactly and
    ''' case-sensitively.
    ''' </summary>
    Public Shared Function StringToEnumBenefitBasis(ByVal value As String) As eBenefitBasis
        Select Case value
            Case "Decreasing" : Return eBenefitBasis.Decreasing
            Case "Increasing" : Return eBenefitBasis.Increasing
            Case "Level" : Return eBenefitBasis.Level
        End Select
    End Function

    ''' <summary>
    ''' "1%" through "9%" map to the fixed rates FixedTo1 to FixedTo9. Any other text, such as "10%"
    ''' or "1.5%", falls through to None.
    ''' </summary>
    Public Shared Function StringToEnumBenefitRate(ByVal value As String) As eBenefitRate

        Select Case value
            Case "AEI" : Return eBenefitRate.AEI
            Case "RPI" : Return eBenefitRate.RPI
            Case "1%" : Return eBenefitRate.FixedTo1
            Case "2%" : Return eBenefitRate.FixedTo2
            Case "3%" : Return eBenefitRate.FixedTo3
            Case "4%" : Return eBenefitRate.FixedTo4
            Case "5%" : Return eBenefitRate.FixedTo5
            Case "6%" : Return eBenefitRate.FixedTo6
            Case "7%" : Return eBenefitRate.FixedTo7
            Case "8%" : Return eBenefitRate.FixedTo8
            Case "9%" : Return eBenefitRate.FixedTo9

            Case Else
                'default

        End Select
        Return eBenefitRate.None
    End Function

    ''' <summary>
    ''' The integration names a system setting that holds its company data. With no name, "" is
    ''' returned silently. A named setting that is missing or empty shows a message and still
    ''' returns "".
    ''' </summary>
    Private Shared Function GetCompanyData() As String
        If _Integration.CompanyDataIdentifier Is Nothing OrElse _Integration.CompanyDataIdentifier.Equals("") Then
            Return ""
        End If

        Dim value As String = _SystemData.GetValue(_Integration.CompanyDataIdentifier, "")
        If value.Equals("") And Not _Integration.CompanyDataIdentifier.Equals("") Then
            Call crmDBA.DataAccess.MsgBox(String.Format("The CompanyDataIdentifier ({0})  was not found in system settings for integration ({1}).{2}Please check the Integration Configuration and try again.", _Integration.CompanyDataIdentifier, _Integration.IntegrationName, Environment.NewLine), MsgBoxStyle.Information, "The Key")

        End If
        Return value
    End Function

    ''' <summary>
    ''' Reads the first applicant's fields from row 0 of the Client and Client2 tables, so both
    ''' tables must hold at least one row.
    ''' </summary>
    Private Shared Function GetClient_1(ByVal Client As crmDBA.Client) As GalnoRix.Intergration.Client
        Dim CL As New GalnoRix.Intergration.Client

        With CL
            .Title = Client.DB.Client.Item(0).Title_1
            .Forenames = Client.DB.Client.Item(0).FirstName_1
            .Surname = Client.DB.Client.Item(0).Surname_1
            .Sex = Client.DB.Client.Item(0).Sex_1
            If Not Client.DB.Client.Item(0).IsDOB_1Null Then
                .Date_of_birth = Client.DB.Client.Item(0).DOB_1
            End If
            ' Only the exact text "Yes" marks the applicant as a smoker.
            .IsSmoker = (Client.DB.Client.Item(0).Smoker_1 = "Yes")

            If Not Client.DB.Client2.Item(0).IsTaxRate_1Null() Then
                .Tax_rate = Client.DB.Client2.Item(0).TaxRate_1
            End If

            If Not Client.DB.Client.Item(0).IsBasic_Income_1Null Then
                ' Salary is the sum of basic income and the last year's self-employed net, each
                ' added only when set. For example, 30000 and 5000 give 35000, and when both are
                ' null the salary keeps its default.
                .Salary += Client.DB.Client.Item(0).Basic_Income_1
            End If

            If Not Client.DB.Client2.Item(0).IsseYearLastNetNull Then
                .Salary += Client.DB.Client2.Item(0).seYearLastNet
            End If

            .OccupationCode = Client.DB.Client.Item(0).Occupation_1_Code
            .OccupationClass = Client.DB.Client.Item(0).Occupation_1_Class

            .CurrentAddress.Line1 = Client.DB.Client.Item(0).PresentAddress_Line1_1
            .CurrentAddress.Line2 = Client.DB.Client.Item(0).PresentAddress_Line2_1
            .CurrentAddress.Line3 = Client.DB.Client.Item(0).PresentAddress_Line3_1
            .CurrentAddress.Line4 = Client.DB.Client.Item(0).PresentAddress_Line4_1
            .CurrentAddress.PostCode = Client.DB.Client.Item(0).PresentAddress_PostCode_1
            .CurrentAddress.Tenure = eTenure.Undefined
            .EmailAddress = Client.DB.Client.Item(0).Email_1
            .HomeTel = Client.DB.Client.Item(0).Home_Tel_No_1
            .MobileTel = Client.DB.Client.Item(0).Mobile_Tel_No_1
            .WorkTel = Client.DB.Client.Item(0).Work_Tel_No_1

        End With

        Return CL
    End Function
    Private Shared Function GetClient_2(ByVal Client As crmDBA.Client) As GalnoRix.Intergration.Client
        Dim CL As New GalnoRix.Intergration.Client
        With CL
            .Title = Client.DB.Client.Item(0).Title_2
            .Forenames = Client.DB.Client.Item(0).FirstName_2
            .Surname = Client.DB.Client.Item(0).Surname_2
            .Sex = Client.DB.Client.Item(0).Sex_2

            If Not Client.DB.Client.Item(0).IsDOB_2Null Then
                .Date_of_birth = Client.DB.Client.Item(0).DOB_2
            End If

            .IsSmoker = (Client.DB.Client.Item(0).Smoker_2 = "Yes")

            If Not Client.DB.Client2.Item(0).IsTaxRate_2Null() Then
                .Tax_rate = Client.DB.Client2.Item(0).TaxRate_2
            End If

            If Not Client.DB.Client.Item(0).IsBasic_Income_2Null Then
                ' For the second applicant the basic income is assigned rather than added; the
                ' self-employed net is then added on top.
                .Salary = Client.DB.Client.Item(0).Basic_Income_2
            End If

            If Not Client.DB.Client2.Item(0).IsseYearLastNet_2Null() Then
                .Salary += Client.DB.Client2.Item(0).seYearLastNet_2
            End If

            .OccupationCode = Client.DB.Client.Item(0).Occupation_2_Code
            .OccupationClass = Client.DB.Client.Item(0).Occupation_2_Class

            .CurrentAddress.Line1 = Client.DB.Client.Item(0).PresentAddress_Line1_2
            .CurrentAddress.Line2 = Client.DB.Client.Item(0).PresentAddress_Line2_2
            .CurrentAddress.Line3 = Client.DB.Client.Item(0).PresentAddress_Line3_2
            .CurrentAddress.Line4 = Client.DB.Client.Item(0).PresentAddress_Line4_2
            .CurrentAddress.PostCode = Client.DB.Client.Item(0).PresentAddress_PostCode_2
            .EmailAddress = Client.DB.Client.Item(0).Email_2
            .HomeTel = Client.DB.Client.Item(0).Home_Tel_No_2
            .MobileTel = Client.DB.Client.Item(0).Mobile_Tel_No_2
            .WorkTel = Client.DB.Client.Item(0).Work_Tel_No_2
            .CurrentAddress.Tenure = eTenure.Undefined
        End With

        Return CL
    End Function

    ''' <summary>
    ''' Builds the sub-type list of the global product entry at index 1 on every call and tests for
    ''' an exact, case-sensitive entry. The basis helpers call it to choose only bases the system
    ''' offers.
    ''' </summary>
    Private Shared Function ProductContainSubType(ByVal value As String) As Boolean

        Dim SubTypeList As New List(Of String)(_globalVar.Products(1).SubType)
        Return SubTypeList.Contains(value)
    End Function

    ''' <summary>
    ''' Returns holder text from client.GetHolders(False), picking the index by holder value.
    ''' </summary>
    Private Shared Function GetHolder(ByRef client As crmDBA.Client, ByVal holder As eClientInfoHolderInfo) As String
        Select Case holder
            Case eClientInfoHolderInfo.First : Return client.GetHolders(False)(0)
            Case eClientInfoHolderInfo.Both : Return client.GetHolders(False)(1)
            Case eClientInfoHolderInfo.Second : Return client.GetHolders(False)(1)
            Case eClientInfoHolderInfo.None : Return client.GetHolders(False)(CInt(holder) - 1)
            Case Else
                Return ""

        End Select

    End Function
    ''' <summary>
    ''' Public entry for importing data returned by a call made elsewhere. It sets the shared
    ''' integration first, because the private overload's helpers read it.
    ''' </summary>
    Public Shared Function ProcessQuotes(ByRef client As crmDBA.Client, ByVal QuoteInfo As GalnoRix.Intergration.IntergrationReturnedData, ByVal holder As eClientInfoHolderInfo, ByRef Integration As IntegrationDetail) As Boolean
        _Integration = Integration
        Return ProcessQuotes(client, QuoteInfo, holder)
    End Function
    ''' <summary>
    ''' Imports returned data into the client. A Nothing result returns False, and a card payment
    ''' only stores its outcome. For other types, top-level documents are imported against the
    ''' current sales record, and each quote becomes a new insurance product filled by type.
    ''' Temporary files are then deleted and a summary is shown. DocCount starts with the top-level
    ''' documents and grows by each quote's documents.
    ''' </summary>
    Private Shared Function ProcessQuotes(ByRef client As crmDBA.Client, ByVal QuoteInfo As IntergrationReturnedData, ByVal holder As eClientInfoHolderInfo) As Boolean
        If IsNothing(QuoteInfo) Then Return False

        Dim DocCount As Integer

        If Not IsNothing(QuoteInfo.Documents) Then
            DocCount = QuoteInfo.Documents.Count
        End If

        Dim InsData As crmDBA.InsuranceData
        Dim ProviderCount As Integer
        'associate client with doc
        If isConveyancerIntegration() Then
            Dim CountOfDocs As Integer = If(IsNothing(QuoteInfo.Documents), 0, QuoteInfo.Documents.Count)
            If Not CountOfDocs.Equals(0) Then
                Dim doc = QuoteInfo.Documents(0)

                'Display the document returned
                If Not doc Is Nothing Then
                    Call DisplayDocument(doc.LocalFileLocation)
                    doc.KeepFile = True
                End If
            End If
        End If


        ' A card payment brings its outcome back in CreditCardPayment, with no quote to make a
        ' product of.
        If isCardPaymentIntegration() Then
            ' Returning here skips the document import, the quote loop, the temporary file cleanup
            ' and the summary message.
            _CardPaymentReturnData = QuoteInfo.CreditCardPayment
            Return True
        End If

        ProcessDocuments(client, client.CurrentSalesInfoRow.UID, QuoteInfo.Documents)


        For Each Quote As InsuranceQuote In QuoteInfo.InsuranceQuotes


            'Process the data in the quote
            InsData = client.AddInsurance 'create a new insurance product.
            ' Truncated to 50 characters before "&amp;" is unescaped, so the stored name is at
            ' most 50 characters.
            If Not String.IsNullOrEmpty(Quote.Provider) AndAlso Quote.Provider.Length > 50 Then
                Quote.Provider = Quote.Provider.Substring(0, 50)
            End If


            If Not String.IsNullOrEmpty(Quote.Provider) Then InsData.Product.Provider = Quote.Provider.Replace("&amp;", "&")
            InsData.Product.SourcingSystemID = GetSourcingSystemId()
            InsData.Product.ProviderId = Quote.ProviderId

            InsData.Product.Payment = Quote.Premium
            ' Stores only the first character of the frequency enum's name, upper-cased.
            InsData.Product.Payment_Feq = Quote.PremiumFrequency.ToString.Substring(0, 1).ToUpper
            'Need to update the status of the product
            InsData.Product.Status = "Proposed"
            InsData.Product.BasisSubType = Quote.Category


            ' process full return detail
            If client.SystemData.UserSettings.isSesame AndAlso Not String.IsNullOrEmpty(Quote.Provider) Then
                ' Runs only when the isSesame user setting is on and a provider name exists. The
                ' sourcing provider is mapped to a corporate provider; without a mapping the
                ' provider is cleared and the name goes into the short description instead.
                Dim CorporateProvider As crmDBA.dsCorporate.CorporateProviderRow = crmDBA.CorporateData.MapSourcingSystemProviderToCorporateProvider(InsData.Product, True)
                If IsNothing(CorporateProvider) Then
                    Call crmDBA.DataAccess.MsgBox("No Corporate provider mapping is available, when you open the product you will need to select the provider from the list.", MsgBoxStyle.Information, "The Key")
                    InsData.Product.SetProviderNull()
                    Dim _desc As String = Quote.Provider.Replace("&amp;", "&")
                    ' The short description keeps at most 40 characters, so a 50-character
                    ' provider name is cut to its first 40.
                    If _desc.Length > 40 Then
                        _desc = _desc.Substring(0, 40)
                    End If

                    InsData.Product.Description_Short = _desc
                Else
                    InsData.Product.Provider = crmDBA.CorporateData.GetSourcingProviderNameFromCode(CorporateProvider.Code)
                End If
            End If

            Select Case Quote.Holder
                ' Quote.Holder chooses the index in the client's holder list: Both takes index 2,
                ' First 0 and Second 1. None uses the numeric value of the holder argument minus
                ' one.
                Case eClientInfoHolderInfo.Both : InsData.Product.Holder = client.GetHolders(False)(2)
                Case eClientInfoHolderInfo.First : InsData.Product.Holder = client.GetHolders(False)(0)
                Case eClientInfoHolderInfo.Second : InsData.Product.Holder = client.GetHolders(False)(1)
                Case eClientInfoHolderInfo.None : InsData.Product.Holder = client.GetHolders(False)(CInt(holder) - 1)
            End Select

            If Not IsNothing(_AdvisorUserRow) Then
                InsData.Product.Advisor = _AdvisorUserRow.UserRef
            End If

            ' A commission record is created only for a positive initial commission, always of
            ' type "Indemnity".
            If Quote.InitialCommission > 0 Then
                client.CreateCommission(InsData.Product.ID, Quote.InitialCommission, "Indemnity")
            End If


            Select Case Quote.ProductType
                Case eIntegrationType.MPPI
                    ProcessMPPIQuote(Quote.MPPIquote, InsData)

                Case eIntegrationType.Landline
                Case eIntegrationType.CardPayment
                    _CardPaymentReturnData = QuoteInfo.CreditCardPayment
                    ' Once an authorisation response or failure reason is present, this returns at
                    ' once. The remaining quotes, the basis override, the cleanup and the summary
                    ' are all skipped.
                    If _CardPaymentReturnData.AuthorisationResponse <> "" Or _CardPaymentReturnData.FailureReason <> "" Then
                        Return True
                    End If
                Case eIntegrationType.Conveyance

                Case eIntegrationType.HomeInsurance
                    ProcessBuildingsContentsQuote(Quote.BuildingsContentsQuote, InsData)

                Case eIntegrationType.IncomeProtection
                    ProcessIncomeProtectionDetail(Quote.IncomeProtectionQuote, InsData)

                Case eIntegrationType.LifeQuote
                    ProcessLifeQuote(Quote.LifeQuote, InsData)
                    If Not Quote.CriticalIllness Is Nothing Then
                        InsData.Insurance.CISumAssured = Quote.CriticalIllness.SumAssured
                    End If
                Case eIntegrationType.LifeQuoteWithCriticalIllness
                    ' ProcessCriticalIllnessQuote runs second and replaces the basis, term and sum
                    ' assured that ProcessLifeQuote set.
                    ProcessLifeQuote(Quote.LifeQuote, InsData)
                    ProcessCriticalIllnessQuote(Quote.CriticalIllness, InsData)
                    ' A non-zero life sum converts to True and restores the life sum. For example,
                    ' a life sum of 100000 and a CI sum of 50000 give a sum assured of 100000 and
                    ' a CI sum of 50000. A life sum of 0 leaves 50000 in both.
                    If Quote.LifeQuote.SumAssured Then InsData.Insurance.SumAssured = Quote.LifeQuote.SumAssured

                Case eIntegrationType.CriticalIllness
                    ProcessLifeQuote(Quote.LifeQuote, InsData)
                    ProcessCriticalIllnessQuote(Quote.CriticalIllness, InsData)
                    ' The sum assured comes from the life quote, and the basis is then forced to
                    ' "Whole Of Life", whatever the CI helper chose.
                    InsData.Insurance.SumAssured = Quote.LifeQuote.SumAssured
                    InsData.Product.Basis = "Whole Of Life"
                Case Else

            End Select

            ' Runs after the type-specific processing, so "Multi-Benefit" overrides any basis
            ' chosen above whenever that sub-type is offered.
            SetMultiBenefitSubType(Quote, InsData)


            ProcessReturnData(Quote.ApplicationData, InsData)


            If Not Quote.Notes Is Nothing Then
                InsData.Product.Description = Quote.Notes.Replace("&amp;", "&")
            End If


            InsData.Product.Regulated = "Yes"

            'get document
            ProcessDocuments(client, InsData.Product.ID, Quote.Documents)
            If Not IsNothing(Quote.Documents) Then
                DocCount += Quote.Documents.Count
            End If

            ProcessCompanySpecificData(client, Quote, InsData)
            ProviderCount += 1
        Next


        ' Only the top-level documents are cleaned up. A file is deleted only when it still exists
        ' and is not marked to be kept.
        If Not IsNothing(QuoteInfo.Documents) Then
            For Each Document As GalnoRix.Intergration.Document In QuoteInfo.Documents
                If My.Computer.FileSystem.FileExists(Document.LocalFileLocation) Then

                    If Not Document.KeepFile Then
                        My.Computer.FileSystem.DeleteFile(Document.LocalFileLocation)
                    End If

                End If
            Next
        End If


        ' Conveyancing shows no summary. For example, 3 quotes and 2 documents show "3 Quote(s)
        ' imported" on one line and "2 Document(s) imported" on the next.
        If Not isConveyancerIntegration() And (ProviderCount + DocCount) > 0 Then

            Dim sb As New System.Text.StringBuilder


            If ProviderCount > 0 Then
                sb.Append(ProviderCount.ToString).Append(" Quote(s) imported").AppendLine()
            End If

            If DocCount > 0 Then
                sb.Append(DocCount.ToString).Append(" Document(s) imported")
            End If

            crmDBA.DataAccess.MsgBox(sb.ToString, MsgBoxStyle.Information, "The Key")
        End If
        Return True
    End Function

    Private Shared Function isConveyancerIntegration() As Boolean
        Return _Integration.IntegrationType = eIntegrationType.Conveyance
    End Function

    Private Shared Function isCardPaymentIntegration() As Boolean
        Return _Integration.IntegrationType = eIntegrationType.CardPayment
    End Function

    Private Shared Sub DisplayDocument(ByVal path As String)

        If Not System.IO.File.Exists(path) Then
            Exit Sub
        End If

        Process.Start(path)
    End Sub

    ''' <summary>
    ''' One integration name maps to its own sourcing id; every other integration converts its
    ''' configured MI event code to the enum.
    ''' </summary>
    Public Shared Function GetSourcingSystemId() As eSourcingSystemID
        Select Case _Integration.IntegrationName
            Case "Assureweb" : Return eSourcingSystemID.AssureWeb
            Case Else
                Return _Integration.MiEventCode

        End Select


    End Function

    ''' <summary>
    ''' Copies the life quote's term, sum assured, waiver, terminal illness and guarantee flags onto
    ''' the insurance. The cover level is stored as its enum name, and the basis is chosen by
    ''' GetBasis from the sub-types the system offers.
    ''' </summary>
    Private Shared Sub ProcessLifeQuote(ByVal Quote As LifeInsuranceDetail, ByRef InsData As crmDBA.InsuranceData)

        If IsNothing(Quote) Then Exit Sub

        With Quote

            InsData.Product.Basis = GetBasis(Quote)
            InsData.Insurance.Term = .TermsYears
            InsData.Insurance.SumAssured = .SumAssured
            InsData.Insurance.hasWaiver = .Wavier
            InsData.Insurance.hasTerminal_Illness_Benefit = .HasTerminalIllnessCover
            InsData.Insurance.isPremium_Guaranteed = .HasGuaranteedPremium
            InsData.Insurance.Benefit_Basis = .CoverLevel.ToString
            InsData.Insurance.Benefit_Increase_Value = .IncreasingByRate
        End With

    End Sub

    ''' <summary>
    ''' Returns the first offered basis, in precedence order. Decreasing cover tries Decreasing Term
    ''' Assurance, but only when isSesame is off, and then the CIC variant. Cover that includes
    ''' critical illness then tries the two CI life bases, and the level and generic bases come
    ''' last. For example, decreasing cover with CI, isSesame off, and both decreasing sub-types
    ''' offered gives "Decreasing Term Assurance", because that check comes first. When nothing
    ''' matches, a message is shown and "" is returned.
    ''' </summary>
    Private Shared Function GetBasis(ByVal Quote As LifeInsuranceDetail) As String
        Dim _quote As LifeInsuranceDetail = Quote

        With _quote

            If .CoverLevel = eInsuranceCoverLevel.Decreasing Then 'DecreasingTerm Assurance

                If ProductContainSubType("Decreasing Term Assurance") And Not _SystemData.UserSettings.isSesame Then
                    Return "Decreasing Term Assurance"
                End If

                If .IncludesCriticalIllness And ProductContainSubType("Decreasing Term Assurance with CIC") Then
                    Return "Decreasing Term Assurance with CIC"
                End If

            End If


            If .IncludesCriticalIllness Then
                If ProductContainSubType("Life Cover with Critical Illness") Then
                    Return "Life Cover with Critical Illness"
                End If
                If ProductContainSubType("Combined Term / CIC") Then
                    Return "Combined Term / CIC"
                End If
            End If

            'These should be used last.


            If ProductContainSubType("Level Term Assurance") Then
                Return "Level Term Assurance"
            End If

            If ProductContainSubType("Life Cover") Then
                Return "Life Cover"
            End If


            If ProductContainSubType("Term Assurance") Then
                Return "Term Assurance"
            End If


            Call crmDBA.DataAccess.MsgBox("No matching product type found for this quote.", MsgBoxStyle.Information, "The Key")
            Return ""

        End With
    End Function

    ''' <summary>
    ''' Prefers "Standalone Critical Illness" over "Critical Illness". When neither is offered, a
    ''' message is shown and "" is returned. The quote's own values are not used in the choice.
    ''' </summary>
    Private Shared Function GetBasis(ByVal Quote As CriticalIllnessDetail) As String
        Dim _quote As CriticalIllnessDetail = Quote

        With _quote
            If ProductContainSubType("Standalone Critical Illness") Then
                Return "Standalone Critical Illness"
            End If

            If ProductContainSubType("Critical Illness") Then
                Return "Critical Illness"
            End If

            Call crmDBA.DataAccess.MsgBox("No matching product type found for this quote.", MsgBoxStyle.Information, "The Key")

            Return ""
        End With

    End Function

    ''' <summary>
    ''' Stores the CI sum as both the sum assured and the CI sum assured, which is why life-with-CI
    ''' quotes restore the life sum afterwards.
    ''' </summary>
    Private Shared Sub ProcessCriticalIllnessQuote(ByVal Quote As CriticalIllnessDetail, ByRef InsData As crmDBA.InsuranceData)
        If IsNothing(Quote) Then Exit Sub

        Dim q As CriticalIllnessDetail = Quote
        With q
            InsData.Product.Basis = GetBasis(Quote)
            InsData.Insurance.SumAssured = q.SumAssured
            InsData.Insurance.CISumAssured = q.SumAssured
            InsData.Insurance.isPremium_Guaranteed = q.HasGuaranteedPremium
            InsData.Insurance.Term = q.TermYears

        End With

    End Sub

    ''' <summary>
    ''' The basis is set before the Nothing check, so even an empty income protection quote produces
    ''' a product with that basis.
    ''' </summary>
    Private Shared Sub ProcessIncomeProtectionDetail(ByVal Quote As IncomeProtectionDetail, ByRef InsData As crmDBA.InsuranceData)

        InsData.Product.Basis = "Income Protection"
        If IsNothing(Quote) Then Exit Sub
        With Quote
            InsData.Insurance.Term = .TermsYears
            InsData.Insurance.SumAssured = .SumAssured
            InsData.Insurance.hasWaiver = .Wavier
            InsData.Insurance.hasTerminal_Illness_Benefit = .HasTerminalIllnessCover
            ' The quote's guaranteed premium flag is stored as the guaranteed minimum on income
            ' protection.
            InsData.Insurance.hasGuaranteed_Minimum = .HasGuaranteedPremium
            InsData.Insurance.Benefit_Basis = .CoverLevel.ToString
            InsData.Insurance.Benefit_Increase_Value = .IncreasingByRate
            InsData.Insurance.Deferred_Period = .DeferedPeriodWeeks.ToString
            InsData.Insurance.Payable_For = .PayableFor.ToString
            InsData.Insurance.Level_Of_Income = .LevelOfBenefit
        End With
    End Sub

    ''' <summary>
    ''' The basis starts as MPPI, and later matches overwrite earlier ones. When both PPI and ASU
    ''' are offered, the result is ASU.
    ''' </summary>
    Private Shared Sub ProcessMPPIQuote(ByVal Quote As MPPIDetail, ByRef InsData As crmDBA.InsuranceData)
        InsData.Product.Basis = "MPPI"
        If ProductContainSubType("PPI") Then
            InsData.Product.Basis = "PPI"
        End If

        If ProductContainSubType("ASU") Then
            InsData.Product.Basis = "ASU"
        End If

        If IsNothing(Quote) Then
            Exit Sub
        End If
        With Quote
            ' One level of benefit fills the sum assured, sales value and level of income, and the
            ' benefit basis is always Decreasing.
            InsData.Insurance.SumAssured = .LevelOfBenefit
            InsData.Product.SalesValue = .LevelOfBenefit
            InsData.Insurance.Benefit_Basis = "Decreasing"
            InsData.Insurance.Level_Of_Income = .LevelOfBenefit
            InsData.Insurance.Deferred_Period = .DeferedPeriodWeeks
            InsData.Insurance.Payable_For = .PayableForMonths
        End With
    End Sub
    ''' <summary>
    ''' The basis is always set. The cover fields and the shared property address are copied only
    ''' when the quote has buildings or contents cover.
    ''' </summary>
    Private Shared Sub ProcessBuildingsContentsQuote(ByVal Quote As BuildingsContentsDetail, ByRef InsData As crmDBA.InsuranceData)
        InsData.Product.Basis = "Buildings/Contents"
        If IsNothing(Quote) Then
            Exit Sub
        End If

        With Quote
            If .BuildingsCover = True Or .ContentsCover = True Then 'Only accept quotes that contain a product

                InsData.Insurance.BuildingsCover = .BuildingsCover
                InsData.Insurance.BuildingsAcD = .BuildingsAccidentalDamage
                InsData.Insurance.ContentsCover = .ContentsCover
                InsData.Insurance.ContentsValue = .ContentsSumAssured
                InsData.Insurance.BuildingsRebuildCost = .BuildingsSumAssured

                If Not PropertyDetails Is Nothing Then

                    InsData.Insurance.SetAddreessFields(PropertyDetails)
                End If
            End If

        End With


    End Sub

    ''' <summary>
    ''' The integration name is taken from the current shared integration, not from the returned
    ''' data, and is kept on every quoted case (it offers the case's Apply and Review); the
    ''' references are kept when the quote brings them.
    ''' </summary>
    Private Shared Sub ProcessReturnData(ByVal Quote As ApplicationData, ByRef InsData As crmDBA.InsuranceData)
        InsData.Product.ApplicationData_Integration = _Integration.IntegrationName
        If IsNothing(Quote) Then
            Exit Sub
        End If

        With Quote
            InsData.Product.ApplicationData_ComparisonRef = .ComparisonRef
            InsData.Product.ApplicationData_ProductID = .ProductID
            InsData.Product.ApplicationData_QuoteRef = .QuoteRef

            InsData.Product.ApplicationData_TheirServiceId = .TheirServiceId
            InsData.Product.ApplicationData_ComparisonAdviceProcessID = .ComparisonAdviceProcessID
            InsData.Product.ApplicationData_ComparisonProductID = .ComparisonProductID

        End With


    End Sub

    ''' <summary>
    ''' The returned reference replaces the product's case reference only when the user settings
    ''' report the FSC version and the reference is non-empty.
    ''' </summary>
    Private Shared Sub ProcessCompanySpecificData(ByRef client As crmDBA.Client, ByVal Quote As InsuranceQuote, ByRef InsData As crmDBA.InsuranceData)

        If IsNothing(Quote) Then
            Exit Sub
        End If
        'compare with the version defined in the system settings.
        Dim eVersion As crmDBA.SystemInfo.UserSettings.eCDversion = client.SystemData.UserSettings.GetCDversion
        If crmDBA.SystemInfo.UserSettings.eCDversion.FSC = eVersion Then

            If Quote.Reference IsNot Nothing AndAlso Not Quote.Reference.Equals("") Then
                InsData.Product.CaseReference = Quote.Reference
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports every document against the given product or sales id. The import is asked to delete
    ''' its source file unless the document is marked KeepFile.
    ''' </summary>
    Private Shared Function ProcessDocuments(ByRef client As crmDBA.Client, ByVal ProductID As String, ByVal Documents As Documents) As Boolean


        If Not IsNothing(Documents) Then
            For Each Document As GalnoRix.Intergration.Document In Documents
                client.ImportDoc(Document.LocalFileLocation, Document.Description, ProductID, "", Not Document.KeepFile, DateTime.MinValue)
            Next
        End If

    End Function

    ''' <summary>
    ''' Changes the basis only for multi-benefit quotes, and only when the system offers a
    ''' "Multi-Benefit" sub-type.
    ''' </summary>
    Private Shared Sub SetMultiBenefitSubType(ByVal Quote As InsuranceQuote, ByRef InsData As crmDBA.InsuranceData)
        If Quote.IsMultiBenefitProduct Then
            If ProductContainSubType("Multi-Benefit") Then
                InsData.Product.Basis = "Multi-Benefit"
            End If
        End If
    End Sub


End Class 'Integrations
