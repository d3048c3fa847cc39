Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MortgageDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnLoan_Amount As Global.System.Data.DataColumn
        
        Private columnValuation As Global.System.Data.DataColumn
        
        Private columnLTV As Global.System.Data.DataColumn
        
        Private columnDeposit As Global.System.Data.DataColumn
        
        Private columnTerm As Global.System.Data.DataColumn
        
        Private columnRepayment_Method As Global.System.Data.DataColumn
        
        Private columnInterestOnly_Amount As Global.System.Data.DataColumn
        
        Private columnBTL As Global.System.Data.DataColumn
        
        Private columnBTL_Rental_Income As Global.System.Data.DataColumn
        
        Private columnSelfCert As Global.System.Data.DataColumn
        
        Private columnFlexi_Overpay As Global.System.Data.DataColumn
        
        Private columnSelf_Build As Global.System.Data.DataColumn
        
        Private columnOffset As Global.System.Data.DataColumn
        
        Private columnAddress_Line1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line2 As Global.System.Data.DataColumn
        
        Private columnAddress_Line3 As Global.System.Data.DataColumn
        
        Private columnAddress_Line4 As Global.System.Data.DataColumn
        
        Private columnAddress_PostCode As Global.System.Data.DataColumn
        
        Private columnNumberOfBedrooms As Global.System.Data.DataColumn
        
        Private columnYearHouseBuilt As Global.System.Data.DataColumn
        
        Private columnProperty_Type As Global.System.Data.DataColumn
        
        Private columnERP_Details As Global.System.Data.DataColumn
        
        Private columnPortable As Global.System.Data.DataColumn
        
        Private columnEstate_Agent As Global.System.Data.DataColumn
        
        Private columnSolicitor As Global.System.Data.DataColumn
        
        Private columnPackager As Global.System.Data.DataColumn
        
        Private columnSurveyor As Global.System.Data.DataColumn
        
        Private columnOffer_Conditions As Global.System.Data.DataColumn
        
        Private columnSubmissionRef As Global.System.Data.DataColumn
        
        Private columnSubmissionPlatform As Global.System.Data.DataColumn
        
        Private columnSubmissionProgress As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnRateType As Global.System.Data.DataColumn
        
        Private columnCashback As Global.System.Data.DataColumn
        
        Private columnCurrentRate As Global.System.Data.DataColumn
        
        Private columnOffered_Date As Global.System.Data.DataColumn
        
        Private columnExchange_Date As Global.System.Data.DataColumn
        
        Private columnFast_Track As Global.System.Data.DataColumn
        
        Private columnAdverse As Global.System.Data.DataColumn
        
        Private columnSurvey_Date As Global.System.Data.DataColumn
        
        Private columnTarget_Exchange_Date As Global.System.Data.DataColumn
        
        Private columnTieInEndDate As Global.System.Data.DataColumn
        
        Private columnERP_Prepared_To_Pay As Global.System.Data.DataColumn
        
        Private columnRepayment_Vehicle As Global.System.Data.DataColumn
        
        Private columnKeepRepayVehicleOnNewMort As Global.System.Data.DataColumn
        
        Private columnOffPanel As Global.System.Data.DataColumn
        
        Private columnMBL_LenderID As Global.System.Data.DataColumn
        
        Private columnTarget_Completion_Date As Global.System.Data.DataColumn
        
        Private columnTarget_Offered_Date As Global.System.Data.DataColumn
        
        Private columnBusinessType As Global.System.Data.DataColumn
        
        Private columnValuationType As Global.System.Data.DataColumn
        
        Private columnERP_Applicable As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MortgageDetails"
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
        Public ReadOnly Property Loan_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValuationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValuation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LTVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLTV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DepositColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeposit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Repayment_MethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepayment_Method
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InterestOnly_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterestOnly_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BTLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BTL_Rental_IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTL_Rental_Income
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SelfCertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfCert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Flexi_OverpayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlexi_Overpay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Self_BuildColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelf_Build
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OffsetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffset
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_PostCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_PostCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfBedroomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfBedrooms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearHouseBuiltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearHouseBuilt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Property_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProperty_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ERP_DetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERP_Details
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PortableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Estate_AgentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstate_Agent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SolicitorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSolicitor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PackagerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackager
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SurveyorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurveyor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Offer_ConditionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffer_Conditions
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubmissionRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubmissionRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubmissionPlatformColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubmissionPlatform
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubmissionProgressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubmissionProgress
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
        Public ReadOnly Property RateTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRateType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CashbackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashback
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Offered_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffered_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Exchange_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExchange_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fast_TrackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFast_Track
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdverseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdverse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Survey_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurvey_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Target_Exchange_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTarget_Exchange_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TieInEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTieInEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ERP_Prepared_To_PayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERP_Prepared_To_Pay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Repayment_VehicleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepayment_Vehicle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeepRepayVehicleOnNewMortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeepRepayVehicleOnNewMort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OffPanelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffPanel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MBL_LenderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMBL_LenderID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Target_Completion_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTarget_Completion_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Target_Offered_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTarget_Offered_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValuationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValuationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ERP_ApplicableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERP_Applicable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As MortgageDetailsRow
            Get
                Return CType(Me.Rows(index),MortgageDetailsRow)
            End Get
        End Property
        
        Public Event MortgageDetailsRowChanging As MortgageDetailsRowChangeEventHandler
        
        Public Event MortgageDetailsRowChanged As MortgageDetailsRowChangeEventHandler
        
        Public Event MortgageDetailsRowDeleting As MortgageDetailsRowChangeEventHandler
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ClientTasksDataTable
        Inherits Global.System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientTasksDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnUserRef = MyBase.Columns("UserRef")
            Me.columnDateDue = MyBase.Columns("DateDue")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnFurther_Action_Req = MyBase.Columns("Further_Action_Req")
            Me.columnFurther_Action = MyBase.Columns("Further_Action")
            Me.columnFurther_Action_days = MyBase.Columns("Further_Action_days")
            Me.columnFurther_Action_complete = MyBase.Columns("Further_Action_complete")
            Me.columnComplete = MyBase.Columns("Complete")
            Me.columnTime_Spent = MyBase.Columns("Time_Spent")
            Me.columnMessage_To = MyBase.Columns("Message_To")
            Me.columnMessage_Type = MyBase.Columns("Message_Type")
            Me.columnAddress_To = MyBase.Columns("Address_To")
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnAdminRef = MyBase.Columns("AdminRef")
            Me.columnAppointmentUID = MyBase.Columns("AppointmentUID")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnAppointmentLocation = MyBase.Columns("AppointmentLocation")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnProductID = New Global.System.Data.DataColumn("ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnUserRef = New Global.System.Data.DataColumn("UserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRef)
            Me.columnDateDue = New Global.System.Data.DataColumn("DateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDue)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnFurther_Action_Req = New Global.System.Data.DataColumn("Further_Action_Req", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFurther_Action_Req)
            Me.columnFurther_Action = New Global.System.Data.DataColumn("Further_Action", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFurther_Action)
            Me.columnFurther_Action_days = New Global.System.Data.DataColumn("Further_Action_days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFurther_Action_days)
            Me.columnFurther_Action_complete = New Global.System.Data.DataColumn("Further_Action_complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFurther_Action_complete)
            Me.columnComplete = New Global.System.Data.DataColumn("Complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplete)
            Me.columnTime_Spent = New Global.System.Data.DataColumn("Time_Spent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTime_Spent)
            Me.columnMessage_To = New Global.System.Data.DataColumn("Message_To", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage_To)
            Me.columnMessage_Type = New Global.System.Data.DataColumn("Message_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage_Type)
            Me.columnAddress_To = New Global.System.Data.DataColumn("Address_To", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_To)
            Me.columnDocRef = New Global.System.Data.DataColumn("DocRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocRef)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnAdminRef = New Global.System.Data.DataColumn("AdminRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdminRef)
            Me.columnAppointmentUID = New Global.System.Data.DataColumn("AppointmentUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppointmentUID)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnAppointmentLocation = New Global.System.Data.DataColumn("AppointmentLocation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppointmentLocation)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnTaskID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnTaskID.AllowDBNull = false
            Me.columnAppointmentLocation.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClientTasksRow() As ClientTasksRow
            Return CType(Me.NewRow,ClientTasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientTasksRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientTasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ClientTasksRowChangedEvent) Is Nothing) Then
                RaiseEvent ClientTasksRowChanged(Me, New ClientTasksRowChangeEvent(CType(e.Row,ClientTasksRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ClientTasksRowChangingEvent) Is Nothing) Then
                RaiseEvent ClientTasksRowChanging(Me, New ClientTasksRowChangeEvent(CType(e.Row,ClientTasksRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ClientTasksRowDeletedEvent) Is Nothing) Then
                RaiseEvent ClientTasksRowDeleted(Me, New ClientTasksRowChangeEvent(CType(e.Row,ClientTasksRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ClientTasksRowDeletingEvent) Is Nothing) Then
                RaiseEvent ClientTasksRowDeleting(Me, New ClientTasksRowChangeEvent(CType(e.Row,ClientTasksRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClientTasksRow(ByVal row As ClientTasksRow)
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
            attribute2.FixedValue = "ClientTasksDataTable"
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
        
        Public Function FindByClientRefProductIDTaskID(ByVal ClientRef As String, ByVal ProductID As String, ByVal TaskID As String) As ClientTasksRow
            Dim tmp As ClientTasksRow = CType(Me.Rows.Find(New Object() {ClientRef, TaskID}),ClientTasksRow)
            If (ProductID.Trim = String.Empty)  Then
                Return tmp
            Else 
                If ((Not (tmp) Is Nothing) _
                            AndAlso ((Not tmp.IsProductIDNull()) _
                            AndAlso (tmp.ProductID = ProductID))) Then
                    Return tmp
                Else 
                    Return Nothing
                End If
            End If
        End Function
        
    End Class
    
End Class
