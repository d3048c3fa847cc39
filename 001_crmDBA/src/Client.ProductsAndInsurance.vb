' These Client members create, look up and change a client's products along with their commission,
' mortgage, insurance and admin rows, all held in the client's typed dataset DB. CreateProduct is
' the common entry point: CreateMortgageProduct, AddBCInsurance, AddInsurance and AddTermInsurance
' each call it first and then add the matching detail row under the same product ID.
' CreateCommission runs after that, because it reads the advisor through the product row. Most
' queries scope products to CurrentSalesInfoUID, and some also pull in "kept" products that
' ffExistingProducts links to that sale. ChangeClientStatus guards client status changes with a
' fixed series of checks.
#Region "Imports"

Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports System.Windows.Forms

Imports Intergration = GalnoRix.Intergration

#End Region

Partial Public Class Client

#Region "Public/Private Member Variables"

#End Region

#Region "Product handling"

    ''' <summary>
    ''' Adds one commission row for a product and returns the new commission ID, not the product ID.
    ''' When the product's advisor belongs to a firm with a network split, it also adds a default
    ''' split row for that commission.
    ''' </summary>
    Public Function CreateCommission(ByVal productID As String, Optional ByVal GrossAmount As Double = 0, Optional ByVal basis As String = "") As String
        Dim dr As ClientDataSet.CommissionsRow = DB.Commissions.NewCommissionsRow
        dr.ID = DataAccess.uniqueKey
        dr.ClientRef = Me.m_ClientRef
        dr.ProductID = productID
        dr.Process_Splits = True
        dr.Renewal_Regular = False
        ' A new commission starts with nothing paid, and gross, due and net all equal GrossAmount;
        ' for example, 250 gives 250/250/250 with Paid_Amount 0.
        dr.Paid_Amount = 0
        dr.Gross_Amount = CDec(GrossAmount)
        dr.Due_Amount = GrossAmount
        dr.Net_Amount = CDec(GrossAmount)
        ' The basis string serves as both the basis and the description.
        dr.Basis = basis
        dr.Description = basis
        DB.Commissions.AddCommissionsRow(dr)

        ' if the advisor belongs to a firm with a network fee, add it to the product/sale
        Dim advisor As UserData.UsersRow = m_UserData.Users.FindByUserRef(dr.ClientProductsRowParent.Advisor)
        ' The advisor is read through the parent product row, so productID must already be in
        ' ClientProducts. If there is no advisor, no firm for the advisor's branch, or no
        ' NetworkSplit on the firm, no split row is added.
        If Not IsNothing(advisor) Then
            Dim firm As UserData.FirmsRow = m_UserData.Firms.FindByBranch(advisor.Branch)
            If Not IsNothing(firm) AndAlso Not firm.IsNetworkSplitNull Then
                ' add this split by default
                Dim csp As ClientDataSet.CommissionSplitRow = DB.CommissionSplit.NewCommissionSplitRow
                ' The network split is the firm's NetworkSplit percentage taken of the gross
                ' amount, stored as the first split in sequence (Seq 1).
                csp.SplitPercentageOf = ClientDataSet.CommissionSplitRow.eSplitPercentageOf.Gross
                csp.Who = "Network"
                csp.ClientRef = Me.ClientRef
                csp.CommissionID = dr.ID
                csp.Percentage = firm.NetworkSplit
                csp.UID = uniqueKey()
                csp.Seq = 1
                DB.CommissionSplit.AddCommissionSplitRow(csp)
            End If
        End If
        Return dr.ID

    End Function

    ''' <summary>
    ''' Deletes every commission attached to the product. Rows added since the last AcceptChanges
    ''' disappear at once; loaded rows are only marked Deleted until the dataset is next updated or
    ''' accepted.
    ''' </summary>
    Public Sub DeleteCommission(ByVal productID As String)
        Dim cRow As ClientDataSet.CommissionsRow
        Dim aRows As DataRow()
        aRows = DB.Commissions.Select("ProductID = " & dbS(productID))
        For i As Integer = 0 To aRows.Length - 1
            cRow = CType(aRows(i), ClientDataSet.CommissionsRow)
            cRow.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Builds and adds a product row for the current sale and returns its new ID. Defaults come
    ''' from the client record, the introducer contact and the advisor's user record. The holder
    ''' defaults to the last entry that GetHolders(False) returns.
    ''' </summary>
    Public Function CreateProduct(Optional ByVal Type As String = "", _
            Optional ByVal Current As Boolean = False, _
            Optional ByVal NewBusiness As Boolean = True, _
            Optional ByVal productStatus As String = "Enquiry") As String

        Dim dr As ClientDataSet.ClientProductsRow = DB.ClientProducts.NewClientProductsRow
        dr.ClientRef = m_ClientRef
        dr.ID = uniqueKey()
        ' This status can be replaced further down when Current is True.
        dr.Status = productStatus

        ' The advisor is copied only if a client row is loaded; only the first client row is used.
        If DB.Client.Rows.Count > 0 Then
            'set the product advisor from the client advisor
            dr.Advisor = DB.Client(0).Advisor
        End If

        If Not IsNothing(m_UserData) Then
            'default the introducer from the client record
            Dim sd As New SystemData(Me.DBsetting, m_UserData)
            ' When the setting is absent it is treated as "True". The comparison is exact, so any
            ' other text, including "true", turns off the introducer default.
            If sd.GetValue("AssignIntroducerNewProd", "True") = "True" Then
                If DB.Client.Rows.Count > 0 Then
                    dr.Introducer = DB.Client(0).Introducer
                    Dim cdr As ClientDataSet.ContactsRow = DB.Contacts.FindByContactRef(dr.Introducer)
                    If Not IsNothing(cdr) Then
                        ' The introducer split and payment are copied only where the contact has
                        ' them set; otherwise they stay unset.
                        If Not cdr.IsCommission_SplitNull Then dr.Introducer_Split = cdr.Commission_Split
                        If Not cdr.IsCommission_ValueNull Then dr.Introducer_Payment = cdr.Commission_Value
                    End If

                End If
            End If
        End If

        ' default the company holder
        dr.Holder = GetHolders(False)(GetHolders(False).Length - 1)
        dr.Compliance_Flagged = False
        ' Tying the product to the current sale is what lets the ForCurrentSaleOnly queries below
        ' find it.
        dr.SalesInfoUID = CurrentSalesInfoUID

        dr.NewBusiness = NewBusiness
        If Type <> "" Then dr.Type = Type

        ' Current overrides both productStatus and NewBusiness. For example, ("Mortgage", True)
        ' gives status "Current", while ("Pension", True) gives "In force"; both get NewBusiness
        ' False.
        If Current Then
            If Type = "Mortgage" Then
                dr.Status = "Current"
            Else
                dr.Status = "In force"
            End If
            dr.NewBusiness = False
        End If

        'Set the product advisor split from the advisor grid split value
        If NewBusiness AndAlso Not Me.m_UserData Is Nothing Then
            ' The test above uses the NewBusiness argument, not dr.NewBusiness. So a product
            ' created with Current=True and NewBusiness=True still receives the advisor's split
            ' and flat fee.
            Dim sd As New SystemData(Me.DBsetting, Me.m_UserData)
            Dim ua As UserData.UsersRow = sd.db.Users.FindByUserRef(dr.Advisor)
            If Not ua Is Nothing Then
                If Not ua.IsCommission_SplitNull Then
                    dr.Advisor_Split = ua.Commission_Split
                End If
                ' The advisor's flat fee is copied separately from the percentage split; each is
                ' copied only if it is set.
                If Not ua.IsCommission_SplitFlatFeeNull Then
                    dr.Advisor1_Payment = ua.Commission_SplitFlatFee
                End If
            End If
        End If

        'default the Corporate Submission satus as Not Submitted
        dr.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.ReadyToSubmit

        ' The row is added only after every default is in place. CreateCommission and the
        ' detail-row methods depend on it being in ClientProducts.
        DB.ClientProducts.AddClientProductsRow(dr)

        Return dr.ID

    End Function

    ''' <summary>
    ''' Returns a copy of the live products paid monthly ('M') with status "Current" or "In force",
    ''' ordered by Effective_Date.
    ''' </summary>
    Public Function GetProductsLive(Optional ByVal ForCurrentSaleOnly As Boolean = True) As DataSet
        Dim filter As String = "[Payment_Feq]='M' and ([status] = 'Current' or [status] ='In force')"

        If ForCurrentSaleOnly Then
            ' Prepending the sale clause keeps the status condition inside its parentheses, giving
            ' "SalesInfoUID=... and [Payment_Feq]='M' and (...)".
            filter = String.Format("SalesInfoUID={0} and ", dbS(Me.CurrentSalesInfoUID)) & filter
        End If

        Dim ds As DataSet = DataAccess.ConvertToDataset( _
            DB.ClientProducts.Select(filter, "Effective_Date"), DB.ClientProducts.Clone())
        ds.Tables(0).TableName = "Select"
        Return ds

    End Function
    ''' <summary>
    ''' Returns the first product with the given status, or Nothing when none matches.
    ''' </summary>
    Public Function GetProductByStatus(ByVal status As String, Optional ByVal ForCurrentSaleOnly As Boolean = True) As ClientDataSet.ClientProductsRow
        Dim aRows As ClientDataSet.ClientProductsRow() = Me.GetProductsByStatus(status, ForCurrentSaleOnly)
        If aRows.Length > 0 Then Return aRows(0)
        Return Nothing
    End Function
    ''' <summary>
    ''' Status must match exactly, so "In force" and "in force" are different values.
    ''' </summary>
    Public Function GetProductsByStatus(ByVal status As String, Optional ByVal ForCurrentSaleOnly As Boolean = True) As ClientDataSet.ClientProductsRow()

        Dim filter As String = String.Format("Status={0}", DataAccess.dbS(status))
        If ForCurrentSaleOnly Then
            filter = String.Format("SalesInfoUID={0} and ", dbS(Me.CurrentSalesInfoUID)) & filter
        End If
        Return DB.ClientProducts.Select(filter)
    End Function

    ''' <summary>
    ''' Looks up by ID across all of the client's sales; returns Nothing if the ID is absent.
    ''' </summary>
    Public Function GetProductByProductId(ByVal productId As String) As ClientDataSet.ClientProductsRow
        Dim productRows() As ClientDataSet.ClientProductsRow
        productRows = DB.ClientProducts.Select("ID = " & dbS(productId))

        If productRows.Length > 0 Then Return productRows(0)
        Return Nothing
    End Function

    Public Function GetProductsBySalesInfoUID(ByVal salesInfoUID As String) As ClientDataSet.ClientProductsRow()
        Return DB.ClientProducts.Select("SalesInfoUID = " & dbS(salesInfoUID))

    End Function

    ''' <summary>
    ''' Builds a separate nine-column table listing the new-business products for one sale, type and
    ''' basis that have not yet progressed. The caller works on this table, not on the
    ''' ClientProducts rows.
    ''' </summary>
    Public Function GetProductsForClosure(ByVal type As String, ByVal basis As String, ByVal salesInfotUID As String) As DataSet
        Dim m_clientRefCol As New DataColumn("ClientRef", GetType(System.String))
        Dim m_id As New DataColumn("ID", GetType(System.String))
        Dim m_prov As New DataColumn("Provider", GetType(System.String))
        Dim m_status As New DataColumn("Status", GetType(System.String))
        Dim m_created_date As New DataColumn("Created_Date", GetType(System.DateTime))
        Dim m_short_desc As New DataColumn("Description_Short", GetType(System.String))
        Dim m_basis As New DataColumn("Basis", GetType(System.String))
        Dim m_type As New DataColumn("Type", GetType(String))
        Dim m_currentRate As New DataColumn("CurrentRate", GetType(System.Single))

        Dim dt As New DataTable("ClientProductsForClosure")
        dt.Columns.Add(m_clientRefCol)
        dt.Columns.Add(m_id)
        dt.Columns.Add(m_prov)
        dt.Columns.Add(m_status)
        dt.Columns.Add(m_created_date)
        dt.Columns.Add(m_short_desc)
        dt.Columns.Add(m_basis)
        dt.Columns.Add(m_type)
        dt.Columns.Add(m_currentRate)

        ' "Not progressed" means none of NewBusinessComplete, Application_Date or Effective_Date
        ' is set. A product with any of those dates is excluded.
        Dim [Select]() As ClientDataSet.ClientProductsRow = DB.ClientProducts.Select("SalesInfoUID = " & dbS(salesInfotUID) & " AND [Type] = " & dbS(type) & " AND Basis = " & dbS(basis) & " AND NewBusiness = 1 AND NewBusinessComplete IS NULL AND Application_Date IS NULL AND Effective_Date IS NULL")

        Dim ds As New DataSet
        ds.Tables.Add(dt)

        For Each cp As ClientDataSet.ClientProductsRow In [Select]
            Dim dr As DataRow = ds.Tables(0).NewRow
            dr(m_clientRefCol) = cp.ClientRef
            dr(m_id) = cp.ID
            dr(m_prov) = cp.Provider
            dr(m_status) = cp.Status
            ' A null Created_Date is left as DBNull in the output rather than a default date.
            If Not cp.IsCreated_DateNull Then dr(m_created_date) = cp.Created_Date
            dr(m_short_desc) = cp.Description_Short
            dr(m_basis) = cp.Basis
            dr(m_type) = cp.Type
            ' The type test ignores case. CurrentRate is filled only for mortgages that have a
            ' details row with a rate; all other rows keep DBNull.
            If String.Compare(cp.Type, "Mortgage", True) = 0 Then
                Dim prodRef As ClientDataSet.MortgageDetailsRow = Me.DB.MortgageDetails.FindByClientRefID(ClientRef, cp.ID)
                If Not prodRef Is Nothing Then
                    If Not prodRef.IsCurrentRateNull Then dr(m_currentRate) = prodRef.CurrentRate
                End If
            End If
            dt.Rows.Add(dr)
        Next

        ' Accepting changes leaves the built rows in the Unchanged state, so the returned set
        ' shows no pending inserts.
        ds.AcceptChanges()

        Return ds
    End Function

    ''' <summary>
    ''' Returns GetProductRows as a "ClientProducts" table with nine extra display columns. For each
    ''' row these are filled from the mortgage details, the submission status codes, the advisor's
    ''' user record and the introducer contact.
    ''' </summary>
    Public Function GetProducts(ByVal NewBis As Boolean, Optional ByVal ForCurrentSaleOnly As Boolean = True) As DataSet
        Dim ds As DataSet = DataAccess.ConvertToDataset(GetProductRows(NewBis, ForCurrentSaleOnly), DB.ClientProducts.Clone())
        ds.Tables(0).TableName = "ClientProducts"

        ds.Tables(0).Columns.Add("Address", GetType(String))
        ds.Tables(0).Columns.Add("ProductAdvisorName", GetType(String))
        ds.Tables(0).Columns.Add("ProductAdvisorBranch", GetType(String))
        ds.Tables(0).Columns.Add("ProductAdvisorUserName", GetType(String))
        ds.Tables(0).Columns.Add("ProductAdvisorUserRef", GetType(String))
        ds.Tables(0).Columns.Add("IntroducerName", GetType(String))
        ds.Tables(0).Columns.Add("IntroducerCompanyName", GetType(String))
        ds.Tables(0).Columns.Add("RepaymentBasis", GetType(String))
        ds.Tables(0).Columns.Add("SubmissionStatus", GetType(String))

        ' The status code table is fetched from the database once, before the loop, rather than
        ' once per product.
        Dim CorporateSubmissionStatusCodes As DataSet = GetSQLData("Select * from CorporateSubmissionStatusCode")


        For Each cpr As ClientDataSet.ClientProductsRow In ds.Tables(0).Rows
            If cpr.Type = "Mortgage" Then
                Dim MortRow As ClientDataSet.MortgageDetailsRow = DB.MortgageDetails.FindByClientRefID(Me.ClientRef, cpr.ID)
                If Not MortRow Is Nothing Then
                    cpr("Address") = MortRow.Address_Line1
                    cpr("RepaymentBasis") = MortRow.Repayment_Method
                End If
            End If

            If Not IsDBNull(cpr("CorporateSubmissionStatusCode")) Then
                ' The code is placed in the filter unquoted, so the lookup treats Id as a number.
                ' A code with no matching row leaves SubmissionStatus empty.
                Dim statusCodeRows() As System.Data.DataRow = CorporateSubmissionStatusCodes.Tables(0).Select("Id = " & cpr("CorporateSubmissionStatusCode"))
                If statusCodeRows.Length > 0 Then
                    cpr("SubmissionStatus") = statusCodeRows(0)("Description")
                End If
            End If


            ' Advisor fields stay DBNull when the product's advisor is not found in the user data.
            Dim AdvisorRow As UserData.UsersRow = UserDataDS.Users.FindByUserRef(cpr.Advisor)
            If Not AdvisorRow Is Nothing Then
                cpr("ProductAdvisorName") = AdvisorRow.Title & " " & AdvisorRow.Firstname & " " & AdvisorRow.Surname
                cpr("ProductAdvisorBranch") = AdvisorRow.Branch
                cpr("ProductAdvisorUserName") = AdvisorRow.User_Name
                cpr("ProductAdvisorUserRef") = AdvisorRow.UserRef
            End If

            Dim introducer As ClientDataSet.ContactsRow = DB.Contacts.FindByContactRef(cpr.Introducer)
            If Not introducer Is Nothing Then
                cpr("IntroducerName") = introducer.Contact_Name
                cpr("IntroducerCompanyName") = introducer.Company_Name
            End If
        Next

        Return ds
    End Function 'GetProducts

    ''' <summary>
    ''' Collects product rows by sale and new-business state, then adds the sale's kept products.
    ''' For example, with NewBis=False and ForCurrentSaleOnly=False the filter stays empty and every
    ''' product is returned. With both set to True, it returns new-business products of the current
    ''' sale plus qualifying kept products.
    ''' </summary>
    Public Function GetProductRows(ByVal NewBis As Boolean, Optional ByVal ForCurrentSaleOnly As Boolean = True) As ClientDataSet.ClientProductsRow()
        Dim sFilter As String = String.Empty
        Dim aProductRows As New ArrayList

        If ForCurrentSaleOnly Then
            sFilter &= String.Format("SalesInfoUID={0}", DataAccess.dbS(Me.CurrentSalesInfoUID))
        End If

        If NewBis Then
            If Not sFilter.Equals(String.Empty) Then
                sFilter &= " And "
            End If
            ' A product counts as open new business when NewBusiness is set and it is either not
            ' yet complete or already has an effective date.
            sFilter &= " newbusiness <> 0 and (NewBusinessComplete is null or Effective_Date is not null) "
        End If

        ' An empty filter means neither restriction was asked for, so every product row is taken.
        If sFilter.Equals(String.Empty) Then
            'get all the products for the client

            For Each clientprodRecord As DataRow In DB.ClientProducts.Select()
                aProductRows.Add(clientprodRecord)
            Next
        Else
            'get just the specified client products
            For Each clientprodRecord As DataRow In DB.ClientProducts.Select(sFilter)
                aProductRows.Add(clientprodRecord)
            Next
        End If

        'get the Kept products for this sale
        If ForCurrentSaleOnly Then
            ' Kept products are listed per sale in ffExistingProducts and can belong to other
            ' sales. When NewBis is True, the same new-business condition is applied to them.
            For Each ExistingProdRec As DataRow In DB.ffExistingProducts.Select("SaleID = " & DataAccess.dbS(Me.CurrentSalesInfoUID))
                sFilter = "ID = " & dbS(ExistingProdRec("ProductID").ToString)
                If NewBis Then
                    sFilter = sFilter & " And newbusiness <> 0 and (NewBusinessComplete is null or Effective_Date is not null) "
                End If
                Dim aKeptProductRows As DataRow() = DB.ClientProducts.Select(sFilter)
                ' Only the first row for each ID is taken, and only if the earlier pass has not
                ' already collected it, so no product appears twice.
                If aKeptProductRows.Length > 0 AndAlso Not ProductExists(aKeptProductRows(0)("ID").ToString, aProductRows) Then
                    aProductRows.Add(aKeptProductRows(0))
                End If
            Next
        End If

        Return aProductRows.ToArray(GetType(ClientDataSet.ClientProductsRow))
    End Function

    ''' <summary>
    ''' Linear search by the ID text. It is called once per kept product, so the cost grows with the
    ''' product count times the kept count.
    ''' </summary>
    Private Function ProductExists(ByVal ProductID As String, ByRef ProductRowsArray As ArrayList) As Boolean
        For Each dr As DataRow In ProductRowsArray
            If ProductID.Equals(dr("ID").ToString) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Fills the combo with the product rows themselves, for every sale and status, so the selected
    ''' item is a ClientProductsRow.
    ''' </summary>
    Public Sub FillComboWithProducts(ByVal [control] As ComboBox)
        [control].Items.Clear()
        For Each Product As ClientDataSet.ClientProductsRow In DB.ClientProducts
            [control].Items.Add(Product)
        Next
    End Sub

#End Region

#Region "Insurance handling"

    ''' <summary>
    ''' Returns a copy of the current sale's kept products whose type is exactly "Insurance" or
    ''' "Investment". Kept entries whose product row is missing are skipped.
    ''' </summary>
    Public Function GetInsurancePlans() As DataSet

        Dim ds As DataSet

        Dim selects As DataRow() = DB.ffExistingProducts.Select("SaleID = " & dbS(Me.CurrentSalesInfoUID))
        Dim aInsuranceProductRows As New ArrayList
        If selects.Length > 0 Then
            For Each dr As DataRow In selects
                Dim mort As ClientDataSet.ClientProductsRow = DB.ClientProducts.FindByClientRefID(m_ClientRef, dr("ProductID").ToString)
                If mort IsNot Nothing AndAlso (mort.Type.Equals("Insurance") Or mort.Type.Equals("Investment")) Then
                    aInsuranceProductRows.Add(mort)
                End If
            Next
        End If

        ds = DataAccess.ConvertToDataset(aInsuranceProductRows.ToArray(GetType(DataRow)), DB.ClientProducts.Clone())
        ds.Tables(0).TableName = "Select"
        ' Only the DefaultView is sorted by Effective_Date; the order of the table's Rows
        ' collection is unchanged.
        ds.Tables(0).DefaultView.Sort = "Effective_Date"

        Return ds

    End Function
    ''' <summary>
    ''' Returns the live table, not a copy, so any edits the caller makes go straight into DB.
    ''' </summary>
    Public Function GetCommitments() As ClientDataSet.ffCommitmentsDataTable


        Return Me.DB.ffCommitments

    End Function
    ''' <summary>
    ''' Returns the current sale's kept products whose type is exactly "Mortgage". This comparison
    ''' is case-sensitive, unlike the one in GetProductsForClosure.
    ''' </summary>
    Public Function GetCurrentMort() As ClientDataSet.ClientProductsRow()

        Dim selects As DataRow() = DB.ffExistingProducts.Select("SaleID = " & DataAccess.dbS(Me.CurrentSalesInfoUID))
        Dim aMortRows As New ArrayList
        If selects.Length > 0 Then
            For Each dr As DataRow In selects
                Dim mort As ClientDataSet.ClientProductsRow = DB.ClientProducts.FindByClientRefID(m_ClientRef, dr("ProductID").ToString)
                If mort IsNot Nothing AndAlso mort.Type.Equals("Mortgage") Then
                    aMortRows.Add(mort)
                End If
            Next
        End If
        Return aMortRows.ToArray(GetType(ClientDataSet.ClientProductsRow))
    End Function

    ''' <summary>
    ''' Adds the mortgage detail row for an existing product, keyed by client ref and product ID,
    ''' with every mortgage option flag off. It returns the same product ID.
    ''' </summary>
    Public Function CreateMort(ByVal productID As String) As String
        Dim br As ClientDataSet.MortgageDetailsRow = DB.MortgageDetails.NewMortgageDetailsRow
        br.ClientRef = m_ClientRef
        br.ID = productID
        br.Offset = False
        br.BTL = False
        br.Cashback = False
        br.Self_Build = False
        br.SelfCert = False
        br.Flexi_Overpay = False
        DB.MortgageDetails.AddMortgageDetailsRow(br)
        Return br.ID
    End Function

    ''' <summary>
    ''' Creates an Enquiry-status new-business mortgage product and its details row, then returns
    ''' that row.
    ''' </summary>
    Public Function CreateMortgageProduct() As ClientDataSet.MortgageDetailsRow

        Dim productID As String
        Dim mortgageDetails As ClientDataSet.MortgageDetailsRow


        productID = CreateProduct("Mortgage",, True, "Enquiry")

        mortgageDetails = DB.MortgageDetails.NewMortgageDetailsRow

        CreateMort(productID)

        ' The row is fetched by its key rather than returned from CreateMort, which only gives
        ' back the ID.
        Return Me.DB.MortgageDetails.FindByClientRefID(Me.ClientRef, productID)

    End Function


    ''' <summary>
    ''' Covers every sale. Unlike GetProductsLive, it has no payment-frequency condition.
    ''' </summary>
    Public Function GetCurrentInsurance() As ClientDataSet.ClientProductsRow()
        Return DB.ClientProducts.Select("type = 'Insurance' and (Status ='Current' or status ='In force')")
    End Function

    ''' <summary>
    ''' Adds the insurance detail row for an existing product with all buildings and contents flags
    ''' off. Country_Advice_Given_In is set only when the user setting isSesame is on.
    ''' </summary>
    Public Function CreateInsurance(ByVal productID As String) As String
        Dim br As ClientDataSet.InsuranceDetailsRow = DB.InsuranceDetails.NewInsuranceDetailsRow
        With br
            .ClientRef = m_ClientRef
            .ID = productID
            .BuildingsAcD = False
            .BuildingsCover = False
            .ContentsAcD = False
            .ContentsCover = False
            If Me.SystemData.UserSettings.isSesame Then
                ' The default country comes from the "CAGI_DefaultItem" setting, falling back to
                ' "UK".
                .Country_Advice_Given_In = Me.SystemData.GetValue("CAGI_DefaultItem", "UK")
            End If
        End With
        DB.InsuranceDetails.AddInsuranceDetailsRow(br)
        Return br.ID
    End Function
    ''' <summary>
    ''' Creates a buildings and contents insurance product from an external record, filling both the
    ''' product row and its insurance details. It can also add a commission and import up to two
    ''' documents.
    ''' </summary>
    Public Sub AddBCInsurance(ByVal BCdetails As NewBCrecord)

        Dim InsProductID As String = Me.CreateProduct("Insurance", , True, "Enquiry")
        Dim iRec As ClientDataSet.InsuranceDetailsRow
        Dim pRec As ClientDataSet.ClientProductsRow

        CreateInsurance(InsProductID)
        pRec = DB.ClientProducts.FindByClientRefID(ClientRef, InsProductID)
        iRec = DB.InsuranceDetails.FindByClientRefID(ClientRef, InsProductID)
        pRec.Basis = "Buildings/Contents"

        With BCdetails
            pRec.Provider = .Provider
            pRec.Payment = .premium
            pRec.Payment_Feq = .premiumFeq
            ' "Proposed" replaces the "Enquiry" status that CreateProduct set.
            pRec.Status = "Proposed"
            pRec.Description = .Notes
            iRec.BuildingsRebuildCost = .buildings_sum_assured
            iRec.BuildingsCover = .buildings_cover
            iRec.BuildingsAcD = .buildings_accidental_damage
            iRec.ContentsCover = .contents_cover
            iRec.ContentsValue = .contents_sum_assured

            ' A commission is added only for a positive value. It comes after CreateProduct, so
            ' the advisor lookup finds the product.
            If .CommissionValue > 0 Then
                Me.CreateCommission(InsProductID, .CommissionValue, "Indemnity")

            End If
            ' The quote document and the quote data file are imported separately; an empty name
            ' skips the import.
            If .filename <> "" Then
                ImportDoc(.filename, .QuoteDescription, InsProductID, "", False, Date.MinValue)
            End If
            If .QuoteDataFile <> "" Then
                ImportDoc(.QuoteDataFile, .QuoteDataEngine, InsProductID, "", False, Date.MinValue)
            End If

            iRec.Address_Line1 = .Address.Addr1
            iRec.Address_Line2 = .Address.Addr2
            iRec.Address_Line3 = .Address.Addr3
            iRec.Address_Line4 = .Address.Addr4
            iRec.Address_PostCode = .Address.AddrPC
            iRec.YearHouseBuilt = .Address.ConstructionYear
            iRec.NumberOfBedrooms = .Address.NumberBedrooms
        End With

        ' A joint client gets the third holder entry and any other client gets the first,
        ' replacing the default that CreateProduct set.
        If Me.isJoint Then
            pRec.Holder = Me.GetHolders(False)(2)
        Else
            pRec.Holder = Me.GetHolders(False)(0)
        End If

    End Sub
    ''' <summary>
    ''' Creates an empty new-business insurance product and its details row and returns both
    ''' together.
    ''' </summary>
    Public Function AddInsurance() As InsuranceData

        Dim InsProductID As String = Me.CreateProduct("Insurance", , True, "Enquiry")
        Dim iRec As ClientDataSet.InsuranceDetailsRow
        Dim pRec As ClientDataSet.ClientProductsRow

        CreateInsurance(InsProductID)
        pRec = DB.ClientProducts.FindByClientRefID(ClientRef, InsProductID)
        iRec = DB.InsuranceDetails.FindByClientRefID(ClientRef, InsProductID)

        Return New InsuranceData With {.Product = pRec, .Insurance = iRec}
    End Function
    ''' <summary>
    ''' Creates a proposed term insurance product from the given values. It also adds a commission
    ''' if InitalComs is positive and imports one document if filename is not empty.
    ''' </summary>
    Public Sub AddTermInsurance(ByVal Provider As String, _
                    ByVal type As String, _
                    ByVal benfitAmount As Integer, _
                    ByVal Term As Integer, _
                    ByVal Premium As Double, _
                    ByVal PremFreq As String, _
                    ByVal InitalComs As Double, _
                    ByVal Waiver As String, _
                    ByVal filename As String, _
                    ByVal filenameDesc As String, _
                    ByVal Holder As String, _
                    ByVal notes As String)

        Dim InsProductID As String = Me.CreateProduct("Insurance", , True, "Enquiry")
        Dim iRec As ClientDataSet.InsuranceDetailsRow
        Dim pRec As ClientDataSet.ClientProductsRow

        CreateInsurance(InsProductID)
        pRec = DB.ClientProducts.FindByClientRefID(ClientRef, InsProductID)
        iRec = DB.InsuranceDetails.FindByClientRefID(ClientRef, InsProductID)

        ' "Mortgage Protection" is stored as the basis "Decreasing Term Assurance"; any other type
        ' is stored as given.
        Select Case type
            Case "Mortgage Protection"
                pRec.Basis = "Decreasing Term Assurance"
            Case Else
                pRec.Basis = type
        End Select
        ' The waiver text is added to the notes on a new line, so it ends up in the product
        ' description.
        If Waiver <> "" Then notes &= vbCrLf & "Waiver : " & Waiver
        ' Holder codes map to GetHolders indexes 0, 1 and 2. Any other code, or any exception
        ' while picking, leaves the default holder from CreateProduct.
        Try
            Select Case Holder
                Case "1", "First"
                    pRec.Holder = Me.GetHolders(False)(0)
                Case "2", "Second"
                    pRec.Holder = Me.GetHolders(False)(1)
                Case "J", "Joint"
                    pRec.Holder = Me.GetHolders(False)(2)
            End Select
        Catch ex As Exception
        End Try

        pRec.Provider = Provider
        pRec.Payment = Premium
        pRec.Payment_Feq = PremFreq
        pRec.Status = "Proposed"
        pRec.Description = notes
        ' The benefit amount is an Integer, so the sum assured is always a whole number.
        iRec.SumAssured = benfitAmount
        iRec.Term = Term

        If InitalComs > 0 Then
            Me.CreateCommission(InsProductID, InitalComs, "Indemnity")
        End If
        If filename <> "" Then
            ImportDoc(filename, filenameDesc, InsProductID, "", False, Date.MinValue)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Reads the first client row, so a client row must be loaded. The comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Function IsClientStatusOpen() As Boolean
        'returns true if the client status is OPEN
        'otherwise false
        Return Me.DB.Client(0).Status = "Open"

    End Function

    ''' <summary>
    ''' Runs checks in order. The first failing check shows a message and returns False with nothing
    ''' changed; if all pass, it sets the new status and returns True.
    ''' </summary>
    Public Function ChangeClientStatus(ByVal newstatus As String, Optional ByVal MultiFactFind As Boolean = False) As Boolean
        Dim NULLDate As Date?
        ' dates to be null when set status 

        If MultiFactFind And _
                    (newstatus = "Abandoned" Or newstatus = "Closed") Then
            ' With multiple fact finds, a client can be closed or abandoned only after every sale
            ' is closed.
            If Me.AtLeastOneSaleIsOpen Then
                dataaccess.msgbox("You cannot close the client until all sales are closed.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "The Key")
                Return False
            End If
        End If


        ' Any new-business product not yet completed blocks every status change, including a
        ' change to "Open".
        Dim NewBusOpen As ClientDataSet.ClientProductsRow() = Me.DB.ClientProducts.Select("newbusiness <> 0 and NewBusinessComplete is null")
        If NewBusOpen.Length > 0 Then
            MsgBox("You cannot change the status until all open products are closed or completed", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, NewBusOpen.Length & " Open product(s)")
            Return False
        End If
        ' Both dates are required for every status change, not only for closing.
        If Me.DB.Client(0).IsLead_ReceivedNull OrElse Me.DB.Client(0).IsInitial_Contact_MadeNull Then
            MsgBox("'Lead Received' and 'Initial Contact Made' are both required", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Missing Data")
            Return False
        End If
        If Me.DB.Client(0).IsLead_ReceivedNull OrElse Me.DB.Client(0).IsInitial_Contact_MadeNull Then
            MsgBox("'Lead Received' and 'Initial Contact Made' are both required", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, NewBusOpen.Length & "Missing Data")
            Return False
        End If

        Select Case newstatus
            Case "Closed", "Abandoned"
                If Me.DB.Client(0).IsLead_ReceivedNull OrElse Me.DB.Client(0).IsInitial_Contact_MadeNull Then
                    MsgBox("'Lead Received' and 'Initial Contact Made' are both required", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Missing Data")
                    Return False
                End If


            ' Reopening means starting a new sale. If the user confirms, the sale milestone dates
            ' are cleared and FactFindReviewed is set to now; if the user cancels, nothing
            ' changes.
            Case "Open"
                If MsgBox("Are you sure you wish to start a new sale", MsgBoxStyle.OkCancel, "Please confirm") = MsgBoxResult.Ok Then
                    ' NULLDate is never assigned, so it holds no value and clears each date.
                    Me.IDDProduced = NULLDate
                    Me.FactFindComplete = NULLDate
                    Me.FactFindReviewed = Now
                    Me.RWLCompleted = NULLDate
                    Me.KFICompleted = NULLDate
                    Me.SourceSelect = NULLDate
                    Me.AppCompleted = NULLDate
                Else
                    Return False
                End If

        End Select


        ' The status is written only after every check has passed.
        Me.DB.Client(0).Status = newstatus
        Return True

    End Function

#Region "Admin Items"

    ''' <summary>
    ''' Returns the product's admin rows ordered by GroupName then ID, optionally limited to
    ''' compliance items. Returns Nothing, not an empty array, when no row matches.
    ''' </summary>
    Public Function GetAdminByProduct(ByVal productID As String, ByVal ComplianceOnly As Boolean) As ClientDataSet.ClientAdminRow()

        Dim selects As DataRow()
        Dim filter As String = "[productid] = " & dbS(productID)

        If ComplianceOnly Then
            filter &= " AND [compliance] = true "
        End If

        selects = Nothing
        If DB.ClientAdmin.Select(filter, "GroupName,ID").Length > 0 Then
            selects = DB.ClientAdmin.Select(filter, "GroupName,ID")
        End If

        Return selects

    End Function

    ''' <summary>
    ''' Marks every admin row in one group of one product for deletion.
    ''' </summary>
    Public Sub DeleteAdminItems(ByVal productID As String, ByVal groupName As String)
        Dim filter As String = "ProductId = " & dbS(productID) & " AND GroupName = " & dbS(groupName)
        For Each carr As ClientDataSet.ClientAdminRow In Me.DB.ClientAdmin.Select(filter)
            carr.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Looks up admin templates by the product's type, the current user's branch and the template
    ''' name. If none is found it shows a message and returns an empty string.
    ''' </summary>
    Private Function GetTemplateID(ByVal templateName As String, ByVal m_ProductRec As ClientDataSet.ClientProductsRow) As String
        Dim templates As DataSet = Me.SystemData.GetAdminTemplates(m_ProductRec.Type, _SystemData.GetUser(m_UserRef).Branch, templateName)
        If IsNothing(templates) OrElse templates.Tables.Count = 0 OrElse templates.Tables(0).Rows.Count = 0 Then
            dataaccess.msgbox("Work list " & templateName & " not found", MsgBoxStyle.Information, "The Key")
            Return ""
        End If
        ' When several templates match, the uid of the first row is used.
        Return templates.Tables(0).Rows(0)("uid")

    End Function

#End Region

End Class
