' Builds insurance quote requests from a client's fact-find sales values and passes each to
' GlobalApp.ExecuteIntegration. Each public entry point first picks a holder, either from a stored
' cover-for value or from the client's joint flag. It then gets a base ClientInformation through
' GetClientInfo, fills its InsuranceRequest or Mortgage from keyed sales values, and executes it.
' Home and Contents share BuildingAndContents for the base request and differ only in the amount
' they place in HousePrice. IsIntegrationControlVisible decides whether an integration can be
' offered for a client and user.
Imports crmDBA
Public Class FactFindStandardIntegrationController
    Private Shared Function GetClientInfo(ByVal holder As GalnoRix.Intergration.eClientInfoHolderInfo, ByVal MyClientData As crmDBA.Client) As GalnoRix.Intergration.ClientInformation
        Dim ClientInfo As New GalnoRix.Intergration.ClientInformation
        ' The object created on the previous line is replaced by whatever crmLinks builds for this
        ' client and holder, so all later settings apply to that returned object.
        ClientInfo = crmLinks.Integrations.CreateClients(MyClientData, holder)
        With ClientInfo
            ' The reference is "FF" followed by the object's hash code, so it varies per request
            ' instance rather than being derived from client data.
            .ClientRef = "FF" & ClientInfo.GetHashCode.ToString
            .mode = GalnoRix.Intergration.Mode.[New]
        End With

        Return ClientInfo
    End Function

    ''' <summary>
    ''' Delegates directly to crmLinks, giving friend-level callers the same address data that
    ''' BuildingAndContents puts into Mortgage.PropertyAddress.
    ''' </summary>
    Friend Shared Function GetAddressData(ByVal MyClientData As crmDBA.Client) As GalnoRix.Intergration.MortgageAddress
        Return (crmLinks.Integrations.GetAddressData(MyClientData))
    End Function


    ''' <summary>
    ''' Get the holder enumeration from value expected from a combo box control 
    ''' </summary>
    Private Shared Function getHolder(ByVal value As String) As GalnoRix.Intergration.eClientInfoHolderInfo
        ' The checks run in order, so a value containing both digits, such as "12", resolves to
        ' app1. Only a value with neither digit reaches the case-insensitive "joint" test.
        If value.Contains("1") Then Return GalnoRix.Intergration.eClientInfoHolderInfo.app1
        If value.Contains("2") Then Return GalnoRix.Intergration.eClientInfoHolderInfo.app2
        If value.ToLower.Contains("joint") Then Return GalnoRix.Intergration.eClientInfoHolderInfo.jointly
        ' On any other value the user sees a message and none is returned, which makes the calling
        ' entry point return without running an integration.
        crmDBA.DataAccess.MsgBox("Unexpected value. The integrations are not currently set up to receive the value " & _
                                         value & ".", MsgBoxStyle.Information, "The Key")

        Return GalnoRix.Intergration.eClientInfoHolderInfo.none
    End Function

    ''' <summary>
    ''' Get the default holder
    ''' </summary>
    Private Shared Function getHolder(ByVal MyClientData As crmDBA.Client) As GalnoRix.Intergration.eClientInfoHolderInfo
        ' Used where there is no cover-for value to read, so the holder follows the client's joint
        ' flag: jointly for joint cases, otherwise app1.
        If MyClientData.isJoint Then Return GalnoRix.Intergration.eClientInfoHolderInfo.jointly
        Return GalnoRix.Intergration.eClientInfoHolderInfo.app1
    End Function

    Public Shared Sub LifeInsurance(ByVal MyClientData As crmDBA.Client)
        ' The holder comes from the "LifeCoverFor" sales value, for example "Joint" gives jointly.
        ' An unrecognised value stops the request here.
        Dim Holder As GalnoRix.Intergration.eClientInfoHolderInfo = getHolder(MyClientData.GetSalesRelatedValue("LifeCoverFor"))

        If Holder = GalnoRix.Intergration.eClientInfoHolderInfo.none Then Return
        Dim ClientInfo As GalnoRix.Intergration.ClientInformation = GetClientInfo(Holder, MyClientData)
        With ClientInfo
            'UPDATE:2099
            .InsuranceRequest = New GalnoRix.Intergration.InsuranceRequest()
            .IntegrationType = GalnoRix.Intergration.eIntegrationType.lifeInsurance
            .InsuranceRequest.Holder = Holder
            ' Combined critical illness cover is taken from the CI cover amount. Otherwise the CI
            ' flag and sum assured are cleared to False and 0, so nothing left over from
            ' CreateClients is sent.
            If MyClientData.GetSalesRelatedBoolean("CombineCI") = True Then
                .InsuranceRequest.isCriticalIllness = True
                .InsuranceRequest.CISumassured = MyClientData.GetSalesRelatedDecimal("CITermCover")
            Else
                .InsuranceRequest.isCriticalIllness = False
                .InsuranceRequest.CISumassured = 0D
            End If
            .InsuranceRequest.BenefitBasis = crmLinks.Integrations.StringToEnumBenefitBasis(MyClientData.GetSalesRelatedValue("LifeBasis"))
            .InsuranceRequest.BenefitRate = crmLinks.Integrations.StringToEnumBenefitRate(MyClientData.GetSalesRelatedValue("LifeIncrease"))
            .InsuranceRequest.IsGuaranteed = MyClientData.GetSalesRelatedBoolean("LifeGura")
            .InsuranceRequest.Term = MyClientData.GetSalesRelatedInteger("LifeTerm")
            .InsuranceRequest.HasWaiver = MyClientData.GetSalesRelatedBoolean("LifeWaiver")
            .InsuranceRequest.IncludeTerminalIllness = MyClientData.GetSalesRelatedBoolean("LifeTerminalIllness")
            ' The life cover amount goes in BenefitAmount, whereas the critical illness request
            ' below uses CISumassured.
            .InsuranceRequest.BenefitAmount = MyClientData.GetSalesRelatedDecimal("LifeTermCover")
        End With
        GlobalApp.ExecuteIntegration(MyClientData, ClientInfo, GalnoRix.Intergration.eIntegrationType.lifeInsurance)
    End Sub

    Public Shared Sub CriticalIllness(ByVal MyClientData As crmDBA.Client)

        Dim Holder As GalnoRix.Intergration.eClientInfoHolderInfo = getHolder(MyClientData.GetSalesRelatedValue("CICoverFor"))
        If Holder = GalnoRix.Intergration.eClientInfoHolderInfo.none Then Return
        Dim ClientInfo As GalnoRix.Intergration.ClientInformation = GetClientInfo(Holder, MyClientData)

        With ClientInfo
            'UPDATE:2099
            .InsuranceRequest = New GalnoRix.Intergration.InsuranceRequest()
            .IntegrationType = GalnoRix.Intergration.eIntegrationType.criticalIllness
            .InsuranceRequest.Holder = Holder
            ' For standalone critical illness the cover amount is carried only in CISumassured,
            ' and BenefitAmount and PremiumAmount are set to zero.
            .InsuranceRequest.isCriticalIllness = True

            .InsuranceRequest.IsGuaranteed = MyClientData.GetSalesRelatedBoolean("CIGura")
            .InsuranceRequest.BenefitBasis = crmLinks.Integrations.StringToEnumBenefitBasis(MyClientData.GetSalesRelatedValue("CIBasis"))
            .InsuranceRequest.BenefitRate = crmLinks.Integrations.StringToEnumBenefitRate(MyClientData.GetSalesRelatedValue("CIIncrease"))
            .InsuranceRequest.Term = MyClientData.GetSalesRelatedInteger("CITerm")
            .InsuranceRequest.HasWaiver = MyClientData.GetSalesRelatedBoolean("CIWaiver")
            .InsuranceRequest.IncludeTerminalIllness = MyClientData.GetSalesRelatedBoolean("CITerminalIllness")
            .InsuranceRequest.CISumassured = MyClientData.GetSalesRelatedDecimal("CITermCover")
            .InsuranceRequest.BenefitAmount = 0D
            .InsuranceRequest.PremiumAmount = 0D
        End With

        GlobalApp.ExecuteIntegration(MyClientData, ClientInfo, GalnoRix.Intergration.eIntegrationType.criticalIllness)
    End Sub

    Public Shared Sub IncomeProtection(ByVal MyClientData As crmDBA.Client)

        Dim ClientInfo As New GalnoRix.Intergration.ClientInformation
        ' Income protection has no cover-for value of its own, so the holder comes from the joint
        ' flag instead of a stored sales value.
        Dim Holder As GalnoRix.Intergration.eClientInfoHolderInfo = getHolder(MyClientData)
        If Holder = GalnoRix.Intergration.eClientInfoHolderInfo.none Then Return

        ClientInfo = GetClientInfo(Holder, MyClientData)
        With ClientInfo
            'UPDATED:2099
            .InsuranceRequest = New GalnoRix.Intergration.InsuranceRequest()
            .IntegrationType = GalnoRix.Intergration.eIntegrationType.incomeProtection
            .InsuranceRequest.Holder = Holder
            .InsuranceRequest.isCriticalIllness = False
            .InsuranceRequest.BenefitBasis = crmLinks.Integrations.StringToEnumBenefitBasis(MyClientData.GetSalesRelatedValue("PHIBasis"))
            .InsuranceRequest.BenefitRate = crmLinks.Integrations.StringToEnumBenefitRate(MyClientData.GetSalesRelatedValue("PHIIncrease"))
            .InsuranceRequest.BenefitAmount = MyClientData.GetSalesRelatedDecimal("PHIcover")
            .InsuranceRequest.IsGuaranteed = MyClientData.GetSalesRelatedBoolean("PHIGura")
            .InsuranceRequest.HasWaiver = MyClientData.GetSalesRelatedBoolean("PHIWaiver")
            ' Terminal illness is read from the critical illness key, not a PHI-prefixed one. No
            ' Term is set here, so it keeps whatever CreateClients supplied.
            .InsuranceRequest.IncludeTerminalIllness = MyClientData.GetSalesRelatedBoolean("CITerminalIllness")
        End With

        GlobalApp.ExecuteIntegration(MyClientData, ClientInfo, GalnoRix.Intergration.eIntegrationType.incomeProtection)

    End Sub

    Private Shared Function BuildingAndContents(ByVal MyClientData As crmDBA.Client) As GalnoRix.Intergration.ClientInformation

        Dim ClientInfo As GalnoRix.Intergration.ClientInformation = New GalnoRix.Intergration.ClientInformation

        If MyClientData.isJoint Then
            ClientInfo = GetClientInfo(GalnoRix.Intergration.eClientInfoHolderInfo.jointly, MyClientData)
            ' Sets Holder on the InsuranceRequest that came back from CreateClients. No new
            ' request is created in this method.
            ClientInfo.InsuranceRequest.Holder = GalnoRix.Intergration.eClientInfoHolderInfo.jointly
        Else
            ClientInfo = GetClientInfo(GalnoRix.Intergration.eClientInfoHolderInfo.app1, MyClientData)
            ClientInfo.InsuranceRequest.Holder = GalnoRix.Intergration.eClientInfoHolderInfo.app1
        End If
        ClientInfo.IntegrationType = GalnoRix.Intergration.eIntegrationType.homeInsurance

        With ClientInfo.InsuranceRequest
            'UPDATED:2099
            .BenefitAmount = 0D
            .MonthlyPayment = 0D
            .PremiumAmount = 0D
            .BenefitBasis = GalnoRix.Intergration.eBenefitBasis.none
            .BenefitRate = GalnoRix.Intergration.eBenefitRate.none
            .Term = 0
            .ToAge = 0
        End With


        With ClientInfo.Mortgage
            Dim price As Decimal = 0D
            ' TryParse leaves price at 0 when the text is not a number. For example, "250000"
            ' gives a HousePrice of 250000, while an empty or non-numeric value falls through to
            ' the purchase price.
            Decimal.TryParse(MyClientData.GetSalesRelatedValue("BldRebuildCost"), price)
            If price > 0 Then
                .HousePrice = price
            ElseIf Not MyClientData.MortgageFactFindRow.IsPurchase_PriceNull Then
                .HousePrice = MyClientData.MortgageFactFindRow.Purchase_Price
            End If
            ' The property address comes from the same crmLinks lookup that GetAddressData
            ' exposes.
            .PropertyAddress = crmLinks.Integrations.GetAddressData(MyClientData)
        End With

        Return ClientInfo

    End Function

    Public Shared Sub Home(ByVal MyClientData As crmDBA.Client)
        'UPDATED:2099 
        Dim ClientInfo As GalnoRix.Intergration.ClientInformation = BuildingAndContents(MyClientData)

        ' Applies the rebuild cost, or else the purchase price, to HousePrice after
        ' BuildingAndContents returns, using the same rule as that method.
        With ClientInfo.Mortgage
            Dim price As Decimal = 0D
            Decimal.TryParse(MyClientData.GetSalesRelatedValue("BldRebuildCost"), price)
            If price > 0 Then
                .HousePrice = price
            ElseIf Not MyClientData.MortgageFactFindRow.IsPurchase_PriceNull Then
                .HousePrice = MyClientData.MortgageFactFindRow.Purchase_Price
            End If
        End With

        ' Buildings and contents both run as the homeInsurance integration type. They differ only
        ' in the HousePrice value.
        GlobalApp.ExecuteIntegration(MyClientData, ClientInfo, GalnoRix.Intergration.eIntegrationType.homeInsurance)
    End Sub

    Public Shared Sub Contents(ByVal MyClientData As crmDBA.Client)
        Dim ClientInfo As GalnoRix.Intergration.ClientInformation = BuildingAndContents(MyClientData)

        With ClientInfo.Mortgage
            Dim price As Decimal = 0D
            ' For contents, HousePrice carries the contents cover required instead of a property
            ' value. For example, "30000" sends 30000, and a missing or zero value falls back to
            ' the purchase price.
            Decimal.TryParse(MyClientData.GetSalesRelatedValue("ContCoverRequired"), price)
            If price > 0 Then
                .HousePrice = price
            ElseIf Not MyClientData.MortgageFactFindRow.IsPurchase_PriceNull Then
                .HousePrice = MyClientData.MortgageFactFindRow.Purchase_Price
            End If
        End With

        GlobalApp.ExecuteIntegration(MyClientData, ClientInfo, GalnoRix.Intergration.eIntegrationType.homeInsurance)

    End Sub

    Public Shared Function IsIntegrationControlVisible(ByVal IntegrationType As GalnoRix.Intergration.eIntegrationType, ByVal MyClientData As Client) As Boolean
        ' A truthy ClientMode hides every integration, whatever the type or the user's access.
        If MyClientData.ClientMode Then Return False
        ' Otherwise visibility depends on whether crmLinks reports integrations of this type for
        ' the current user.
        Return crmLinks.Integrations.HasIntegrations(IntegrationType, GlobalApp.User)
    End Function

End Class
