' Builds an INSERT statement for one client product by filling a SQL template kept in the project
' resources. The constructor resolves the product row, its optional MortgageDetails row and the
' introducer contact from the ClientDataSet. CreateMappingDictionary then turns the first Client
' row, those rows, UserData lookups and corporate provider data into one SQL literal per
' FieldOrdinals member, calling the Get* helpers for derived values. GetInsertSQL swaps each "{n}"
' marker in the template for its literal, and ToString returns the same text. A case counts as a
' mortgage only when a MortgageDetails row exists, whatever the product type says.
Namespace TelbeRel
    Public Class SubmissionSQLMaker
        ''' <summary>
        ''' Each member's integer value is its marker number in the template: UID is {0},
        ''' IllustrationID {1}, Status {3}, through SesameExtranetID {64}. Reordering or inserting
        ''' members renumbers every later marker, so the template has to change with them.
        ''' </summary>
        Private Enum FieldOrdinals
            UID
            IllustrationID
            PolicyNumber
            Status
            StatusDate
            ChangeDate
            Surname1
            Forename1
            Title1
            DOB1
            Road1
            District1
            Town1
            County1
            Postcode1
            Surname2
            Forename2
            Title2
            DOB2
            Road2
            District2
            Town2
            County2
            Postcode2
            Tel1
            Tel2
            Tel3
            BranchRef
            StaffCase
            eMail1
            eMail2
            PurchaseType
            ClientID
            Premium
            Commission
            PurchasePrice
            MortgageAmount
            Client1UniqueID
            Client2UniqueID
            SaleID
            InternalIntroID
            InternalIntroName
            ProductDescription
            BranchCode
            BaseBranchCode
            RateType
            RateExpiryDate
            RepaymentMethod
            MortgageTerm
            SalesRef
            ClientFeePresent
            ClientFee
            LoanPurpose
            NegRef
            EstateAgentFlag
            FTBossNo
            Abort
            ConsultantEmail
            SolicitorsID
            CoverType
            CompletionDate
            IOFlag
            SesameProviderCode
            SesameProductCode
            SesameExtranetID
        End Enum

        ''' <summary>
        ''' Member names become the status text that is sent, with underscores turned into spaces,
        ''' so On_Risk is written as On Risk.
        ''' </summary>
        Private Enum Status
            Application
            Completed
            Aborted
            On_Risk
            Submitted
        End Enum

        ''' <summary>
        ''' Whole data set for one client case; the mapping reads its first Client row and the
        ''' ClientProducts, MortgageDetails, Commissions, InsuranceDetails and Contacts tables.
        ''' </summary>
        Private db As ClientDataSet
        Private _clientRef As String
        Private _productId As String
        Private _userdata As UserData
        ''' <summary>
        ''' Nothing when no contact matches product.Introducer; the mapping checks for this before
        ''' reading the introducer's reference or name.
        ''' </summary>
        Private _introducer As ClientDataSet.ContactsRow
        ''' <summary>
        ''' Supplied by the caller and may be Nothing, in which case NegRef is sent as NULL.
        ''' </summary>
        Private _negotiator As ClientDataSet.ContactsRow
        Private product As ClientDataSet.ClientProductsRow
        ''' <summary>
        ''' Nothing when the product has no MortgageDetails row; IsMortgage and most mortgage fields
        ''' depend on this.
        ''' </summary>
        Private mortgageDetails As ClientDataSet.MortgageDetailsRow

        ''' <summary>
        ''' Resolves the product, mortgage details and introducer once, so every getter reads the
        ''' same rows; clientRef and productId together key the product, mortgage and insurance
        ''' tables.
        ''' </summary>
        Public Sub New(ByVal clientData As ClientDataSet, ByVal clientRef As String, ByVal userData As UserData, ByVal productId As String, ByVal negotiator As ClientDataSet.ContactsRow)
            db = clientData
            _clientRef = clientRef
            _userdata = userData
            _productId = productId
            _negotiator = negotiator
            ' The product row must exist: the introducer lookup below reads product.Introducer
            ' straight away, and nearly every getter reads product.
            product = db.ClientProducts.FindByClientRefID(_clientRef, _productId)
            mortgageDetails = db.MortgageDetails.FindByClientRefID(_clientRef, _productId)
            _introducer = clientData.Contacts.FindByContactRef(product.Introducer)
        End Sub

        ''' <summary>
        ''' Rebuilds the SQL on each call, so ChangeDate is taken afresh every time the text is
        ''' requested.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return GetInsertSQL()
        End Function

        ''' <summary>
        ''' The mapping is built first, so an exception from GetStatus surfaces before the template
        ''' is touched.
        ''' </summary>
        Public Function GetInsertSQL() As String
            Dim fieldValues As Dictionary(Of FieldOrdinals, String) = CreateMappingDictionary()
            Dim str As New System.Text.StringBuilder(My.Resources.TelbeRelSubmissionInsertSQL)
            ' Key order does not matter: each marker includes its braces, so replacing {1} leaves
            ' {10} and {11} untouched.
            For Each foradd As FieldOrdinals In fieldValues.Keys
                ' The & operator turns the enum into its numeric value, so FieldOrdinals.Status
                ' replaces every {3} in the template.
                str.Replace("{" & foradd & "}", fieldValues(foradd))
            Next
            Return str.ToString
        End Function

        ''' <summary>
        ''' Maps the product type and status text, both compared case-insensitively, to the status
        ''' that is sent. Mortgage: submitted gives Application and exchanged gives On_Risk;
        ''' Insurance: waiting for start date gives Submitted and in force gives Completed. Any
        ''' other type or status falls through to the exception, which stops the whole SQL build.
        ''' </summary>
        Private Function GetStatus() As Status
            If (String.Compare(product.Type, "Mortgage", True) = 0) Then
                Select Case product.Status.ToLower
                    Case "submitted"
                        Return Status.Application
                    Case "completed"
                        Return Status.Completed
                    Case "not proceeded with"
                        Return Status.Aborted
                    Case "exchanged"
                        Return Status.On_Risk
                End Select
            ElseIf (String.Compare(product.Type, "Insurance", True) = 0) Then
                Select Case product.Status.ToLower
                    Case "waiting for start date"
                        Return Status.Submitted
                    Case "in force"
                        Return Status.Completed
                    Case "not proceeded with"
                        Return Status.Aborted
                End Select
            End If
            Throw New ApplicationException("Please set a valid product status.")
        End Function

        ''' <summary>
        ''' Picks the product date that goes with the chosen status. Returns Nothing, written as
        ''' NULL, when that date column is null, the status has no date for the type, or the type is
        ''' neither Insurance nor Mortgage. A mortgage at On_Risk takes the exchange date from
        ''' MortgageDetails, so a missing details row also yields Nothing.
        ''' </summary>
        Private Function GetStatusDate(ByVal value As Status) As Date?
            If String.Compare(product.Type, "Insurance", True) = 0 Then
                Select Case value
                    Case Status.Completed
                        If Not product.IsEffective_DateNull Then Return product.Effective_Date
                    Case Status.Aborted
                        If Not product.IsNotTakenUpDateNull Then Return product.NotTakenUpDate
                    Case Status.On_Risk

                    Case Status.Submitted
                        If Not product.IsApplication_DateNull Then Return product.Application_Date
                End Select
            End If
            If String.Compare(product.Type, "Mortgage", True) = 0 Then
                Select Case value
                    Case Status.Application
                        If Not product.IsApplication_DateNull Then Return product.Application_Date
                    Case Status.Completed
                        If Not product.IsEffective_DateNull Then Return product.Effective_Date
                    Case Status.Aborted
                        If Not product.IsNotTakenUpDateNull Then Return product.NotTakenUpDate
                    Case Status.On_Risk
                        If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsExchange_DateNull Then Return mortgageDetails.Exchange_Date
                End Select
            End If

            Return Nothing
        End Function

        ''' <summary>
        ''' A BTL business type wins over the basis. Basis Purchase with BusinessType Prime gives
        ''' Prime, Purchase with any other business type gives Purchase, and Remortgage gives
        ''' Remortgage whatever the type; other bases give an empty string, which the caller sends
        ''' as NULL.
        ''' </summary>
        Private Function GetPurchaseType() As String
            If mortgageDetails Is Nothing Then Return String.Empty
            If String.Compare(mortgageDetails.BusinessType, "BTL", True) = 0 Then
                Return "BTL"
            ElseIf String.Compare(product.Basis, "Purchase", True) = 0 AndAlso String.Compare(mortgageDetails.BusinessType, "Prime", True) = 0 Then
                Return "Prime"
            ElseIf String.Compare(product.Basis, "Purchase", True) = 0 AndAlso String.Compare(mortgageDetails.BusinessType, "Prime", True) <> 0 Then
                Return "Purchase"
            ElseIf String.Compare(product.Basis, "Remortgage", True) = 0 Then
                Return "Remortgage"
            Else
                Return String.Empty
            End If
        End Function

        ''' <summary>
        ''' Annualises the payment by its frequency code: a monthly payment of 25 gives 300, a
        ''' weekly one of 10 gives 520 and a quarterly one of 60 gives 240. A null payment or an
        ''' unlisted code returns Nothing, which becomes NULL.
        ''' </summary>
        Private Function GetPremium() As Double?
            If Not product.IsPaymentNull Then
                Select Case product.Payment_Feq.ToLower
                    Case "w"
                        Return product.Payment * 52
                    Case "m"
                        Return product.Payment * 12
                    Case "q"
                        Return product.Payment * 4
                    Case "a"
                        Return product.Payment
                    Case "s"
                        Return product.Payment / 10
                End Select
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Adds up Gross_Amount over this product's Commissions rows whose Basis is Indemnity or
        ''' Proc Fee, so rows of 250 and 150 give 400. The result stays Nothing when no row matches,
        ''' letting the caller write NULL instead of 0.
        ''' </summary>
        Private Function GetCommision() As Double?
            Dim filter As New System.Text.StringBuilder("ProductId = '")
            filter.Append(_productId).Append("' AND Basis in ('Indemnity','Proc Fee')")
            Dim comissions As ClientDataSet.CommissionsRow() = CType(db.Commissions.Select(filter.ToString), ClientDataSet.CommissionsRow())
            Dim commision As Double? = Nothing
            For Each comission As ClientDataSet.CommissionsRow In comissions
                ' The total starts at zero only once a row is seen, because adding to a Nothing
                ' nullable would leave it Nothing.
                If Not commision.HasValue Then commision = 0
                commision += Convert.ToDouble(comission.Gross_Amount)
            Next
            Return commision
        End Function

        ''' <summary>
        ''' A Lifetime basis overrides the mortgage's own rate type. Otherwise the lower-cased
        ''' RateType selects a fixed label, so libor becomes Libor Linked; unknown rate types or
        ''' missing mortgage details give an empty string.
        ''' </summary>
        Private Function GetRateType() As String
            If String.Compare(product.Basis, "Lifetime", True) = 0 Then
                Return "Lifetime Mortgage"
            ElseIf Not mortgageDetails Is Nothing Then
                Select Case mortgageDetails.RateType.ToLower
                    Case "fixed"
                        Return "Fixed"
                    Case "discount"
                        Return "Discount"
                    Case "capped"
                        Return "Capped"
                    Case "tracker"
                        Return "Tracker"
                    Case "variable"
                        Return "Variable"
                    Case "libor"
                        Return "Libor Linked"
                End Select
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' Same summing as GetCommision but over Client Fee rows; whether the result has a value
        ''' decides both ClientFeePresent and ClientFee.
        ''' </summary>
        Private Function GetClientFees() As Double?
            Dim comissions As ClientDataSet.CommissionsRow() = CType(db.Commissions.Select("Basis = 'Client Fee' AND ProductId ='" & _productId & "'"), ClientDataSet.CommissionsRow())
            Dim commision As Double? = Nothing
            For Each comission As ClientDataSet.CommissionsRow In comissions
                If Not commision.HasValue Then commision = 0
                commision += Convert.ToDouble(comission.Gross_Amount)
            Next
            Return commision
        End Function

        ''' <summary>
        ''' A BTL business type gives Buy-to-Let before the basis is checked; otherwise Purchase or
        ''' Remortgage follows the basis, and any other basis gives an empty string.
        ''' </summary>
        Private Function GetLoanPurpose() As String
            If Not mortgageDetails Is Nothing AndAlso String.Compare(mortgageDetails.BusinessType, "BTL", True) = 0 Then
                Return "Buy-to-Let"
            End If
            Select Case product.Basis.ToLower
                Case "purchase"
                    Return "Purchase"
                Case "remortgage"
                    Return "Remortgage"
                Case Else
                    Return String.Empty
            End Select
        End Function

        ''' <summary>
        ''' Returns the lower-cased Benefit_Basis of this product's InsuranceDetails row, used as
        ''' CoverType for non-mortgage cases; with no row it returns an empty string.
        ''' </summary>
        Private Function GetBenefitBasis() As String
            Dim insurancedetail As ClientDataSet.InsuranceDetailsRow = db.InsuranceDetails.FindByClientRefID(_clientRef, _productId)
            If insurancedetail IsNot Nothing Then
                Return insurancedetail.Benefit_Basis.ToLower
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' Produces one literal per FieldOrdinals member: a value run through DataAccess.dbS or
        ''' dbDf, a bare number or flag, or the word NULL. The first Client row is taken as the
        ''' case's client. Each key is added exactly once on every branch, since Dictionary.Add
        ''' throws on a duplicate key and a missing key would leave its marker in the SQL.
        ''' </summary>
        Private Function CreateMappingDictionary() As Dictionary(Of FieldOrdinals, String)
            'Get the Dataa record from the datasource and map
            Dim clientValue As ClientDataSet.ClientRow = db.Client(0)

            'Create a new Mapping Dictionary object
            Dim mappings As New Dictionary(Of FieldOrdinals, String)
            With mappings
                'Unique Key
                .Add(FieldOrdinals.UID, DataAccess.dbS(DataAccess.uniqueKey()))
                ' A null sale ID is sent as 0 here, while SaleID and SalesRef below use -1 for the
                ' same case.
                .Add(FieldOrdinals.IllustrationID, If(product.IsSesameSaleIDNull, "0", product.SesameSaleID.ToString))
                ' Blank or whitespace-only contract numbers are sent as NULL.
                .Add(FieldOrdinals.PolicyNumber, If(String.IsNullOrEmpty(product.Contract_Number.Trim), "NULL", DataAccess.dbS(product.Contract_Number)))
                ' GetStatus runs here, so an unmapped status stops the build before the remaining
                ' fields are mapped.
                Dim Statusdb As Status = GetStatus()
                .Add(FieldOrdinals.Status, DataAccess.dbS(Statusdb.ToString.Replace("_", " ")))
                Dim statusdate As Date? = GetStatusDate(Statusdb)
                .Add(FieldOrdinals.StatusDate, If(statusdate.HasValue, DataAccess.dbDf(statusdate.Value, False), "NULL"))
                ' ChangeDate is the moment the SQL is built, not a stored product date.
                .Add(FieldOrdinals.ChangeDate, DataAccess.dbDf(DateTime.Now, False))
                'Client 1
                .Add(FieldOrdinals.Surname1, DataAccess.dbS(clientValue.Surname_1))
                .Add(FieldOrdinals.Forename1, DataAccess.dbS(clientValue.FirstName_1))
                .Add(FieldOrdinals.Title1, DataAccess.dbS(clientValue.Title_1))
                .Add(FieldOrdinals.DOB1, DataAccess.dbDf(clientValue.DOB_1, False))
                .Add(FieldOrdinals.Road1, DataAccess.dbS(clientValue.PresentAddress_Line1_1))
                .Add(FieldOrdinals.District1, DataAccess.dbS(clientValue.PresentAddress_Line2_1))
                .Add(FieldOrdinals.Town1, DataAccess.dbS(clientValue.PresentAddress_Line3_1))
                .Add(FieldOrdinals.County1, DataAccess.dbS(clientValue.PresentAddress_Line4_1))
                .Add(FieldOrdinals.Postcode1, DataAccess.dbS(clientValue.PresentAddress_PostCode_1))
                ' Second-client fields are filled only when Title_2 is non-empty; otherwise all
                ' nine go out as NULL, though Client2UniqueID below is always sent.
                If clientValue.Title_2.Length > 0 Then
                    'Client 2
                    .Add(FieldOrdinals.Surname2, DataAccess.dbS(clientValue.Surname_2))
                    .Add(FieldOrdinals.Forename2, DataAccess.dbS(clientValue.FirstName_2))
                    .Add(FieldOrdinals.Title2, DataAccess.dbS(clientValue.Title_2))
                    .Add(FieldOrdinals.DOB2, DataAccess.dbDf(clientValue.DOB_2, False))
                    .Add(FieldOrdinals.Road2, DataAccess.dbS(clientValue.PresentAddress_Line1_2))
                    .Add(FieldOrdinals.District2, DataAccess.dbS(clientValue.PresentAddress_Line2_2))
                    .Add(FieldOrdinals.Town2, DataAccess.dbS(clientValue.PresentAddress_Line3_2))
                    .Add(FieldOrdinals.County2, DataAccess.dbS(clientValue.PresentAddress_Line4_2))
                    .Add(FieldOrdinals.Postcode2, DataAccess.dbS(clientValue.PresentAddress_PostCode_2))
                Else
                    .Add(FieldOrdinals.Surname2, "NULL")
                    .Add(FieldOrdinals.Forename2, "NULL")
                    .Add(FieldOrdinals.Title2, "NULL")
                    .Add(FieldOrdinals.DOB2, "NULL")
                    .Add(FieldOrdinals.Road2, "NULL")
                    .Add(FieldOrdinals.District2, "NULL")
                    .Add(FieldOrdinals.Town2, "NULL")
                    .Add(FieldOrdinals.County2, "NULL")
                    .Add(FieldOrdinals.Postcode2, "NULL")
                End If
                'Telephone details
                .Add(FieldOrdinals.Tel1, DataAccess.dbS(clientValue.Home_Tel_No_1))
                .Add(FieldOrdinals.Tel2, DataAccess.dbS(clientValue.Work_Tel_No_1))
                .Add(FieldOrdinals.Tel3, DataAccess.dbS(clientValue.Mobile_Tel_No_1))
                'BranchRef
                Dim rows As UserData.ListsRow() = CType(_userdata.Lists.Select("GroupName = 'EstateAgentBranchList' AND BranchCode = " & DataAccess.dbS(clientValue.BranchCode)), UserData.ListsRow())
                .Add(FieldOrdinals.BranchRef, If(rows.Length > 0, DataAccess.dbS(rows(0).ItemValue), "NULL"))
                'StaffCase
                .Add(FieldOrdinals.StaffCase, If(Not clientValue.IsStaffCaseNull AndAlso clientValue.StaffCase, "1", "0"))
                'eMail1
                .Add(FieldOrdinals.eMail1, If(clientValue.Email_1.Length > 0, DataAccess.dbS(clientValue.Email_1), "NULL"))
                'eMail2
                .Add(FieldOrdinals.eMail2, If(clientValue.Email_2.Length > 0, DataAccess.dbS(clientValue.Email_2), "NULL"))
                'Purchase Type             
                Dim pur_type As String = GetPurchaseType()
                ' PurchaseType needs both a mortgage case and a non-blank purchase type; anything
                ' else is NULL.
                If IsMortgage() AndAlso Not String.IsNullOrEmpty(pur_type.Trim) Then .Add(FieldOrdinals.PurchaseType, DataAccess.dbS(pur_type)) Else .Add(FieldOrdinals.PurchaseType, "NULL")
                'Client ID
                .Add(FieldOrdinals.ClientID, DataAccess.dbS(clientValue.ClientRef))
                'Premium
                Dim p As Double?
                p = Nothing
                ' Premium is derived only for non-mortgage cases, so mortgage cases always send
                ' NULL.
                If Not IsMortgage() Then p = GetPremium()
                ' Numeric values go into the SQL bare, without dbS, using plain ToString.
                .Add(FieldOrdinals.Premium, If(p.HasValue, p.ToString, "NULL"))
                'commision
                Dim commision As Double? = GetCommision()
                .Add(FieldOrdinals.Commission, If(commision.HasValue, commision.Value.ToString(), "NULL"))
                'purchase price
                If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsValuationNull Then
                    ' PurchasePrice is taken from the mortgage valuation, not from a separate
                    ' price field.
                    .Add(FieldOrdinals.PurchasePrice, mortgageDetails.Valuation.ToString)
                Else
                    .Add(FieldOrdinals.PurchasePrice, "NULL")
                End If
                'mortgage amount
                If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsLoan_AmountNull Then
                    .Add(FieldOrdinals.MortgageAmount, mortgageDetails.Loan_Amount.ToString)
                Else
                    .Add(FieldOrdinals.MortgageAmount, "NULL")
                End If
                'Client 1 unique id
                .Add(FieldOrdinals.Client1UniqueID, DataAccess.dbS(clientValue.ClientRef & "-1"))
                'Client 2 unique id
                .Add(FieldOrdinals.Client2UniqueID, DataAccess.dbS(clientValue.ClientRef & "-2"))
                'SaleId
                If product.IsSesameSaleIDNull Then
                    ' A null sale ID writes -1 for both SaleID and SalesRef; otherwise both carry
                    ' the same ID.
                    .Add(FieldOrdinals.SaleID, "-1")
                    .Add(FieldOrdinals.SalesRef, "-1")
                Else
                    .Add(FieldOrdinals.SalesRef, DataAccess.dbS(product.SesameSaleID))
                    .Add(FieldOrdinals.SaleID, DataAccess.dbS(product.SesameSaleID))
                End If
                'Introducer
                If Not _introducer Is Nothing AndAlso Not _introducer.IsContactReferenceNull Then
                    ' Introducer ID and name are checked separately, so one can be NULL while the
                    ' other is filled.
                    .Add(FieldOrdinals.InternalIntroID, DataAccess.dbS(_introducer.ContactReference))
                Else
                    .Add(FieldOrdinals.InternalIntroID, "NULL")
                End If
                If Not _introducer Is Nothing AndAlso Not _introducer.IsContact_NameNull Then
                    .Add(FieldOrdinals.InternalIntroName, DataAccess.dbS(_introducer.Contact_Name))
                Else
                    .Add(FieldOrdinals.InternalIntroName, "NULL")
                End If
                'description
                If Not product.IsDescriptionNull AndAlso Not String.IsNullOrEmpty(product.Description.Trim) Then
                    .Add(FieldOrdinals.ProductDescription, DataAccess.dbS(product.Description))
                Else
                    .Add(FieldOrdinals.ProductDescription, "NULL")
                End If
                'BranchCode            
                If Not clientValue.IsBranchCodeNull AndAlso Not String.IsNullOrEmpty(clientValue.BranchCode.Trim) Then
                    .Add(FieldOrdinals.BranchCode, DataAccess.dbS(clientValue.BranchCode))
                Else
                    .Add(FieldOrdinals.BranchCode, "NULL")
                End If
                ' BaseBranchCode comes from the branch of the user who created the client record,
                ' not from the client's own BranchCode.
                Dim user As UserData.UsersRow = _userdata.Users.FindByUserRef(clientValue.Created_By)
                If Not user Is Nothing Then
                    .Add(FieldOrdinals.BaseBranchCode, DataAccess.dbS(user.BranchCode))
                Else
                    .Add(FieldOrdinals.BaseBranchCode, "NULL")
                End If
                'Rate Type
                Dim rateType As String = DataAccess.dbS(GetRateType())
                ' RateType is NULL for any case without mortgage details, whatever GetRateType
                ' returned.
                If IsMortgage() AndAlso Not rateType Is Nothing Then
                    .Add(FieldOrdinals.RateType, rateType)
                Else
                    .Add(FieldOrdinals.RateType, "NULL")
                End If
                'Rate Expiry date
                If Not product.IsBenefitEndDateNull Then
                    .Add(FieldOrdinals.RateExpiryDate, DataAccess.dbDf(product.BenefitEndDate, False))
                Else
                    .Add(FieldOrdinals.RateExpiryDate, "NULL")
                End If
                'RepaymentMethod
                If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsRepayment_MethodNull AndAlso Not String.IsNullOrEmpty(mortgageDetails.Repayment_Method.Trim) Then
                    .Add(FieldOrdinals.RepaymentMethod, DataAccess.dbS(mortgageDetails.Repayment_Method))
                Else
                    .Add(FieldOrdinals.RepaymentMethod, "NULL")
                End If
                'Morgage Term
                If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsTermNull Then
                    .Add(FieldOrdinals.MortgageTerm, mortgageDetails.Term.ToString)
                Else
                    .Add(FieldOrdinals.MortgageTerm, "NULL")
                End If
                'Nonrefundable feed
                Dim clientFee As Double? = GetClientFees()
                ' ClientFeePresent is 1 whenever at least one Client Fee row exists, even when
                ' those rows sum to zero.
                If clientFee.HasValue Then
                    .Add(FieldOrdinals.ClientFeePresent, "1")
                    .Add(FieldOrdinals.ClientFee, clientFee.Value.ToString)

                Else
                    .Add(FieldOrdinals.ClientFeePresent, "0")
                    .Add(FieldOrdinals.ClientFee, "NULL")
                End If
                'Loan Purpose
                Dim loanpurpose As String = GetLoanPurpose()
                ' LoanPurpose is NULL without mortgage details; with them, even an empty purpose
                ' is passed through dbS.
                If IsMortgage() AndAlso Not loanpurpose Is Nothing Then
                    .Add(FieldOrdinals.LoanPurpose, DataAccess.dbS(loanpurpose))
                Else
                    .Add(FieldOrdinals.LoanPurpose, "NULL")
                End If
                'NegotiatorRef
                If Not _negotiator Is Nothing AndAlso Not _negotiator.IsContactReferenceNull Then
                    .Add(FieldOrdinals.NegRef, DataAccess.dbS(_negotiator.ContactReference))
                Else
                    .Add(FieldOrdinals.NegRef, "NULL")
                End If
                'EstateAgentFlag
                If Not mortgageDetails Is Nothing AndAlso mortgageDetails.Estate_Agent.Length > 0 Then
                    ' The flag is 1 when the mortgage's Estate_Agent text is non-empty.
                    .Add(FieldOrdinals.EstateAgentFlag, "1")
                Else
                    .Add(FieldOrdinals.EstateAgentFlag, "0")
                End If
                'ftbossno
                .Add(FieldOrdinals.FTBossNo, "5")
                'if policy has been not taken up then send abort as 1
                If String.Compare(product.Status, "Not proceeded with", True) = 0 Then
                    ' Abort follows the same test as the Aborted status: product status Not
                    ' proceeded with, in any letter case and for either product type.
                    .Add(FieldOrdinals.Abort, "1")
                Else
                    .Add(FieldOrdinals.Abort, "0")
                End If
                ' The advisor's user row feeds both ConsultantEmail and SesameExtranetID; when no
                ' user matches, both are NULL.
                Dim _usr As UserData.UsersRow = _userdata.Users.FindByUserRef(product.Advisor)
                'Consultant email
                If Not _usr Is Nothing Then
                    .Add(FieldOrdinals.ConsultantEmail, DataAccess.dbS(_usr.Email))
                Else
                    .Add(FieldOrdinals.ConsultantEmail, "NULL")
                End If
                'Solicitor
                If Not mortgageDetails Is Nothing AndAlso mortgageDetails.Solicitor.Length > 0 Then
                    .Add(FieldOrdinals.SolicitorsID, DataAccess.dbS(mortgageDetails.Solicitor))
                Else
                    .Add(FieldOrdinals.SolicitorsID, "NULL")
                End If

                'Insurance specific fields
                'covertype
                Dim covertype As String = "NULL"
                ' CoverType is filled only for non-mortgage cases, from the lower-cased benefit
                ' basis; mortgage cases keep NULL.
                If Not IsMortgage() Then
                    covertype = GetBenefitBasis()
                    If Not covertype Is Nothing Then covertype = DataAccess.dbS(covertype) Else covertype = "NULL"
                End If
                .Add(FieldOrdinals.CoverType, covertype)
                'completion date
                If Not product.IsEffective_DateNull Then
                    ' CompletionDate uses the effective date whatever the current status is.
                    .Add(FieldOrdinals.CompletionDate, DataAccess.dbDf(product.Effective_Date, False))
                Else
                    .Add(FieldOrdinals.CompletionDate, "NULL")
                End If
                'IOFlag
                If Not mortgageDetails Is Nothing AndAlso Not mortgageDetails.IsRepayment_MethodNull AndAlso mortgageDetails.Repayment_Method.Contains("Interest only") Then
                    ' Set when Repayment_Method contains Interest only, matched case-sensitively
                    ' by String.Contains.
                    .Add(FieldOrdinals.IOFlag, "1")
                Else
                    .Add(FieldOrdinals.IOFlag, "0")
                End If
                'SesameProviderCode
                Dim lender As String = "NULL"
                ' The provider is matched by Description in a DataTable filter, with single quotes
                ' doubled so a name containing an apostrophe does not break the expression; the
                ' Code of the first match is sent, and no match leaves NULL.
                Dim ProviderRows As DataRow() = CorporateData.DataSet.CorporateProvider.Select("Description ='" & Replace(product.Provider, "'", "''") & "'")
                If Not ProviderRows Is Nothing AndAlso ProviderRows.Length > 0 Then
                    lender = DataAccess.dbS(ProviderRows(0)("Code").ToString)
                End If
                .Add(FieldOrdinals.SesameProviderCode, lender)
                '4sesame productid
                .Add(FieldOrdinals.SesameProductCode, DataAccess.dbS(product.CorporateProductCode))
                '4sesame expless login
                If _usr IsNot Nothing Then
                    .Add(FieldOrdinals.SesameExtranetID, DataAccess.dbS(_usr.User_Name))
                Else
                    .Add(FieldOrdinals.SesameExtranetID, "NULL")
                End If
            End With
            ' The completed dictionary goes back to GetInsertSQL for substitution into the
            ' template.
            Return mappings
        End Function

        ''' <summary>
        ''' A case counts as a mortgage whenever a MortgageDetails row was found, regardless of
        ''' product.Type; premium, purchase type, rate type, loan purpose and cover type all branch
        ''' on this.
        ''' </summary>
        Private Function IsMortgage() As Boolean
            Return Not mortgageDetails Is Nothing
        End Function

    End Class
End Namespace
