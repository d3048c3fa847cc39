' Defines a strongly typed in-memory table of mortgage case records inside ClientDataSet, keyed by
' the pair ClientRef and ID. InitClass builds the column schema and the composite primary key.
' InitVars re-binds the typed column fields by name when the schema already exists, as after
' Clone. Every row comes from NewRow, which routes through NewRowFromBuilder so each row is a
' MortgageDetailsRow; rows then enter the table through AddMortgageDetailsRow and are looked up
' with FindByClientRefID. Row change and delete notifications from the base table are re-raised as
' typed events, and GetTypedTableSchema publishes the table's XML schema type into a caller's
' schema set.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MortgageDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base table's own RowDeleted handling has run,
        ''' carrying the deleted row already cast to MortgageDetailsRow together with its
        ''' DataRowAction.
        ''' </summary>
        Public Event MortgageDetailsRowDeleted As MortgageDetailsRowChangeEventHandler
        
        ''' <summary>
        ''' Attaches a row built with NewMortgageDetailsRow. Rows.Add enforces the table's
        ''' constraints, so a row whose ClientRef/ID pair already exists, or whose key columns are
        ''' null, is rejected with an exception and not added; a row that already belongs to a table
        ''' is also refused by the collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddMortgageDetailsRow(ByVal row As MortgageDetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call. Every numeric, date and flag parameter is
        ''' a value type, so this overload cannot store DBNull in those columns; to leave some
        ''' values empty, use NewMortgageDetailsRow, set only the wanted fields, and add the row
        ''' with the other overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddMortgageDetailsRow(ByVal ClientRef As String, ByVal ID As String, ByVal Loan_Amount As Integer, ByVal Valuation As Integer, ByVal LTV As Single, ByVal Deposit As Integer, ByVal Term As Integer, ByVal Repayment_Method As String, ByVal InterestOnly_Amount As Integer, ByVal BTL As Boolean, ByVal BTL_Rental_Income As Integer, ByVal SelfCert As Boolean, ByVal Flexi_Overpay As Boolean, ByVal Self_Build As Boolean, ByVal Offset As Boolean, ByVal Address_Line1 As String, ByVal Address_Line2 As String, ByVal Address_Line3 As String, ByVal Address_Line4 As String, ByVal Address_PostCode As String, ByVal NumberOfBedrooms As Integer, ByVal YearHouseBuilt As Integer, ByVal Property_Type As String, ByVal ERP_Details As String, ByVal Portable As String, ByVal Estate_Agent As String, ByVal Solicitor As String, ByVal Packager As String, ByVal Surveyor As String, ByVal Offer_Conditions As String, ByVal SubmissionRef As String, ByVal SubmissionPlatform As String, ByVal SubmissionProgress As String, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal RateType As String, ByVal Cashback As Boolean, ByVal CurrentRate As Single, ByVal Offered_Date As Date, ByVal Exchange_Date As Date, ByVal Fast_Track As Boolean, ByVal Adverse As Boolean, ByVal Survey_Date As Date, ByVal Target_Exchange_Date As Date, ByVal TieInEndDate As Date, ByVal ERP_Prepared_To_Pay As String, ByVal Repayment_Vehicle As String, ByVal KeepRepayVehicleOnNewMort As String, ByVal OffPanel As String, ByVal MBL_LenderID As Integer, ByVal Target_Completion_Date As Date, ByVal Target_Offered_Date As Date, ByVal BusinessType As String, ByVal ValuationType As String, ByVal ERP_Applicable As String) As MortgageDetailsRow
            ' NewRow goes through NewRowFromBuilder, so the cast to MortgageDetailsRow succeeds;
            ' the new row is still detached at this point.
            Dim rowMortgageDetailsRow As MortgageDetailsRow = CType(Me.NewRow,MortgageDetailsRow)
            ' Values are positional: element i lands in the i-th column created in InitClass, so
            ' ClientRef goes to column 0 and ID to column 1. Reordering the parameters here or the
            ' columns in InitClass without changing the other writes values into the wrong
            ' columns, or fails when a value cannot be converted to that column's type.
            Dim columnValuesArray() As Object = New Object() {ClientRef, ID, Loan_Amount, Valuation, LTV, Deposit, Term, Repayment_Method, InterestOnly_Amount, BTL, BTL_Rental_Income, SelfCert, Flexi_Overpay, Self_Build, Offset, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Address_PostCode, NumberOfBedrooms, YearHouseBuilt, Property_Type, ERP_Details, Portable, Estate_Agent, Solicitor, Packager, Surveyor, Offer_Conditions, SubmissionRef, SubmissionPlatform, SubmissionProgress, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, RateType, Cashback, CurrentRate, Offered_Date, Exchange_Date, Fast_Track, Adverse, Survey_Date, Target_Exchange_Date, TieInEndDate, ERP_Prepared_To_Pay, Repayment_Vehicle, KeepRepayVehicleOnNewMort, OffPanel, MBL_LenderID, Target_Completion_Date, Target_Offered_Date, BusinessType, ValuationType, ERP_Applicable}
            ' Assigning ItemArray converts each value to its column's type; a value that cannot be
            ' converted raises an exception before the row reaches the table.
            rowMortgageDetailsRow.ItemArray = columnValuesArray
            ' Constraint checks happen here: while constraints are enforced, adding the pair
            ' ('C1','1') a second time raises a ConstraintException on that call, and nothing is
            ' returned.
            Me.Rows.Add(rowMortgageDetailsRow)
            ' The returned row is the live row inside the table, so later edits to it change the
            ' table's data and raise the typed change events.
            Return rowMortgageDetailsRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by the composite primary key declared in InitClass. Returns Nothing when
        ''' no row has that exact pair. Both parts must be supplied in ClientRef-then-ID order,
        ''' because Rows.Find matches the array against the key columns by position.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByClientRefID(ByVal ClientRef As String, ByVal ID As String) As MortgageDetailsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, ID}),MortgageDetailsRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each run directly over the table. The enumerator walks Rows, so each item comes
        ''' back typed as Object holding a MortgageDetailsRow and needs a cast before its typed
        ''' members can be used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Copies the schema without the data. The base Clone creates the new instance through
        ''' CreateInstance and copies the columns and constraints. InitVars then points the clone's
        ''' typed column fields at the clone's own columns, found by name, so those fields do not
        ''' refer to columns of the source table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MortgageDetailsDataTable = CType(MyBase.Clone,MortgageDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this when it needs a fresh instance of the same type, as in
        ''' Clone, so copies stay MortgageDetailsDataTable rather than plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MortgageDetailsDataTable
        End Function
        
        ''' <summary>
        ''' Re-binds each typed column field to the column of the same name already present in
        ''' Columns, as needed after Clone. A missing or renamed column raises nothing here: the
        ''' lookup yields Nothing, and the failure only appears later, where that field is used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Lookup is by name, not by position, so column order does not matter here, unlike in
            ' the AddMortgageDetailsRow value array.
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnID = MyBase.Columns("ID")
            Me.columnLoan_Amount = MyBase.Columns("Loan_Amount")
            Me.columnValuation = MyBase.Columns("Valuation")
            Me.columnLTV = MyBase.Columns("LTV")
            Me.columnDeposit = MyBase.Columns("Deposit")
            Me.columnTerm = MyBase.Columns("Term")
            Me.columnRepayment_Method = MyBase.Columns("Repayment_Method")
            Me.columnInterestOnly_Amount = MyBase.Columns("InterestOnly_Amount")
            Me.columnBTL = MyBase.Columns("BTL")
            Me.columnBTL_Rental_Income = MyBase.Columns("BTL_Rental_Income")
            Me.columnSelfCert = MyBase.Columns("SelfCert")
            Me.columnFlexi_Overpay = MyBase.Columns("Flexi_Overpay")
            Me.columnSelf_Build = MyBase.Columns("Self_Build")
            Me.columnOffset = MyBase.Columns("Offset")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnAddress_PostCode = MyBase.Columns("Address_PostCode")
            Me.columnNumberOfBedrooms = MyBase.Columns("NumberOfBedrooms")
            Me.columnYearHouseBuilt = MyBase.Columns("YearHouseBuilt")
            Me.columnProperty_Type = MyBase.Columns("Property_Type")
            Me.columnERP_Details = MyBase.Columns("ERP_Details")
            Me.columnPortable = MyBase.Columns("Portable")
            Me.columnEstate_Agent = MyBase.Columns("Estate_Agent")
            Me.columnSolicitor = MyBase.Columns("Solicitor")
            Me.columnPackager = MyBase.Columns("Packager")
            Me.columnSurveyor = MyBase.Columns("Surveyor")
            Me.columnOffer_Conditions = MyBase.Columns("Offer_Conditions")
            Me.columnSubmissionRef = MyBase.Columns("SubmissionRef")
            Me.columnSubmissionPlatform = MyBase.Columns("SubmissionPlatform")
            Me.columnSubmissionProgress = MyBase.Columns("SubmissionProgress")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnRateType = MyBase.Columns("RateType")
            Me.columnCashback = MyBase.Columns("Cashback")
            Me.columnCurrentRate = MyBase.Columns("CurrentRate")
            Me.columnOffered_Date = MyBase.Columns("Offered_Date")
            Me.columnExchange_Date = MyBase.Columns("Exchange_Date")
            Me.columnFast_Track = MyBase.Columns("Fast_Track")
            Me.columnAdverse = MyBase.Columns("Adverse")
            Me.columnSurvey_Date = MyBase.Columns("Survey_Date")
            Me.columnTarget_Exchange_Date = MyBase.Columns("Target_Exchange_Date")
            Me.columnTieInEndDate = MyBase.Columns("TieInEndDate")
            Me.columnERP_Prepared_To_Pay = MyBase.Columns("ERP_Prepared_To_Pay")
            Me.columnRepayment_Vehicle = MyBase.Columns("Repayment_Vehicle")
            Me.columnKeepRepayVehicleOnNewMort = MyBase.Columns("KeepRepayVehicleOnNewMort")
            Me.columnOffPanel = MyBase.Columns("OffPanel")
            Me.columnMBL_LenderID = MyBase.Columns("MBL_LenderID")
            Me.columnTarget_Completion_Date = MyBase.Columns("Target_Completion_Date")
            Me.columnTarget_Offered_Date = MyBase.Columns("Target_Offered_Date")
            Me.columnBusinessType = MyBase.Columns("BusinessType")
            Me.columnValuationType = MyBase.Columns("ValuationType")
            Me.columnERP_Applicable = MyBase.Columns("ERP_Applicable")
        End Sub
        
        ''' <summary>
        ''' Defines the whole schema from scratch by creating each column with its .NET type and
        ''' adding it. The Add order fixes every column's ordinal, and that ordinal layout is what
        ''' AddMortgageDetailsRow and ItemArray rely on. Columns are mapped as XML elements, so each
        ''' value is written as a child element when the data is serialized to XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' ClientRef and ID are created first, which gives them ordinals 0 and 1.
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLoan_Amount = New Global.System.Data.DataColumn("Loan_Amount", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan_Amount)
            Me.columnValuation = New Global.System.Data.DataColumn("Valuation", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValuation)
            ' LTV and CurrentRate are Single, so they hold approximate binary fractions; amounts
            ' such as Loan_Amount and Valuation are Int32 and cannot carry fractional parts or
            ' values above Integer.MaxValue.
            Me.columnLTV = New Global.System.Data.DataColumn("LTV", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLTV)
            Me.columnDeposit = New Global.System.Data.DataColumn("Deposit", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeposit)
            Me.columnTerm = New Global.System.Data.DataColumn("Term", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerm)
            Me.columnRepayment_Method = New Global.System.Data.DataColumn("Repayment_Method", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepayment_Method)
            Me.columnInterestOnly_Amount = New Global.System.Data.DataColumn("InterestOnly_Amount", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterestOnly_Amount)
            Me.columnBTL = New Global.System.Data.DataColumn("BTL", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTL)
            Me.columnBTL_Rental_Income = New Global.System.Data.DataColumn("BTL_Rental_Income", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTL_Rental_Income)
            Me.columnSelfCert = New Global.System.Data.DataColumn("SelfCert", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfCert)
            Me.columnFlexi_Overpay = New Global.System.Data.DataColumn("Flexi_Overpay", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlexi_Overpay)
            Me.columnSelf_Build = New Global.System.Data.DataColumn("Self_Build", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelf_Build)
            Me.columnOffset = New Global.System.Data.DataColumn("Offset", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffset)
            Me.columnAddress_Line1 = New Global.System.Data.DataColumn("Address_Line1", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line1)
            Me.columnAddress_Line2 = New Global.System.Data.DataColumn("Address_Line2", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line2)
            Me.columnAddress_Line3 = New Global.System.Data.DataColumn("Address_Line3", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line3)
            Me.columnAddress_Line4 = New Global.System.Data.DataColumn("Address_Line4", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line4)
            Me.columnAddress_PostCode = New Global.System.Data.DataColumn("Address_PostCode", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_PostCode)
            Me.columnNumberOfBedrooms = New Global.System.Data.DataColumn("NumberOfBedrooms", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfBedrooms)
            Me.columnYearHouseBuilt = New Global.System.Data.DataColumn("YearHouseBuilt", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearHouseBuilt)
            Me.columnProperty_Type = New Global.System.Data.DataColumn("Property_Type", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProperty_Type)
            Me.columnERP_Details = New Global.System.Data.DataColumn("ERP_Details", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERP_Details)
            Me.columnPortable = New Global.System.Data.DataColumn("Portable", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortable)
            Me.columnEstate_Agent = New Global.System.Data.DataColumn("Estate_Agent", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstate_Agent)
            Me.columnSolicitor = New Global.System.Data.DataColumn("Solicitor", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSolicitor)
            Me.columnPackager = New Global.System.Data.DataColumn("Packager", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackager)
            Me.columnSurveyor = New Global.System.Data.DataColumn("Surveyor", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSurveyor)
            Me.columnOffer_Conditions = New Global.System.Data.DataColumn("Offer_Conditions", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffer_Conditions)
            Me.columnSubmissionRef = New Global.System.Data.DataColumn("SubmissionRef", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubmissionRef)
            Me.columnSubmissionPlatform = New Global.System.Data.DataColumn("SubmissionPlatform", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubmissionPlatform)
            Me.columnSubmissionProgress = New Global.System.Data.DataColumn("SubmissionProgress", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubmissionProgress)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnRateType = New Global.System.Data.DataColumn("RateType", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRateType)
            Me.columnCashback = New Global.System.Data.DataColumn("Cashback", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashback)
            Me.columnCurrentRate = New Global.System.Data.DataColumn("CurrentRate", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentRate)
            Me.columnOffered_Date = New Global.System.Data.DataColumn("Offered_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffered_Date)
            Me.columnExchange_Date = New Global.System.Data.DataColumn("Exchange_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExchange_Date)
            Me.columnFast_Track = New Global.System.Data.DataColumn("Fast_Track", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFast_Track)
            Me.columnAdverse = New Global.System.Data.DataColumn("Adverse", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdverse)
            Me.columnSurvey_Date = New Global.System.Data.DataColumn("Survey_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSurvey_Date)
            Me.columnTarget_Exchange_Date = New Global.System.Data.DataColumn("Target_Exchange_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarget_Exchange_Date)
            Me.columnTieInEndDate = New Global.System.Data.DataColumn("TieInEndDate", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTieInEndDate)
            Me.columnERP_Prepared_To_Pay = New Global.System.Data.DataColumn("ERP_Prepared_To_Pay", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERP_Prepared_To_Pay)
            Me.columnRepayment_Vehicle = New Global.System.Data.DataColumn("Repayment_Vehicle", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepayment_Vehicle)
            Me.columnKeepRepayVehicleOnNewMort = New Global.System.Data.DataColumn("KeepRepayVehicleOnNewMort", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeepRepayVehicleOnNewMort)
            Me.columnOffPanel = New Global.System.Data.DataColumn("OffPanel", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffPanel)
            Me.columnMBL_LenderID = New Global.System.Data.DataColumn("MBL_LenderID", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMBL_LenderID)
            Me.columnTarget_Completion_Date = New Global.System.Data.DataColumn("Target_Completion_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarget_Completion_Date)
            Me.columnTarget_Offered_Date = New Global.System.Data.DataColumn("Target_Offered_Date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarget_Offered_Date)
            Me.columnBusinessType = New Global.System.Data.DataColumn("BusinessType", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessType)
            Me.columnValuationType = New Global.System.Data.DataColumn("ValuationType", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValuationType)
            Me.columnERP_Applicable = New Global.System.Data.DataColumn("ERP_Applicable", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERP_Applicable)
            ' Declares ClientRef plus ID as the table's primary key; the final True makes it the
            ' key. Rows.Find in FindByClientRefID needs this key. The pair must be unique, so
            ' ('C1','1') and ('C1','2') can coexist, but a second ('C1','1') is refused.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey9", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnID}, true))
            ' Key columns reject DBNull. A row from NewMortgageDetailsRow starts with both key
            ' columns null, so ClientRef and ID must be assigned before the row is added, or the
            ' add fails.
            Me.columnClientRef.AllowDBNull = false
            Me.columnID.AllowDBNull = false
            ' Only ERP_Applicable gets a length limit; every other string column keeps the default
            ' of no limit. A value longer than three characters, such as 'Maybe' at five, is
            ' rejected with an exception rather than truncated.
            Me.columnERP_Applicable.MaxLength = 3
        End Sub
        
        ''' <summary>
        ''' Creates a detached, empty row with this table's schema. Until it is passed to
        ''' AddMortgageDetailsRow, it does not belong to Rows, FindByClientRefID cannot find it, and
        ''' it raises no typed row events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewMortgageDetailsRow() As MortgageDetailsRow
            Return CType(Me.NewRow,MortgageDetailsRow)
        End Function
        
        ''' <summary>
        ''' Row factory used by NewRow whenever the base table creates a row. Returning
        ''' MortgageDetailsRow here is what makes every cast to that type in this class valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MortgageDetailsRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class to use, for instance when it creates typed row
        ''' arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MortgageDetailsRow)
        End Function
        
        ''' <summary>
        ''' Base handling runs first, so untyped RowChanged handlers see the change before typed
        ''' ones. The event's backing delegate is checked so that the wrapper event object is only
        ''' allocated when someone has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MortgageDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent MortgageDetailsRowChanged(Me, New MortgageDetailsRowChangeEvent(CType(e.Row,MortgageDetailsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a change is committed. A handler that throws here stops the change, because
        ''' the exception propagates out of the base change pipeline.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MortgageDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent MortgageDetailsRowChanging(Me, New MortgageDetailsRowChangeEvent(CType(e.Row,MortgageDetailsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion. For a row marked Deleted, its current values can no longer be
        ''' read, so handlers must read the Original version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MortgageDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent MortgageDetailsRowDeleted(Me, New MortgageDetailsRowChangeEvent(CType(e.Row,MortgageDetailsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a row is deleted, while its current values are still readable; this is the
        ''' point where handlers can inspect the row being removed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MortgageDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent MortgageDetailsRowDeleting(Me, New MortgageDetailsRowChangeEvent(CType(e.Row,MortgageDetailsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright. Calling Delete on the row would leave it
        ''' in the Deleted state; removing it this way leaves no pending delete for a later adapter
        ''' update to send.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveMortgageDetailsRow(ByVal row As MortgageDetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Produces the XML Schema complex type that describes this table, and ensures the
        ''' containing dataset's schema is present in xs. The type is a sequence of an inline-schema
        ''' part and a diffgram part, with fixed attributes naming the dataset namespace and the
        ''' table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A throwaway ClientDataSet supplies the namespace and the serializable schema; its
            ' data is not used.
            Dim ds As ClientDataSet = New ClientDataSet
            ' First particle: zero or more elements from the XML Schema namespace, leaving room
            ' for an inline schema. Lax means these elements are validated only when a schema for
            ' them is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second particle: exactly one element from the diffgram namespace, since MaxOccurs
            ' stays at its default of one.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MortgageDetailsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Before adding the dataset's schema, checks whether xs already holds an identical one
            ' for the same target namespace, so repeated calls do not add duplicate copies.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' s1 receives the candidate's serialized bytes once; each existing schema is
                    ' serialized into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is truncated before each write; otherwise bytes from a longer earlier
                        ' schema would remain and distort the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap filter; bytes are compared one by one only when
                        ' the lengths match.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' ReadByte advances both streams together, and the loop stops at the
                            ' first differing byte or at the end of s1. For two 500-byte streams
                            ' that differ at byte 120, the loop exits with Position 121, not 500,
                            ' and the next schema is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so the schema is
                            ' already present and the type is returned without adding anything;
                            ' the Finally block still closes both streams.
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
            ' Reached when xs had no schema for that namespace, or none of them was
            ' byte-identical, so the dataset's schema is added before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
