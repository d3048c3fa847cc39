' Defines the typed SalesInfo table inside ClientDataSet: 33 typed columns keyed on ClientRef plus
' UID, with accessors, typed add, find and remove helpers, typed row events and an XML schema
' hook. The public constructor builds the columns through InitClass. The serialization and clone
' paths get their columns from the base class and then call InitVars to bind the column fields by
' name, so those names must match the ones InitClass uses. Rows are created as SalesInfoRow
' through NewRowFromBuilder, which is what lets the indexer, finder and event overrides cast
' safely. GetTypedTableSchema gives the XML serializer a wrapper type and adds the dataset schema
' to the caller's schema set only when no matching schema is found there.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Serializable works with the protected serialization constructor, and
    ''' XmlSchemaProviderAttribute tells the XML serializer to call the shared GetTypedTableSchema
    ''' method below rather than infer a schema from the public members.
    ''' </summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SalesInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field holds the DataColumn object in this table's Columns collection.
        ''' InitClass fills the fields when it creates the columns, and InitVars refills them by
        ''' name after deserialization or cloning.
        ''' </summary>
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnSale_Complete As Global.System.Data.DataColumn
        
        Private columnMortgage As Global.System.Data.DataColumn
        
        Private columnHome As Global.System.Data.DataColumn
        
        Private columnTerm As Global.System.Data.DataColumn
        
        Private columnASU As Global.System.Data.DataColumn
        
        Private columnClientFee As Global.System.Data.DataColumn
        
        Private columnLender As Global.System.Data.DataColumn
        
        Private columnClosed_NPW As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' UID and ClientRef together form the primary key set up in InitClass, and neither column
        ''' accepts DBNull.
        ''' </summary>
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnMortgagePayment As Global.System.Data.DataColumn
        
        Private columnTermAssurance_1 As Global.System.Data.DataColumn
        
        Private columnTermAssurance_2 As Global.System.Data.DataColumn
        
        Private columnASUPremium As Global.System.Data.DataColumn
        
        Private columnBCPremium As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Status is limited to 10 characters by InitClass, so longer values are rejected when they
        ''' are assigned to a row.
        ''' </summary>
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnFactFindType As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnCIDProduced As Global.System.Data.DataColumn
        
        Private columnIDDProduced As Global.System.Data.DataColumn
        
        Private columnFactFindComplete As Global.System.Data.DataColumn
        
        Private columnSourceSelect As Global.System.Data.DataColumn
        
        Private columnKFICompleted As Global.System.Data.DataColumn
        
        Private columnRWLcompleted As Global.System.Data.DataColumn
        
        Private columnAppCompleted As Global.System.Data.DataColumn
        
        Private columnWhenClosed As Global.System.Data.DataColumn
        
        Private columnFactFindReviewed As Global.System.Data.DataColumn
        
        Private columnInitialContactMade As Global.System.Data.DataColumn
        
        Private columnFactFindTypeDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The table name is fixed here because the dataset and XML serialization identify the
            ' table by this name.
            Me.TableName = "SalesInfo"
            ' BeginInit and EndInit bracket InitClass, so the table finishes its initialization
            ' only after all columns and the key constraint exist.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its DataSet's setting. Otherwise this table keeps inheriting the value from
            ' whichever DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so two CultureInfo objects for the
            ' same culture count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no DataSet-level counterpart, so they are copied
            ' every time.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor rebuilds the columns and rows from the serialized data.
            ' InitVars then binds the fields to them, because InitClass does not run on this path.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns the cached field and does no lookup. After a path that
        ''' skips InitVars, it returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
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
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sale_CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSale_Complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MortgageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMortgage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientFee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Closed_NPWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosed_NPW
            End Get
        End Property
        
        ''' <summary>
        ''' UIDColumn is the second key column. Code that builds a key by hand must pass ClientRef
        ''' first and UID second, as FindByClientRefUID does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MortgagePaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMortgagePayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermAssurance_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermAssurance_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermAssurance_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermAssurance_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASUPremiumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASUPremium
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BCPremiumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCPremium
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CIDProducedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCIDProduced
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDDProducedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDDProduced
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourceSelectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourceSelect
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KFICompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKFICompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RWLcompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRWLcompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppCompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppCompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WhenClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWhenClosed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindReviewedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindReviewed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialContactMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialContactMade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindTypeDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindTypeDescription
            End Get
        End Property
        
        ''' <summary>
        ''' Count is just Rows.Count. Browsable(false) hides it from designer property grids, where
        ''' it would look like a settable column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The indexer casts the base row to SalesInfoRow. The cast holds because NewRowFromBuilder
        ''' makes every row of this type, and an index outside 0 to Count - 1 throws from the Rows
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SalesInfoRow
            Get
                Return CType(Me.Rows(index),SalesInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events wrap the base DataTable row events. The overrides further down
        ''' raise them after the base handlers run.
        ''' </summary>
        Public Event SalesInfoRowChanging As SalesInfoRowChangeEventHandler
        
        Public Event SalesInfoRowChanged As SalesInfoRowChangeEventHandler
        
        Public Event SalesInfoRowDeleting As SalesInfoRowChangeEventHandler
        
        Public Event SalesInfoRowDeleted As SalesInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalesInfoRow(ByVal row As SalesInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The parameters follow the column order from InitClass exactly. Because the Date, Integer
        ''' and Double parameters are value types, this overload cannot leave those columns as
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalesInfoRow( _
                    ByVal ClientRef As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Sale_Complete As Date,  _
                    ByVal Mortgage As Integer,  _
                    ByVal Home As Integer,  _
                    ByVal Term As Integer,  _
                    ByVal ASU As Integer,  _
                    ByVal ClientFee As Integer,  _
                    ByVal Lender As String,  _
                    ByVal Closed_NPW As Date,  _
                    ByVal UID As String,  _
                    ByVal MortgagePayment As Double,  _
                    ByVal TermAssurance_1 As Double,  _
                    ByVal TermAssurance_2 As Double,  _
                    ByVal ASUPremium As Double,  _
                    ByVal BCPremium As Double,  _
                    ByVal Status As String,  _
                    ByVal FactFindType As String,  _
                    ByVal Description As String,  _
                    ByVal CIDProduced As Date,  _
                    ByVal IDDProduced As Date,  _
                    ByVal FactFindComplete As Date,  _
                    ByVal SourceSelect As Date,  _
                    ByVal KFICompleted As Date,  _
                    ByVal RWLcompleted As Date,  _
                    ByVal AppCompleted As Date,  _
                    ByVal WhenClosed As Date,  _
                    ByVal FactFindReviewed As Date,  _
                    ByVal InitialContactMade As Date,  _
                    ByVal FactFindTypeDescription As String) As SalesInfoRow
            ' NewRow goes through NewRowFromBuilder, so the cast to SalesInfoRow holds. The new
            ' row is detached until Rows.Add below.
            Dim rowSalesInfoRow As SalesInfoRow = CType(Me.NewRow,SalesInfoRow)
            ' The array positions must match the column ordinals. For example, ClientRef goes to
            ' index 0, UID to index 13 and FactFindTypeDescription to index 32, which is 33 values
            ' for 33 columns. Reordering the columns in InitClass without changing this array
            ' would put values into the wrong columns.
            Dim columnValuesArray() As Object = New Object() {ClientRef, Last_Modified_Date, Created_Date, Created_By, Last_Modified_By, Sale_Complete, Mortgage, Home, Term, ASU, ClientFee, Lender, Closed_NPW, UID, MortgagePayment, TermAssurance_1, TermAssurance_2, ASUPremium, BCPremium, Status, FactFindType, Description, CIDProduced, IDDProduced, FactFindComplete, SourceSelect, KFICompleted, RWLcompleted, AppCompleted, WhenClosed, FactFindReviewed, InitialContactMade, FactFindTypeDescription}
            ' Assigning ItemArray converts and checks each value against its column, so a Status
            ' longer than 10 characters fails here, before the row is added.
            rowSalesInfoRow.ItemArray = columnValuesArray
            ' Adding a ClientRef and UID pair that is already in the table violates the primary
            ' key, and the row is not added.
            Me.Rows.Add(rowSalesInfoRow)
            Return rowSalesInfoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As SalesInfoRow
            ' Rows.Find needs the primary key from InitClass, and the key values must be in key
            ' order: ClientRef first, then UID. When no row matches, Find returns Nothing and the
            ' cast passes Nothing through.
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),SalesInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumeration goes straight over the Rows collection, so it also yields rows marked
            ' Deleted that have not yet been accepted.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the copy through CreateInstance and copies the schema into it.
            ' InitVars then points the copy's column fields at its own columns instead of this
            ' table's.
            Dim cln As SalesInfoDataTable = CType(MyBase.Clone,SalesInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls CreateInstance whenever it needs a new table of this same type.
            ' Using the public constructor gives the new table its full column set.
            Return New SalesInfoDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnSale_Complete = MyBase.Columns("Sale_Complete")
            Me.columnMortgage = MyBase.Columns("Mortgage")
            Me.columnHome = MyBase.Columns("Home")
            Me.columnTerm = MyBase.Columns("Term")
            Me.columnASU = MyBase.Columns("ASU")
            Me.columnClientFee = MyBase.Columns("ClientFee")
            Me.columnLender = MyBase.Columns("Lender")
            Me.columnClosed_NPW = MyBase.Columns("Closed_NPW")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnMortgagePayment = MyBase.Columns("MortgagePayment")
            Me.columnTermAssurance_1 = MyBase.Columns("TermAssurance_1")
            Me.columnTermAssurance_2 = MyBase.Columns("TermAssurance_2")
            Me.columnASUPremium = MyBase.Columns("ASUPremium")
            Me.columnBCPremium = MyBase.Columns("BCPremium")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnFactFindType = MyBase.Columns("FactFindType")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCIDProduced = MyBase.Columns("CIDProduced")
            Me.columnIDDProduced = MyBase.Columns("IDDProduced")
            Me.columnFactFindComplete = MyBase.Columns("FactFindComplete")
            Me.columnSourceSelect = MyBase.Columns("SourceSelect")
            Me.columnKFICompleted = MyBase.Columns("KFICompleted")
            Me.columnRWLcompleted = MyBase.Columns("RWLcompleted")
            Me.columnAppCompleted = MyBase.Columns("AppCompleted")
            Me.columnWhenClosed = MyBase.Columns("WhenClosed")
            Me.columnFactFindReviewed = MyBase.Columns("FactFindReviewed")
            Me.columnInitialContactMade = MyBase.Columns("InitialContactMade")
            Me.columnFactFindTypeDescription = MyBase.Columns("FactFindTypeDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Columns are added in the order that AddSalesInfoRow's value array relies on. Every
            ' column is mapped as an XML element and has no expression.
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnSale_Complete = New Global.System.Data.DataColumn("Sale_Complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSale_Complete)
            Me.columnMortgage = New Global.System.Data.DataColumn("Mortgage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMortgage)
            Me.columnHome = New Global.System.Data.DataColumn("Home", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHome)
            Me.columnTerm = New Global.System.Data.DataColumn("Term", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerm)
            Me.columnASU = New Global.System.Data.DataColumn("ASU", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASU)
            Me.columnClientFee = New Global.System.Data.DataColumn("ClientFee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientFee)
            Me.columnLender = New Global.System.Data.DataColumn("Lender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLender)
            Me.columnClosed_NPW = New Global.System.Data.DataColumn("Closed_NPW", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosed_NPW)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnMortgagePayment = New Global.System.Data.DataColumn("MortgagePayment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMortgagePayment)
            Me.columnTermAssurance_1 = New Global.System.Data.DataColumn("TermAssurance_1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermAssurance_1)
            Me.columnTermAssurance_2 = New Global.System.Data.DataColumn("TermAssurance_2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermAssurance_2)
            Me.columnASUPremium = New Global.System.Data.DataColumn("ASUPremium", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASUPremium)
            Me.columnBCPremium = New Global.System.Data.DataColumn("BCPremium", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBCPremium)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnFactFindType = New Global.System.Data.DataColumn("FactFindType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindType)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnCIDProduced = New Global.System.Data.DataColumn("CIDProduced", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIDProduced)
            Me.columnIDDProduced = New Global.System.Data.DataColumn("IDDProduced", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDDProduced)
            Me.columnFactFindComplete = New Global.System.Data.DataColumn("FactFindComplete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindComplete)
            Me.columnSourceSelect = New Global.System.Data.DataColumn("SourceSelect", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourceSelect)
            Me.columnKFICompleted = New Global.System.Data.DataColumn("KFICompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKFICompleted)
            Me.columnRWLcompleted = New Global.System.Data.DataColumn("RWLcompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRWLcompleted)
            Me.columnAppCompleted = New Global.System.Data.DataColumn("AppCompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppCompleted)
            Me.columnWhenClosed = New Global.System.Data.DataColumn("WhenClosed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWhenClosed)
            Me.columnFactFindReviewed = New Global.System.Data.DataColumn("FactFindReviewed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindReviewed)
            Me.columnInitialContactMade = New Global.System.Data.DataColumn("InitialContactMade", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialContactMade)
            Me.columnFactFindTypeDescription = New Global.System.Data.DataColumn("FactFindTypeDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindTypeDescription)
            ' The final true makes this unique constraint the table's primary key. Rows.Find in
            ' FindByClientRefUID depends on it, and it rejects any second row with the same
            ' ClientRef and UID.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            ' Both key columns are marked non-nullable, so a row with no ClientRef or no UID value
            ' cannot be added.
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            ' The MaxLength limits apply only to these four string columns. For example, a Status
            ' of 11 characters such as "IN PROGRESS" is rejected when it is assigned, while the
            ' other string columns are unbounded here.
            Me.columnStatus.MaxLength = 10
            Me.columnFactFindType.MaxLength = 50
            Me.columnDescription.MaxLength = 128
            Me.columnFactFindTypeDescription.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalesInfoRow() As SalesInfoRow
            ' Returns a detached row with this table's schema. The caller fills it in and passes
            ' it to AddSalesInfoRow(row) to store it.
            Return CType(Me.NewRow,SalesInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base NewRow calls this factory, so every row this table creates is a
            ' SalesInfoRow, including rows made while loading or merging data.
            Return New SalesInfoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' The base class uses this type when it needs to allocate row arrays for this table.
            Return GetType(SalesInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first so that ordinary RowChanged subscribers are notified
            ' before the typed event. The hidden backing field is checked so that no event args
            ' are built when nobody listens.
            MyBase.OnRowChanged(e)
            If (Not (Me.SalesInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent SalesInfoRowChanged(Me, New SalesInfoRowChangeEvent(CType(e.Row,SalesInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern for RowChanging. An exception thrown by a typed subscriber here still
            ' cancels the change, as it would for a base RowChanging handler.
            MyBase.OnRowChanging(e)
            If (Not (Me.SalesInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent SalesInfoRowChanging(Me, New SalesInfoRowChangeEvent(CType(e.Row,SalesInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' RowDeleted fires after the row is marked deleted. The typed event passes the same
            ' row, now in the Deleted state, along with the action.
            MyBase.OnRowDeleted(e)
            If (Not (Me.SalesInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent SalesInfoRowDeleted(Me, New SalesInfoRowChangeEvent(CType(e.Row,SalesInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' RowDeleting fires before the deletion, so a typed subscriber can still read the
            ' row's current values here.
            MyBase.OnRowDeleting(e)
            If (Not (Me.SalesInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent SalesInfoRowDeleting(Me, New SalesInfoRowChangeEvent(CType(e.Row,SalesInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalesInfoRow(ByVal row As SalesInfoRow)
            ' Rows.Remove detaches the row at once rather than marking it Deleted, so no delete is
            ' recorded for a later update to send.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The XML serializer calls this method to get the schema type for this table. It returns a
        ''' wrapper that accepts any XSD content plus a diffgram, and it makes sure the full
        ''' ClientDataSet schema is present in the given schema set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A fresh ClientDataSet supplies the Namespace value and the schema; the schema set is
            ' never compared against a live instance.
            Dim ds As ClientDataSet = New ClientDataSet
            ' The first wildcard allows zero to many elements from the XML Schema namespace, and
            ' Lax processing validates them only when a declaration is available.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard keeps the default MaxOccurs of 1, so exactly one diffgram
            ' element is expected after the schema content.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The two fixed attributes carry the dataset namespace and this table's type name,
            ' which tie the wrapper type back to SalesInfoDataTable.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SalesInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when schemas with the same target namespace are already in xs does the method
            ' compare bytes, to avoid adding an equivalent schema twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once to s1, and each candidate schema is
                    ' written into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) clears s2 before each candidate, so bytes from an earlier,
                        ' longer schema cannot affect the next comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Candidates with a different byte length are skipped without reading. For
                        ' example, a 5000-byte candidate is never compared against a 5012-byte
                        ' dataset schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams are read one byte at a time in step. The loop stops
                            ' when s1 runs out or when a pair of bytes differs, and each ReadByte
                            ' advances its stream's position.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match. The wrapper type is then
                            ' returned and xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both memory streams are closed on every exit path, including the early
                    ' return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate matched, so the dataset schema
            ' is added to the set before the wrapper type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientDataDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The ClientData table is built the same way as SalesInfo: the name is fixed first,
            ' and BeginInit and EndInit bracket the column setup in InitClass.
            MyBase.New
            Me.TableName = "ClientData"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
