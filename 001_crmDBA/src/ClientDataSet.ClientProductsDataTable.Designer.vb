Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnProvider As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnBasis As Global.System.Data.DataColumn
        
        Private columnBasisSubType As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnApplication_Date As Global.System.Data.DataColumn
        
        Private columnEffective_Date As Global.System.Data.DataColumn
        
        Private columnContract_Number As Global.System.Data.DataColumn
        
        Private columnPayment As Global.System.Data.DataColumn
        
        Private columnPayment_Feq As Global.System.Data.DataColumn
        
        Private columnAdvisor As Global.System.Data.DataColumn
        
        Private columnAdvisor_Split As Global.System.Data.DataColumn
        
        Private columnAdvisor2 As Global.System.Data.DataColumn
        
        Private columnAdvisor2_Split As Global.System.Data.DataColumn
        
        Private columnIntroducer As Global.System.Data.DataColumn
        
        Private columnIntroducer_Split As Global.System.Data.DataColumn
        
        Private columnHolder As Global.System.Data.DataColumn
        
        Private columnNext_Review_Date As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnNewBusiness As Global.System.Data.DataColumn
        
        Private columnNewBusinessComplete As Global.System.Data.DataColumn
        
        Private columnCompliance_Template As Global.System.Data.DataColumn
        
        Private columnCompliance_Complete As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnAdvised_Sale As Global.System.Data.DataColumn
        
        Private columnEndDate As Global.System.Data.DataColumn
        
        Private columnBenefitEndDate As Global.System.Data.DataColumn
        
        Private columnSalesValue As Global.System.Data.DataColumn
        
        Private columnHighRisk As Global.System.Data.DataColumn
        
        Private columnCompliance_Flagged As Global.System.Data.DataColumn
        
        Private columnFlagStatus As Global.System.Data.DataColumn
        
        Private columnCommissionAmount As Global.System.Data.DataColumn
        
        Private columnProviderRef As Global.System.Data.DataColumn
        
        Private columnRegulated As Global.System.Data.DataColumn
        
        Private columnCommission_Retained As Global.System.Data.DataColumn
        
        Private columnCompliance_Actions_Complete As Global.System.Data.DataColumn
        
        Private columnCompliance_Actions_Req As Global.System.Data.DataColumn
        
        Private columnCompliance_AuditUID As Global.System.Data.DataColumn
        
        Private columnNPWcode As Global.System.Data.DataColumn
        
        Private columnPrev_EndDate As Global.System.Data.DataColumn
        
        Private columnCompliance_FlagReason As Global.System.Data.DataColumn
        
        Private columnCompliance_CheckBy As Global.System.Data.DataColumn
        
        Private columnIntroducer_Payment As Global.System.Data.DataColumn
        
        Private columnProductPipeline As Global.System.Data.DataColumn
        
        Private columnCaseReference As Global.System.Data.DataColumn
        
        Private columnCompliance_Actions_Requested As Global.System.Data.DataColumn
        
        Private columnReplacesProductRef As Global.System.Data.DataColumn
        
        Private columnLockDateTime As Global.System.Data.DataColumn
        
        Private columnLockedBy As Global.System.Data.DataColumn
        
        Private columnIntroductionGrade As Global.System.Data.DataColumn
        
        Private columnApplicationData_ComparisonRef As Global.System.Data.DataColumn
        
        Private columnApplicationData_Integration As Global.System.Data.DataColumn
        
        Private columnApplicationData_ProductID As Global.System.Data.DataColumn
        
        Private columnApplicationData_QuoteRef As Global.System.Data.DataColumn
        
        Private columnApplicationData_TheirServiceId As Global.System.Data.DataColumn
        
        Private columnApplicationData_ComparisonProductID As Global.System.Data.DataColumn
        
        Private columnProviderId As Global.System.Data.DataColumn
        
        Private columnReplaceWithNew As Global.System.Data.DataColumn
        
        Private columnSourcingSystemID As Global.System.Data.DataColumn
        
        Private columnSesameSaleID As Global.System.Data.DataColumn
        
        Private columnCorporateSubmissionStatusCode As Global.System.Data.DataColumn
        
        Private columnCorporateReference As Global.System.Data.DataColumn
        
        Private columnApplicationData_ComparisonAdviceProcessID As Global.System.Data.DataColumn
        
        Private columnDescription_Short As Global.System.Data.DataColumn
        
        Private columnSalesInfoUID As Global.System.Data.DataColumn
        
        Private columnVExValuationInstructionSent As Global.System.Data.DataColumn
        
        Private columnVExValuationInstructionCreated As Global.System.Data.DataColumn
        
        Private columnAdvisor1_Payment As Global.System.Data.DataColumn
        
        Private columnAdvisor2_Payment As Global.System.Data.DataColumn
        
        Private columnGrossCommission As Global.System.Data.DataColumn
        
        Private columnNotTakenUpDate As Global.System.Data.DataColumn
        
        Private columnReasonForClosing As Global.System.Data.DataColumn
        
        Private columnCorporateProductCode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ClientProducts"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvider
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BasisSubTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasisSubType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Application_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplication_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Effective_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffective_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contract_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContract_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Payment_FeqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment_Feq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor2_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor2_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntroducerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Introducer_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHolder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Next_Review_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNext_Review_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewBusinessCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewBusinessComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_TemplateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Template
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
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
        Public ReadOnly Property Advised_SaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvised_Sale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighRiskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHighRisk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_FlaggedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Flagged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlagStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlagStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommissionAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommissionAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProviderRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RegulatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegulated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_RetainedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Retained
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Actions_CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Actions_Complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Actions_ReqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Actions_Req
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_AuditUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_AuditUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NPWcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPWcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_EndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_FlagReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_FlagReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_CheckByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_CheckBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Introducer_PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer_Payment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductPipelineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductPipeline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaseReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaseReference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Actions_RequestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Actions_Requested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReplacesProductRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacesProductRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockedBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntroductionGradeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroductionGrade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_ComparisonRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_ComparisonRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_IntegrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_Integration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_ProductID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_QuoteRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_QuoteRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_TheirServiceIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_TheirServiceId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_ComparisonProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_ComparisonProductID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProviderId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReplaceWithNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplaceWithNew
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourcingSystemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourcingSystemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SesameSaleIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSesameSaleID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateSubmissionStatusCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateSubmissionStatusCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateReference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationData_ComparisonAdviceProcessIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationData_ComparisonAdviceProcessID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Description_ShortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription_Short
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VExValuationInstructionSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVExValuationInstructionSent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VExValuationInstructionCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVExValuationInstructionCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor1_PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor1_Payment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor2_PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor2_Payment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GrossCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossCommission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotTakenUpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotTakenUpDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReasonForClosingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReasonForClosing
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateProductCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateProductCode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientProductsRow
            Get
                Return CType(Me.Rows(index),ClientProductsRow)
            End Get
        End Property
        
        Public Event ClientProductsRowChanging As ClientProductsRowChangeEventHandler
        
        Public Event ClientProductsRowChanged As ClientProductsRowChangeEventHandler
        
        Public Event ClientProductsRowDeleting As ClientProductsRowChangeEventHandler
        
        Public Event ClientProductsRowDeleted As ClientProductsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClientProductsRow(ByVal row As ClientProductsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClientProductsRow(ByVal ClientRef As String, ByVal ID As String, ByVal Provider As String, ByVal Type As String, ByVal Basis As String, ByVal BasisSubType As String, ByVal Status As String, ByVal Application_Date As Date, ByVal Effective_Date As Date, ByVal Contract_Number As String, ByVal Payment As Double, ByVal Payment_Feq As String, ByVal Advisor As String, ByVal Advisor_Split As String, ByVal Advisor2 As String, ByVal Advisor2_Split As Single, ByVal Introducer As String, ByVal Introducer_Split As Single, ByVal Holder As String, ByVal Next_Review_Date As Date, ByVal Notes As String, ByVal Description As String, ByVal NewBusiness As Boolean, ByVal NewBusinessComplete As Date, ByVal Compliance_Template As String, ByVal Compliance_Complete As Date, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Advised_Sale As String, ByVal EndDate As Date, ByVal BenefitEndDate As Date, ByVal SalesValue As Double, ByVal HighRisk As Boolean, ByVal Compliance_Flagged As Boolean, ByVal FlagStatus As String, ByVal CommissionAmount As Double, ByVal ProviderRef As String, ByVal Regulated As String, ByVal Commission_Retained As Double, ByVal Compliance_Actions_Complete As Date, ByVal Compliance_Actions_Req As String, ByVal Compliance_AuditUID As String, ByVal NPWcode As String, ByVal Prev_EndDate As Date, ByVal Compliance_FlagReason As String, ByVal Compliance_CheckBy As String, ByVal Introducer_Payment As String, ByVal ProductPipeline As String, ByVal CaseReference As String, ByVal Compliance_Actions_Requested As Date, ByVal ReplacesProductRef As String, ByVal LockDateTime As Date, ByVal LockedBy As String, ByVal IntroductionGrade As Long, ByVal ApplicationData_ComparisonRef As String, ByVal ApplicationData_Integration As String, ByVal ApplicationData_ProductID As String, ByVal ApplicationData_QuoteRef As String, ByVal ApplicationData_TheirServiceId As String, ByVal ApplicationData_ComparisonProductID As String, ByVal ProviderId As String, ByVal ReplaceWithNew As Boolean, ByVal SourcingSystemID As Integer, ByVal SesameSaleID As Integer, ByVal CorporateSubmissionStatusCode As Integer, ByVal CorporateReference As String, ByVal ApplicationData_ComparisonAdviceProcessID As String, ByVal Description_Short As String, ByVal SalesInfoUID As String, ByVal VExValuationInstructionSent As Date, ByVal VExValuationInstructionCreated As Date, ByVal Advisor1_Payment As Decimal, ByVal Advisor2_Payment As Decimal, ByVal GrossCommission As Decimal, ByVal NotTakenUpDate As Date, ByVal ReasonForClosing As String, ByVal CorporateProductCode As String) As ClientProductsRow
            Dim rowClientProductsRow As ClientProductsRow = CType(Me.NewRow,ClientProductsRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, ID, Provider, Type, Basis, BasisSubType, Status, Application_Date, Effective_Date, Contract_Number, Payment, Payment_Feq, Advisor, Advisor_Split, Advisor2, Advisor2_Split, Introducer, Introducer_Split, Holder, Next_Review_Date, Notes, Description, NewBusiness, NewBusinessComplete, Compliance_Template, Compliance_Complete, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Advised_Sale, EndDate, BenefitEndDate, SalesValue, HighRisk, Compliance_Flagged, FlagStatus, CommissionAmount, ProviderRef, Regulated, Commission_Retained, Compliance_Actions_Complete, Compliance_Actions_Req, Compliance_AuditUID, NPWcode, Prev_EndDate, Compliance_FlagReason, Compliance_CheckBy, Introducer_Payment, ProductPipeline, CaseReference, Compliance_Actions_Requested, ReplacesProductRef, LockDateTime, LockedBy, IntroductionGrade, ApplicationData_ComparisonRef, ApplicationData_Integration, ApplicationData_ProductID, ApplicationData_QuoteRef, ApplicationData_TheirServiceId, ApplicationData_ComparisonProductID, ProviderId, ReplaceWithNew, SourcingSystemID, SesameSaleID, CorporateSubmissionStatusCode, CorporateReference, ApplicationData_ComparisonAdviceProcessID, Description_Short, SalesInfoUID, VExValuationInstructionSent, VExValuationInstructionCreated, Advisor1_Payment, Advisor2_Payment, GrossCommission, NotTakenUpDate, ReasonForClosing, CorporateProductCode}
            rowClientProductsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClientProductsRow)
            Return rowClientProductsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefID(ByVal ClientRef As String, ByVal ID As String) As ClientProductsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, ID}),ClientProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClientProductsDataTable = CType(MyBase.Clone,ClientProductsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientProductsDataTable
        End Function
        
    End Class
    
End Class
