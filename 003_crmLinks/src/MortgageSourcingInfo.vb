' Builds a mortgage sourcing snapshot from a CRM client and can save it to or load it from an XML
' file. The client constructor fills fields in a fixed order: fact-find mortgage row, fact-find
' property row, company-specific repayment rules, the derived shared-ownership value, then the
' client reference. Each later step overwrites what an earlier one set. The product constructor
' runs the same steps and then overlays the stored mortgage details and the product row. Copy is
' the single path through which both XML loading and copy construction move data into an instance.
Imports System.IO
Imports System.Xml.Serialization
Imports crmDBA.MortgageTypes
Imports crmDBA
Imports GalnoRix.Intergration

<Serializable()> _
Public Class MortgageSourcingInfo
    Implements ICloneable

#Region "Constructor"
    Public Sub New()
    End Sub

    Public Sub New(ByVal Clientdata As crmDBA.Client)
        ' Order matters here: GetCompanySpecificData may replace the repayment method chosen from
        ' the fact-find attitudes, and calculateDerivedData needs Valuation (from the mortgage
        ' row) and the shared-ownership figures (from the property row) already filled.
        FillFromffMortgageDetail(Clientdata.MortgageFactFindRow)
        FillFromFFProperty(Clientdata.PropertyFactFindRow)
        GetCompanySpecificData(Clientdata)
        calculateDerivedData()
        GetClientData(Clientdata)
    End Sub
    Public Sub New(ByVal Clientdata As crmDBA.Client, ByRef ProductDetails As ClientDataSet.ClientProductsRow)
        ' Real life sourcing is always based on a certain mortgage application product running.
        ' As a result of this the sourcing info must mirror both the session (client ) data and the client product data.
        ' To make sure we have a valid constructor, create a new Clientdata constructor first, and then apply additional product data from the ClientDataSet.ClientProductsRow.

        Me.New(Clientdata) 'ffmortgagedetail,ffproperty

        ' Add product specific data.
        FillFromMortgageDetail(Clientdata.DB.MortgageDetails.FindByClientRefID(Clientdata.ClientRef, ProductDetails.ID))
        ' FillFromMortgageDetail has just overwritten the addresses, amounts, repayment method and
        ' property type. The product row then sets Type, Basis and ProductId, and the derived
        ' value is recalculated because Valuation may have changed. FindByClientRefID returns
        ' Nothing when no row matches, and the With block then throws on first access.
        FillFromClientProduct(ProductDetails)
        calculateDerivedData()
        GetClientData(Clientdata)
    End Sub
    ''' <summary>
    ''' Only derived types or this class can construct from a file path; the instance ends up
    ''' holding whatever Copy takes from the deserialized object.
    ''' </summary>
    Protected Sub New(ByVal File As String)
        LoadFromXmlFile(File)
    End Sub
    Protected Sub New(ByVal ObjectToCopy As MortgageSourcingInfo)
        Copy(ObjectToCopy)
    End Sub
    ''' <summary>
    ''' An object cannot replace itself with a deserialized one, so the file is read into a separate
    ''' instance and its values are pulled in through Copy. Any property Copy does not list (Tenure,
    ''' LoanPurpose, PurchasePrice, Shared_Ownership, isBuyToLet and others) keeps this instance's
    ''' current value rather than the file's value.
    ''' </summary>
    Protected Sub LoadFromXmlFile(ByVal file As String)
        ' Construct an instance of the XmlSerializer with the type
        ' of object that is being deserialized.
        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(MortgageSourcingInfo))
        Dim Loaded As MortgageSourcingInfo
        ' To read the file, create a StreamReader.
        Using myReader As StreamReader = New StreamReader(file)
            ' Call the Deserialize method and cast to the object type.
            Loaded = CType(mySerializer.Deserialize(myReader), MortgageSourcingInfo)
        End Using
        Copy(Loaded)
    End Sub
    ''' <summary>
    ''' Carries only the listed properties; Applicant, Solicitor, EstateAgent, LoanPurpose, Tenure,
    ''' isBuyToLet, PurchasePrice, Portable, ProductId, Shared_Ownership, HasHigherLendingCharge and
    ''' BuyToLetMonthlyRental stay as they were on the target. The strings passed to String.Copy
    ''' must not be Nothing, because String.Copy throws on Nothing. ClientRef is assigned directly,
    ''' so Nothing is allowed there.
    ''' </summary>
    Public Sub Copy(ByVal ObjectToCopy As MortgageSourcingInfo)
        With ObjectToCopy
            Address_Line1 = String.Copy(.Address_Line1)
            Address_Line2 = String.Copy(.Address_Line2)
            Address_Line3 = String.Copy(.Address_Line3)
            Address_Line4 = String.Copy(.Address_Line4)
            Address_PostCode = String.Copy(.Address_PostCode)
            Term = .Term
            Loan_Amount = .Loan_Amount
            Deposit = .Deposit
            Valuation = .Valuation
            YearHouseBuilt = .YearHouseBuilt
            NumberOfBedrooms = .NumberOfBedrooms
            Repayment_Method = .Repayment_Method
            LTV = .LTV
            Deposit = .Deposit
            InterestOnly_Amount = .InterestOnly_Amount
            isSelfCertified = .isSelfCertified
            [Type] = String.Copy(.[Type])
            Status = String.Copy(.Status)
            Basis = String.Copy(.Basis)
            BusinessType = String.Copy(.BusinessType)
            isSelfCertified = .isSelfCertified
            SharedOwnershipPercentage = .SharedOwnershipPercentage
            SharedOwnershipValue = .SharedOwnershipValue
            LeaseYears = .LeaseYears

            ClientRef = .ClientRef
            PropertyType = .PropertyType
        End With
    End Sub
    ''' <summary>
    ''' Strings and converted enums are always overwritten. Each nullable column is copied only when
    ''' present, so a null column leaves the value set by the earlier fact-find fill in place.
    ''' </summary>
    Protected Sub FillFromMortgageDetail(ByVal MortgageDetails As ClientDataSet.MortgageDetailsRow)
        With MortgageDetails
            Address_Line1 = .Address_Line1
            Address_Line2 = .Address_Line2
            Address_Line3 = .Address_Line3
            Address_Line4 = .Address_Line4
            Address_PostCode = .Address_PostCode
            If Not .IsTermNull() Then Term = .Term
            If Not .IsLoan_AmountNull() Then Loan_Amount = .Loan_Amount
            If Not .IsDepositNull() Then Deposit = .Deposit
            If Not .IsValuationNull() Then Valuation = .Valuation
            If Not .IsYearHouseBuiltNull Then YearHouseBuilt = .YearHouseBuilt
            If Not .IsNumberOfBedroomsNull Then NumberOfBedrooms = .NumberOfBedrooms
            Repayment_Method = RepaymentMethodToEnum(.Repayment_Method)
            If Not .IsLTVNull() Then LTV = .LTV
            If Not .IsDepositNull() Then Deposit = .Deposit
            If Not .IsInterestOnly_AmountNull() Then InterestOnly_Amount = .InterestOnly_Amount
            BusinessType = .BusinessType
            ' Unlike the other nullable columns, a null BTL does not keep the earlier value; it
            ' resets isBuyToLet to False.
            If .IsBTLNull Then
                isBuyToLet = False
            Else
                isBuyToLet = .BTL
            End If
            If Not .IsSelfCertNull Then isSelfCertified = .SelfCert
            PropertyType = PropertyTypeToEnum(.Property_Type)
        End With
    End Sub
    Protected Sub FillFromFFProperty(ByVal FFProperty As ClientDataSet.ffPropertyRow)
        With FFProperty
            Address_Line1 = .Address_Line1
            Address_Line2 = .Address_Line2
            Address_Line3 = .Address_Line3
            Address_Line4 = .Address_Line4
            Address_PostCode = .Address_PostCode
            If Not .IsNumberOfBedroomsNull Then NumberOfBedrooms = .NumberOfBedrooms
            If Not .IsYearHouseBuiltNull Then YearHouseBuilt = .YearHouseBuilt
            PropertyType = PropertyTypeToEnum(.Property_Type)
            Tenure = TenureToEnum(.Tenure)
            ' Only a value equal to "Yes" marks shared ownership; any other text, including "No"
            ' or an empty string, gives False.
            Shared_Ownership = ((.Shared_Ownership = "Yes"))
            If Not .IsShared_Ownership_PercentNull Then SharedOwnershipPercentage = .Shared_Ownership_Percent
            If Not .IsLeaseYearsNull Then LeaseYears = .LeaseYears
        End With
    End Sub
    Protected Sub GetClientData(ByVal Clientdata As crmDBA.Client)
        ClientRef = Clientdata.ClientRef
    End Sub
    Protected Sub FillFromClientProduct(ByVal ClientProduct As ClientDataSet.ClientProductsRow)
        With ClientProduct
            [Type] = .Type
            Status = "Proposed"
            Basis = .Basis
            ProductId = .ID
        End With
    End Sub
    ''' <summary>
    ''' Purchase-type loan purposes map to "Purchase" and remortgage-type ones to "Remortgage",
    ''' matched without regard to case. For example, "Buy To Let" becomes "Purchase". Any other
    ''' purpose is returned unchanged, in its original casing.
    ''' </summary>
    Private Function getProductBasisFromFactFindLoanPurpose(ByVal FactFindBasis As String) As String
        Dim Basis As String
        Select Case FactFindBasis.ToLower
            Case "house move", "first time buyer", "buy to let", "buy to let remortgage", "buy to let purchase", "right to buy", "2nd property"
                Basis = "Purchase"
            Case "remortgage", "consolidation"
                Basis = "Remortgage"
            Case Else
                Basis = FactFindBasis
        End Select
        Return Basis
    End Function
    ''' <summary>
    ''' Both amounts are rounded to Integer by CInt before dividing, and / yields a floating result
    ''' that is scaled to a percentage. For example, a loan of 150000 on a price of 200000 gives
    ''' 150000 / 200000 * 100 = 75. Amounts outside the Integer range make CInt throw; the error is
    ''' shown in a message box and the function returns its default of 0.
    ''' </summary>
    Private Function CalculateLtvFromFactFind(ByVal Purchase_Price As Decimal, ByVal Loan_Amount As Decimal) As Decimal
        Try
            CalculateLtvFromFactFind = CInt(Loan_Amount) / CInt(Purchase_Price) * 100
        Catch Err As Exception
            crmDBA.DataAccess.MsgBox(Err.ToString, MsgBoxStyle.Information, "The Key")
        End Try
    End Function
    Protected Sub FillFromffMortgageDetail(ByVal ffMortgageDetails As ClientDataSet.ffMortgageRow)
        With ffMortgageDetails
            [Type] = "Mortgage"
            Status = "Proposed"
            Basis = getProductBasisFromFactFindLoanPurpose(.Loan_Purpose)
            If Not .IsPurchase_PriceNull() Then PurchasePrice = .Purchase_Price
            ' Interest only is chosen only when both attitude scores are present and the
            ' interest-only score is strictly higher; a tie or a missing score gives Repayment.
            If Not .IsAttitude_InterestOnlyNull AndAlso Not .IsAttitude_RepaymentNull AndAlso .Attitude_InterestOnly > .Attitude_Repayment Then
                Repayment_Method = RepaymentMethods.Interest_only
            Else
                Repayment_Method = RepaymentMethods.Repayment
            End If
            If Not .IsTermNull() Then Term = .Term
            If Not .IsLoan_AmountNull() Then Loan_Amount = .Loan_Amount
            If Not .IsDepositNull() Then Deposit = .Deposit
            ' Valuation defaults to the purchase price whenever both price and loan are present.
            ' LTV is computed only when both are positive, which keeps the divisor above zero.
            If Not .IsPurchase_PriceNull() And Not .IsLoan_AmountNull() Then
                Valuation = .Purchase_Price
                If Not .IsLoan_AmountNull() AndAlso .Purchase_Price > 0 AndAlso .Loan_Amount > 0 Then
                    LTV = CalculateLtvFromFactFind(.Purchase_Price, .Loan_Amount)
                End If
            End If
            If Not .IsLoan_PurposeNull() Then
                LoanPurpose = LoanPurposeToEnum(.Loan_Purpose)
            End If
            If Not .IsDepositNull() Then Deposit = New Decimal(.Deposit)
            If Not .IsInterestOnly_AmountNull() Then InterestOnly_Amount = New Decimal(.InterestOnly_Amount)
            ' String.Contains is case-sensitive, so "Buy To Let Remortgage" sets True while "buy
            ' to let" sets False. A value without the phrase resets isBuyToLet to False.
            isBuyToLet = .Loan_Purpose.Contains("Buy To Let")
            ' Only "no", in any casing, clears the flag; any other non-null text, such as "yes" or
            ' "maybe", sets it to True.
            If Not .IsPref_No_HLCNull Then HasHigherLendingCharge = IIf(.Pref_No_HLC.ToLower.Equals("no"), False, True)
            If Not .IsBTL_ExpectedRentalIncomeNull Then BuyToLetMonthlyRental = .BTL_ExpectedRentalIncome

        End With
    End Sub

    ''' <summary>
    ''' Maps only the address, construction year, bedroom count and property type; the property type
    ''' is turned back into text with PropertyTypeToString.
    ''' </summary>
    Public Function ToPropertyDetails() As PropertyDetails
        Dim PropertyDetails As New PropertyDetails

        With PropertyDetails
            .Addr1 = Address_Line1
            .Addr2 = Address_Line2
            .Addr3 = Address_Line3
            .Addr4 = Address_Line4
            .AddrPC = Address_PostCode
            .ConstructionYear = YearHouseBuilt
            .NumberBedrooms = NumberOfBedrooms
            .PropertyType = PropertyTypeToString(PropertyType)
        End With

        Return PropertyDetails
    End Function

#End Region
#Region "Private Company Specific handling"
    ''' <summary>
    ''' For the Alranix_Ltd version, an unrecognised risk type leaves the repayment method chosen
    ''' earlier from the fact-find attitudes. Other versions always overwrite it.
    ''' </summary>
    Private Sub GetCompanySpecificData(ByVal Clientdata As crmDBA.Client)
        Dim CDVersion As crmDBA.SystemInfo.UserSettings.eCDversion
        CDVersion = Clientdata.SystemData.UserSettings.GetCDversion()
        Select Case CDVersion
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd
                Select Case Clientdata.GetSalesRelatedValue("Pref_RiskType") 'MortgageDetails.RiskType
                    Case "RiskGuaranteed"
                        Repayment_Method = RepaymentMethods.Repayment
                    Case "RiskPart"
                        Repayment_Method = RepaymentMethods.Part_and_Part
                    Case "RiskAll"
                        Repayment_Method = RepaymentMethods.Interest_only
                End Select
            Case Else
                Select Case Clientdata.GetSalesRelatedValue("Pref_RiskType") 'MortgageDetails.RiskType
                    Case "Repayment"
                        Repayment_Method = RepaymentMethods.Repayment
                    Case "Part and Part"
                        Repayment_Method = RepaymentMethods.Part_and_Part
                    Case "Interest only"
                        Repayment_Method = RepaymentMethods.Interest_only
                    Case "Interest only + Investment"
                        Repayment_Method = RepaymentMethods.Interest_only_plus_Investment
                    ' In this branch an unmatched risk type resets the method to NotKnown.
                    Case Else
                        Repayment_Method = RepaymentMethods.NotKnown
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Worked example: a valuation of 200000 at 25 percent gives 200000 / 100 * 25 = 50000. CInt
    ''' rounds fractional results to the nearest whole number, with halves going to the even number.
    ''' When shared ownership is off or Valuation is zero, SharedOwnershipValue keeps whatever value
    ''' it already had.
    ''' </summary>
    Private Sub calculateDerivedData()
        ' Calculate Shared Ownership
        If Me.Shared_Ownership Then
            If Not Me.Valuation.Equals(Decimal.Zero) Then
                Me.SharedOwnershipValue = CInt(Me.Valuation / 100 * Me.SharedOwnershipPercentage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Private with Implements, so Clone is reachable only through an ICloneable reference.
    ''' MemberwiseClone is shallow: value fields are duplicated, while reference fields such as
    ''' strings point to the same objects as the original's.
    ''' </summary>
    Private Function [Clone]() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    ''' <summary>
    ''' StreamWriter creates the file or overwrites an existing one. XmlSerializer writes the public
    ''' read/write properties, which LoadFromXmlFile later reads back through Copy.
    ''' </summary>
    Protected Sub ToXml(ByVal Filename As String)
        ' Construct an instance of the XmlSerializer with the type
        ' of object that is being serialized.
        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(MortgageSourcingInfo))
        ' To write to a file, create a StreamWriter object.
        Using myWriter As StreamWriter = New StreamWriter(Filename)
            mySerializer.Serialize(myWriter, Me)
        End Using
    End Sub
#End Region

#Region "Property Handling"
    ''' <summary>
    ''' _ClientRef, _portable and _productId start as Nothing, while the other string fields start
    ''' as String.Empty. This matters because Copy passes most strings to String.Copy and assigns
    ''' ClientRef directly.
    ''' </summary>
    Private _ClientRef As String
    Private _Applicant As SourcingApplicantOption


    Private _basis As String = String.Empty

    Private _status As String = String.Empty
    Private _type As String = String.Empty
    Private _PropertyType As MortgageTypes.PropertyTypes


    Private _Solicitor As String = String.Empty
    Private _EstateAgent As String = String.Empty

    'Product related components
    Private _InterestOnlyAmount As Decimal
    Private _repaymentMethod As MortgageTypes.RepaymentMethods
    Private _LoanPurpose As MortgageTypes.LoanPurpose
    Private _Valuation As Decimal
    Private _LoanAmount As Decimal
    ''' <summary>
    ''' Held as a percentage on a 0 to 100 scale when produced by CalculateLtvFromFactFind, e.g. 75
    ''' for a 75 percent loan.
    ''' </summary>
    Private _ltv As Decimal
    Private _Term As Integer
    Private _Deposit As Decimal
    Private _addressLine1 As String = String.Empty
    Private _addressLine2 As String = String.Empty
    Private _addressLine3 As String = String.Empty
    Private _addressLine4 As String = String.Empty
    Private _PostCode As String = String.Empty
    Private _YearHouseBuilt As Integer
    Private _NumberOfBebrooms As Integer
    Private _Tenure As GalnoRix.Intergration.eTenure
    Private _BusinessType As String = String.Empty
    Private _isBuyToLet As Boolean
    Private _purchasePrice As Decimal
    Private _portable As String
    Private _productId As String
    Private _isSharedOwnerShip As Boolean
    Private _isSelfCertified As Boolean
    ''' <summary>
    ''' A whole-number percentage; calculateDerivedData divides the valuation by 100 and multiplies
    ''' by this value.
    ''' </summary>
    Private _sharedOwnershipPercentage As Integer
    Private _SharedOwnershipValue As Integer
    Private _LeaseRemainingYears As Integer
    Private _HasHigherLendingCharge As Boolean
    Private _BuyToLetMonthlyRental As Integer


#Region "Public Property Interface"
    Public Property ClientRef() As String
        Get
            Return _ClientRef
        End Get

        Set(ByVal Value As String)
            _ClientRef = Value
        End Set
    End Property

    Public Property Applicant() As SourcingApplicantOption
        Get
            Return _Applicant
        End Get

        Set(ByVal Value As SourcingApplicantOption)
            _Applicant = Value
        End Set
    End Property

    Public Property Basis() As String
        Get
            Return _basis
        End Get

        Set(ByVal Value As String)
            _basis = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _status
        End Get

        Set(ByVal Value As String)
            _status = Value
        End Set
    End Property

    Public Property [Type]() As String
        Get
            Return _type
        End Get

        Set(ByVal Value As String)
            _type = Value
        End Set
    End Property

    Public Property PropertyType() As PropertyTypes
        Get
            Return _PropertyType
        End Get

        Set(ByVal Value As PropertyTypes)
            _PropertyType = Value
        End Set
    End Property

    Public Property Solicitor() As String
        Get
            Return _Solicitor
        End Get

        Set(ByVal Value As String)
            _Solicitor = Value
        End Set
    End Property

    Public Property EstateAgent() As String
        Get
            Return _EstateAgent
        End Get

        Set(ByVal Value As String)
            _EstateAgent = Value
        End Set
    End Property

    'Product related components
    Public Property InterestOnly_Amount() As Decimal
        Get
            Return _InterestOnlyAmount
        End Get

        Set(ByVal Value As Decimal)
            _InterestOnlyAmount = Value
        End Set
    End Property
    Public Property Repayment_Method() As MortgageTypes.RepaymentMethods
        Get
            Return _repaymentMethod
        End Get

        Set(ByVal Value As RepaymentMethods)
            _repaymentMethod = Value
        End Set
    End Property

    Public Property LoanPurpose() As MortgageTypes.LoanPurpose
        Get
            Return _LoanPurpose
        End Get

        Set(ByVal Value As LoanPurpose)
            _LoanPurpose = Value
        End Set
    End Property

    ''' <summary>
    ''' Set from the fact-find purchase price and possibly overwritten by the stored mortgage
    ''' details; calculateDerivedData derives SharedOwnershipValue from it.
    ''' </summary>
    Public Property Valuation() As Decimal
        Get
            Return _Valuation
        End Get

        Set(ByVal Value As Decimal)
            _Valuation = Value
        End Set
    End Property

    Public Property Loan_Amount() As Decimal
        Get
            Return _LoanAmount
        End Get

        Set(ByVal Value As Decimal)
            _LoanAmount = Value
        End Set
    End Property

    Public Property LTV() As Decimal
        Get
            Return _ltv
        End Get

        Set(ByVal Value As Decimal)
            _ltv = Value
        End Set
    End Property

    Public Property Term() As Integer
        Get
            Return _Term
        End Get

        Set(ByVal Value As Integer)
            _Term = Value
        End Set
    End Property

    Public Property Deposit() As Decimal
        Get
            Return _Deposit
        End Get

        Set(ByVal Value As Decimal)
            _Deposit = Value
        End Set
    End Property

    Public Property Address_Line1() As String
        Get
            Return _addressLine1
        End Get

        Set(ByVal Value As String)
            _addressLine1 = Value
        End Set
    End Property

    Public Property Address_Line2() As String
        Get
            Return _addressLine2
        End Get

        Set(ByVal Value As String)
            _addressLine2 = Value
        End Set
    End Property

    Public Property Address_Line3() As String
        Get
            Return _addressLine3
        End Get

        Set(ByVal Value As String)
            _addressLine3 = Value
        End Set
    End Property

    Public Property Address_Line4() As String
        Get
            Return _addressLine4
        End Get

        Set(ByVal Value As String)
            _addressLine4 = Value
        End Set
    End Property

    Public Property Address_PostCode() As String
        Get
            Return _PostCode
        End Get

        Set(ByVal Value As String)
            _PostCode = Value
        End Set
    End Property

    Public Property YearHouseBuilt() As Integer
        Get
            Return _YearHouseBuilt
        End Get

        Set(ByVal Value As Integer)
            _YearHouseBuilt = Value
        End Set
    End Property

    Public Property NumberOfBedrooms() As Integer
        Get
            Return _NumberOfBebrooms
        End Get

        Set(ByVal Value As Integer)
            _NumberOfBebrooms = Value
        End Set
    End Property

    Public Property Tenure() As GalnoRix.Intergration.eTenure
        Get
            Return _Tenure
        End Get

        Set(ByVal Value As GalnoRix.Intergration.eTenure)
            _Tenure = Value
        End Set
    End Property

    Public Property BusinessType() As String
        Get
            Return _BusinessType
        End Get

        Set(ByVal Value As String)
            _BusinessType = Value
        End Set
    End Property

    Public Property isBuyToLet() As Boolean
        Get
            Return _isBuyToLet
        End Get

        Set(ByVal Value As Boolean)
            _isBuyToLet = Value
        End Set
    End Property

    Public Property PurchasePrice() As Decimal
        Get
            Return _purchasePrice
        End Get
        Set(ByVal value As Decimal)
            _purchasePrice = value
        End Set
    End Property

    Public Property Portable() As String
        Get
            Return _portable
        End Get

        Set(ByVal value As String)
            _portable = value
        End Set
    End Property

    ''' <summary>
    ''' Filled only by the product constructor, from the product row's ID; the plain client
    ''' constructor leaves it Nothing.
    ''' </summary>
    Public Property ProductId() As String
        Get
            Return _productId
        End Get
        Set(ByVal value As String)
            _productId = value
        End Set
    End Property

    ''' <summary>
    ''' When True and Valuation is non-zero, calculateDerivedData recomputes SharedOwnershipValue;
    ''' Copy does not carry this flag.
    ''' </summary>
    Public Property Shared_Ownership() As Boolean
        Get
            Return _isSharedOwnerShip
        End Get

        Set(ByVal Value As Boolean)
            _isSharedOwnerShip = Value
        End Set
    End Property

    Public Property isSelfCertified() As Boolean
        Get
            Return _isSelfCertified
        End Get

        Set(ByVal Value As Boolean)
            _isSelfCertified = Value
        End Set
    End Property

    Public Property SharedOwnershipPercentage() As Integer
        Get
            Return _sharedOwnershipPercentage
        End Get

        Set(ByVal Value As Integer)
            _sharedOwnershipPercentage = Value
        End Set
    End Property

    ''' <summary>
    ''' Derived by calculateDerivedData as a whole-number share of Valuation, but also settable
    ''' directly and copied by Copy.
    ''' </summary>
    Public Property SharedOwnershipValue() As Integer
        Get
            Return _SharedOwnershipValue
        End Get

        Set(ByVal Value As Integer)
            _SharedOwnershipValue = Value
        End Set
    End Property

    Public Property LeaseYears() As Integer
        Get
            Return _LeaseRemainingYears
        End Get
        Set(ByVal Value As Integer)
            _LeaseRemainingYears = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only when the fact-find preference column is present; otherwise it stays False or keeps
    ''' its prior value.
    ''' </summary>
    Public Property HasHigherLendingCharge() As Boolean
        Get
            Return _HasHigherLendingCharge
        End Get
        Set(ByVal value As Boolean)
            _HasHigherLendingCharge = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the fact-find expected rental income when present; Copy does not carry it.
    ''' </summary>
    Public Property BuyToLetMonthlyRental() As Integer
        Get
            Return _BuyToLetMonthlyRental
        End Get
        Set(ByVal value As Integer)
            _BuyToLetMonthlyRental = value
        End Set
    End Property

#End Region
#End Region
End Class
