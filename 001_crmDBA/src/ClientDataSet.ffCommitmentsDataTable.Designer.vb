Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffMortgageDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnPref_UpperLimitOnCosts = New Global.System.Data.DataColumn("Pref_UpperLimitOnCosts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_UpperLimitOnCosts)
            Me.columnPref_UpperLimitOnCostsText = New Global.System.Data.DataColumn("Pref_UpperLimitOnCostsText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_UpperLimitOnCostsText)
            Me.columnPref_FixCosts = New Global.System.Data.DataColumn("Pref_FixCosts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_FixCosts)
            Me.columnPref_FixCostsText = New Global.System.Data.DataColumn("Pref_FixCostsText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_FixCostsText)
            Me.columnPref_Cashback = New Global.System.Data.DataColumn("Pref_Cashback", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_Cashback)
            Me.columnPref_CashbackText = New Global.System.Data.DataColumn("Pref_CashbackText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_CashbackText)
            Me.columnPref_No_ERC = New Global.System.Data.DataColumn("Pref_No_ERC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERC)
            Me.columnPref_No_ERCText = New Global.System.Data.DataColumn("Pref_No_ERCText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERCText)
            Me.columnPref_No_ERC_TieIn = New Global.System.Data.DataColumn("Pref_No_ERC_TieIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERC_TieIn)
            Me.columnPref_No_ERC_TieInText = New Global.System.Data.DataColumn("Pref_No_ERC_TieInText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERC_TieInText)
            Me.columnPref_No_HLC = New Global.System.Data.DataColumn("Pref_No_HLC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_HLC)
            Me.columnPref_No_HLCText = New Global.System.Data.DataColumn("Pref_No_HLCText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_HLCText)
            Me.columnPref_Speed = New Global.System.Data.DataColumn("Pref_Speed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_Speed)
            Me.columnPref_SpeedText = New Global.System.Data.DataColumn("Pref_SpeedText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_SpeedText)
            Me.columnPref_AddFees = New Global.System.Data.DataColumn("Pref_AddFees", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_AddFees)
            Me.columnPref_AddFeeText = New Global.System.Data.DataColumn("Pref_AddFeeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_AddFeeText)
            Me.columnPref_VaryPayment = New Global.System.Data.DataColumn("Pref_VaryPayment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_VaryPayment)
            Me.columnPref_VaryPaymentText = New Global.System.Data.DataColumn("Pref_VaryPaymentText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_VaryPaymentText)
            Me.columnPref_LinkSavings = New Global.System.Data.DataColumn("Pref_LinkSavings", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_LinkSavings)
            Me.columnPref_LinkSavingsText = New Global.System.Data.DataColumn("Pref_LinkSavingsText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_LinkSavingsText)
            Me.columnPref_IncomeChange = New Global.System.Data.DataColumn("Pref_IncomeChange", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_IncomeChange)
            Me.columnPref_IncomeChangeText = New Global.System.Data.DataColumn("Pref_IncomeChangeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_IncomeChangeText)
            Me.columnPref_ExpendChange = New Global.System.Data.DataColumn("Pref_ExpendChange", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_ExpendChange)
            Me.columnPref_ExpendChangeText = New Global.System.Data.DataColumn("Pref_ExpendChangeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_ExpendChangeText)
            Me.columnPref_PayOff = New Global.System.Data.DataColumn("Pref_PayOff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_PayOff)
            Me.columnPref_PayOffText = New Global.System.Data.DataColumn("Pref_PayOffText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_PayOffText)
            Me.columnPref_MoveHome = New Global.System.Data.DataColumn("Pref_MoveHome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_MoveHome)
            Me.columnPref_MoveHomeText = New Global.System.Data.DataColumn("Pref_MoveHomeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_MoveHomeText)
            Me.columnPref_ConcernedAboutRatesMovements = New Global.System.Data.DataColumn("Pref_ConcernedAboutRatesMovements", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_ConcernedAboutRatesMovements)
            Me.columnPref_ConcernedAboutRatesMovementsText = New Global.System.Data.DataColumn("Pref_ConcernedAboutRatesMovementsText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_ConcernedAboutRatesMovementsText)
            Me.columnAttitude_InterestOnly = New Global.System.Data.DataColumn("Attitude_InterestOnly", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttitude_InterestOnly)
            Me.columnAttitude_NoRepaymentMethod = New Global.System.Data.DataColumn("Attitude_NoRepaymentMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttitude_NoRepaymentMethod)
            Me.columnAttitude_Repayment = New Global.System.Data.DataColumn("Attitude_Repayment", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttitude_Repayment)
            Me.columnLoan_Purpose = New Global.System.Data.DataColumn("Loan_Purpose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan_Purpose)
            Me.columnValuation = New Global.System.Data.DataColumn("Valuation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValuation)
            Me.columnPurchase_Price = New Global.System.Data.DataColumn("Purchase_Price", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchase_Price)
            Me.columnLoan_Amount = New Global.System.Data.DataColumn("Loan_Amount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan_Amount)
            Me.columnInterestOnly_Amount = New Global.System.Data.DataColumn("InterestOnly_Amount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterestOnly_Amount)
            Me.columnTerm = New Global.System.Data.DataColumn("Term", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerm)
            Me.columnDeposit = New Global.System.Data.DataColumn("Deposit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeposit)
            Me.columnDeposit_Source = New Global.System.Data.DataColumn("Deposit_Source", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeposit_Source)
            Me.columnProve_Income_1 = New Global.System.Data.DataColumn("Prove_Income_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProve_Income_1)
            Me.columnProve_Income_2 = New Global.System.Data.DataColumn("Prove_Income_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProve_Income_2)
            Me.columnExist_Lender = New Global.System.Data.DataColumn("Exist_Lender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExist_Lender)
            Me.columnBTL_ExpectedRentalIncome = New Global.System.Data.DataColumn("BTL_ExpectedRentalIncome", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTL_ExpectedRentalIncome)
            Me.columnBTL_TenantType = New Global.System.Data.DataColumn("BTL_TenantType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTL_TenantType)
            Me.columnAdditionalBorrowingAmount = New Global.System.Data.DataColumn("AdditionalBorrowingAmount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditionalBorrowingAmount)
            Me.columnAdditionalBorrowingReason = New Global.System.Data.DataColumn("AdditionalBorrowingReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditionalBorrowingReason)
            Me.columnPref_Discount = New Global.System.Data.DataColumn("Pref_Discount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_Discount)
            Me.columnPref_DiscountText = New Global.System.Data.DataColumn("Pref_DiscountText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_DiscountText)
            Me.columnPref_No_ERC_OnOverPay = New Global.System.Data.DataColumn("Pref_No_ERC_OnOverPay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERC_OnOverPay)
            Me.columnPref_No_ERC_OnOverPayText = New Global.System.Data.DataColumn("Pref_No_ERC_OnOverPayText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPref_No_ERC_OnOverPayText)
            Me.columnEquityAvailable = New Global.System.Data.DataColumn("EquityAvailable", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEquityAvailable)
            Me.columnCostOfMoving = New Global.System.Data.DataColumn("CostOfMoving", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostOfMoving)
            Me.columnSalesInfoUID = New Global.System.Data.DataColumn("SalesInfoUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInfoUID)
            Me.columnAdditionalBorrowing = New Global.System.Data.DataColumn("AdditionalBorrowing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditionalBorrowing)
            Me.columnEst_Monthly_Repayment = New Global.System.Data.DataColumn("Est_Monthly_Repayment", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEst_Monthly_Repayment)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey16", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnDeposit_Source.MaxLength = 100
            Me.columnAdditionalBorrowingReason.MaxLength = 100
            Me.columnPref_No_ERC_OnOverPay.MaxLength = 3
            Me.columnPref_No_ERC_OnOverPayText.MaxLength = 100
            Me.columnAdditionalBorrowing.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewffMortgageRow() As ffMortgageRow
            Return CType(Me.NewRow,ffMortgageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ffMortgageRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ffMortgageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ffMortgageRowChanged(Me, New ffMortgageRowChangeEvent(CType(e.Row,ffMortgageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ffMortgageRowChanging(Me, New ffMortgageRowChangeEvent(CType(e.Row,ffMortgageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ffMortgageRowDeleted(Me, New ffMortgageRowChangeEvent(CType(e.Row,ffMortgageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ffMortgageRowDeleting(Me, New ffMortgageRowChangeEvent(CType(e.Row,ffMortgageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveffMortgageRow(ByVal row As ffMortgageRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ClientDataSet = New ClientDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ffMortgageDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ffCommitmentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnClient As Global.System.Data.DataColumn
        
        Private columnPayment As Global.System.Data.DataColumn
        
        Private columnAmount_Outstanding As Global.System.Data.DataColumn
        
        Private columnMonths_remaining As Global.System.Data.DataColumn
        
        Private columnCC_Repaid_Each_Month As Global.System.Data.DataColumn
        
        Private columnToBeRepaidWithMortgage As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnToBeRepaidBeforeCompletion As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ffCommitments"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Amount_OutstandingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount_Outstanding
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Months_remainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMonths_remaining
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CC_Repaid_Each_MonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_Repaid_Each_Month
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToBeRepaidWithMortgageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToBeRepaidWithMortgage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToBeRepaidBeforeCompletionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToBeRepaidBeforeCompletion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ffCommitmentsRow
            Get
                Return CType(Me.Rows(index),ffCommitmentsRow)
            End Get
        End Property
        
        Public Event ffCommitmentsRowChanging As ffCommitmentsRowChangeEventHandler
        
        Public Event ffCommitmentsRowChanged As ffCommitmentsRowChangeEventHandler
        
        Public Event ffCommitmentsRowDeleting As ffCommitmentsRowChangeEventHandler
        
        Public Event ffCommitmentsRowDeleted As ffCommitmentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddffCommitmentsRow(ByVal row As ffCommitmentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddffCommitmentsRow( _
                    ByVal ClientRef As String,  _
                    ByVal UID As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Description As String,  _
                    ByVal Client As String,  _
                    ByVal Payment As Double,  _
                    ByVal Amount_Outstanding As Integer,  _
                    ByVal Months_remaining As Integer,  _
                    ByVal CC_Repaid_Each_Month As Boolean,  _
                    ByVal ToBeRepaidWithMortgage As Boolean,  _
                    ByVal Company As String,  _
                    ByVal ToBeRepaidBeforeCompletion As Boolean) As ffCommitmentsRow
            Dim rowffCommitmentsRow As ffCommitmentsRow = CType(Me.NewRow,ffCommitmentsRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, Description, Client, Payment, Amount_Outstanding, Months_remaining, CC_Repaid_Each_Month, ToBeRepaidWithMortgage, Company, ToBeRepaidBeforeCompletion}
            rowffCommitmentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowffCommitmentsRow)
            Return rowffCommitmentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ffCommitmentsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ffCommitmentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ffCommitmentsDataTable = CType(MyBase.Clone,ffCommitmentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ffCommitmentsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnClient = MyBase.Columns("Client")
            Me.columnPayment = MyBase.Columns("Payment")
            Me.columnAmount_Outstanding = MyBase.Columns("Amount_Outstanding")
            Me.columnMonths_remaining = MyBase.Columns("Months_remaining")
            Me.columnCC_Repaid_Each_Month = MyBase.Columns("CC_Repaid_Each_Month")
            Me.columnToBeRepaidWithMortgage = MyBase.Columns("ToBeRepaidWithMortgage")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnToBeRepaidBeforeCompletion = MyBase.Columns("ToBeRepaidBeforeCompletion")
        End Sub
        
    End Class
    
End Class
