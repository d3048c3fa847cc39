'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ClientDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableClientAdmin As ClientAdminDataTable
    
    Private tableDocuments As DocumentsDataTable
    
    Private tableContacts As ContactsDataTable
    
    Private tableClientCustom As ClientCustomDataTable
    
    Private tableCustom_Fields As Custom_FieldsDataTable
    
    Private tableClientTasks As ClientTasksDataTable
    
    Private tableMortgageDetails As MortgageDetailsDataTable
    
    Private tableClientProducts As ClientProductsDataTable
    
    Private tableClient As ClientDataTable
    
    Private tableHistory As HistoryDataTable
    
    Private tableInsuranceDetails As InsuranceDetailsDataTable
    
    Private tableCommissions As CommissionsDataTable
    
    Private tableNotes As NotesDataTable
    
    Private tableComplaint As ComplaintDataTable
    
    Private tableClientProductAcc As ClientProductAccDataTable
    
    Private tableClient2 As Client2DataTable
    
    Private tableffMortgage As ffMortgageDataTable
    
    Private tableffCommitments As ffCommitmentsDataTable
    
    Private tableffProperty As ffPropertyDataTable
    
    Private tableffInsurance As ffInsuranceDataTable
    
    Private tableSalesInfo As SalesInfoDataTable
    
    Private tableClientData As ClientDataDataTable
    
    Private tableReports As ReportsDataTable
    
    Private tableProductCommission As ProductCommissionDataTable
    
    Private tableClientFunds As ClientFundsDataTable
    
    Private tableClientAddress As ClientAddressDataTable
    
    Private tableClientAddresses As ClientAddressesDataTable
    
    Private tableMTE As MTEDataTable
    
    Private tableProductStatusHistory As ProductStatusHistoryDataTable
    
    Private tableContactHistory As ContactHistoryDataTable
    
    Private tableLanvalorContactHistory As LanvalorContactHistoryDataTable
    
    Private tableFactFindChangeHistory As FactFindChangeHistoryDataTable
    
    Private tableClientIncomeExpenditureMonitor As ClientIncomeExpenditureMonitorDataTable
    
    Private tableIncomeExpenditureTypes As IncomeExpenditureTypesDataTable
    
    Private tableCommissionSplit As CommissionSplitDataTable
    
    Private tableffExistingProducts As ffExistingProductsDataTable
    
    Private relationCommissions_CommissionSplit As Global.System.Data.DataRelation
    
    Private relationClientProducts_Commissions As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ClientAdmin")) Is Nothing) Then
                MyBase.Tables.Add(New ClientAdminDataTable(ds.Tables("ClientAdmin")))
            End If
            If (Not (ds.Tables("Documents")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentsDataTable(ds.Tables("Documents")))
            End If
            If (Not (ds.Tables("Contacts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsDataTable(ds.Tables("Contacts")))
            End If
            If (Not (ds.Tables("ClientCustom")) Is Nothing) Then
                MyBase.Tables.Add(New ClientCustomDataTable(ds.Tables("ClientCustom")))
            End If
            If (Not (ds.Tables("Custom_Fields")) Is Nothing) Then
                MyBase.Tables.Add(New Custom_FieldsDataTable(ds.Tables("Custom_Fields")))
            End If
            If (Not (ds.Tables("ClientTasks")) Is Nothing) Then
                MyBase.Tables.Add(New ClientTasksDataTable(ds.Tables("ClientTasks")))
            End If
            If (Not (ds.Tables("MortgageDetails")) Is Nothing) Then
                MyBase.Tables.Add(New MortgageDetailsDataTable(ds.Tables("MortgageDetails")))
            End If
            If (Not (ds.Tables("ClientProducts")) Is Nothing) Then
                MyBase.Tables.Add(New ClientProductsDataTable(ds.Tables("ClientProducts")))
            End If
            If (Not (ds.Tables("Client")) Is Nothing) Then
                MyBase.Tables.Add(New ClientDataTable(ds.Tables("Client")))
            End If
            If (Not (ds.Tables("History")) Is Nothing) Then
                MyBase.Tables.Add(New HistoryDataTable(ds.Tables("History")))
            End If
            If (Not (ds.Tables("InsuranceDetails")) Is Nothing) Then
                MyBase.Tables.Add(New InsuranceDetailsDataTable(ds.Tables("InsuranceDetails")))
            End If
            If (Not (ds.Tables("Commissions")) Is Nothing) Then
                MyBase.Tables.Add(New CommissionsDataTable(ds.Tables("Commissions")))
            End If
            If (Not (ds.Tables("Notes")) Is Nothing) Then
                MyBase.Tables.Add(New NotesDataTable(ds.Tables("Notes")))
            End If
            If (Not (ds.Tables("Complaint")) Is Nothing) Then
                MyBase.Tables.Add(New ComplaintDataTable(ds.Tables("Complaint")))
            End If
            If (Not (ds.Tables("ClientProductAcc")) Is Nothing) Then
                MyBase.Tables.Add(New ClientProductAccDataTable(ds.Tables("ClientProductAcc")))
            End If
            If (Not (ds.Tables("Client2")) Is Nothing) Then
                MyBase.Tables.Add(New Client2DataTable(ds.Tables("Client2")))
            End If
            If (Not (ds.Tables("ffMortgage")) Is Nothing) Then
                MyBase.Tables.Add(New ffMortgageDataTable(ds.Tables("ffMortgage")))
            End If
            If (Not (ds.Tables("ffCommitments")) Is Nothing) Then
                MyBase.Tables.Add(New ffCommitmentsDataTable(ds.Tables("ffCommitments")))
            End If
            If (Not (ds.Tables("ffProperty")) Is Nothing) Then
                MyBase.Tables.Add(New ffPropertyDataTable(ds.Tables("ffProperty")))
            End If
            If (Not (ds.Tables("ffInsurance")) Is Nothing) Then
                MyBase.Tables.Add(New ffInsuranceDataTable(ds.Tables("ffInsurance")))
            End If
            If (Not (ds.Tables("SalesInfo")) Is Nothing) Then
                MyBase.Tables.Add(New SalesInfoDataTable(ds.Tables("SalesInfo")))
            End If
            If (Not (ds.Tables("ClientData")) Is Nothing) Then
                MyBase.Tables.Add(New ClientDataDataTable(ds.Tables("ClientData")))
            End If
            If (Not (ds.Tables("Reports")) Is Nothing) Then
                MyBase.Tables.Add(New ReportsDataTable(ds.Tables("Reports")))
            End If
            If (Not (ds.Tables("ProductCommission")) Is Nothing) Then
                MyBase.Tables.Add(New ProductCommissionDataTable(ds.Tables("ProductCommission")))
            End If
            If (Not (ds.Tables("ClientFunds")) Is Nothing) Then
                MyBase.Tables.Add(New ClientFundsDataTable(ds.Tables("ClientFunds")))
            End If
            If (Not (ds.Tables("ClientAddress")) Is Nothing) Then
                MyBase.Tables.Add(New ClientAddressDataTable(ds.Tables("ClientAddress")))
            End If
            If (Not (ds.Tables("ClientAddresses")) Is Nothing) Then
                MyBase.Tables.Add(New ClientAddressesDataTable(ds.Tables("ClientAddresses")))
            End If
            If (Not (ds.Tables("MTE")) Is Nothing) Then
                MyBase.Tables.Add(New MTEDataTable(ds.Tables("MTE")))
            End If
            If (Not (ds.Tables("ProductStatusHistory")) Is Nothing) Then
                MyBase.Tables.Add(New ProductStatusHistoryDataTable(ds.Tables("ProductStatusHistory")))
            End If
            If (Not (ds.Tables("ContactHistory")) Is Nothing) Then
                MyBase.Tables.Add(New ContactHistoryDataTable(ds.Tables("ContactHistory")))
            End If
            If (Not (ds.Tables("LanvalorContactHistory")) Is Nothing) Then
                MyBase.Tables.Add(New LanvalorContactHistoryDataTable(ds.Tables("LanvalorContactHistory")))
            End If
            If (Not (ds.Tables("FactFindChangeHistory")) Is Nothing) Then
                MyBase.Tables.Add(New FactFindChangeHistoryDataTable(ds.Tables("FactFindChangeHistory")))
            End If
            If (Not (ds.Tables("ClientIncomeExpenditureMonitor")) Is Nothing) Then
                MyBase.Tables.Add(New ClientIncomeExpenditureMonitorDataTable(ds.Tables("ClientIncomeExpenditureMonitor")))
            End If
            If (Not (ds.Tables("IncomeExpenditureTypes")) Is Nothing) Then
                MyBase.Tables.Add(New IncomeExpenditureTypesDataTable(ds.Tables("IncomeExpenditureTypes")))
            End If
            If (Not (ds.Tables("CommissionSplit")) Is Nothing) Then
                MyBase.Tables.Add(New CommissionSplitDataTable(ds.Tables("CommissionSplit")))
            End If
            If (Not (ds.Tables("ffExistingProducts")) Is Nothing) Then
                MyBase.Tables.Add(New ffExistingProductsDataTable(ds.Tables("ffExistingProducts")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientAdmin() As ClientAdminDataTable
        Get
            Return Me.tableClientAdmin
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Documents() As DocumentsDataTable
        Get
            Return Me.tableDocuments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return Me.tableContacts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientCustom() As ClientCustomDataTable
        Get
            Return Me.tableClientCustom
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Custom_Fields() As Custom_FieldsDataTable
        Get
            Return Me.tableCustom_Fields
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientTasks() As ClientTasksDataTable
        Get
            Return Me.tableClientTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MortgageDetails() As MortgageDetailsDataTable
        Get
            Return Me.tableMortgageDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientProducts() As ClientProductsDataTable
        Get
            Return Me.tableClientProducts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Client() As ClientDataTable
        Get
            Return Me.tableClient
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property History() As HistoryDataTable
        Get
            Return Me.tableHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InsuranceDetails() As InsuranceDetailsDataTable
        Get
            Return Me.tableInsuranceDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Commissions() As CommissionsDataTable
        Get
            Return Me.tableCommissions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Notes() As NotesDataTable
        Get
            Return Me.tableNotes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Complaint() As ComplaintDataTable
        Get
            Return Me.tableComplaint
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientProductAcc() As ClientProductAccDataTable
        Get
            Return Me.tableClientProductAcc
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Client2() As Client2DataTable
        Get
            Return Me.tableClient2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ffMortgage() As ffMortgageDataTable
        Get
            Return Me.tableffMortgage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ffCommitments() As ffCommitmentsDataTable
        Get
            Return Me.tableffCommitments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ffProperty() As ffPropertyDataTable
        Get
            Return Me.tableffProperty
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ffInsurance() As ffInsuranceDataTable
        Get
            Return Me.tableffInsurance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesInfo() As SalesInfoDataTable
        Get
            Return Me.tableSalesInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientData() As ClientDataDataTable
        Get
            Return Me.tableClientData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Reports() As ReportsDataTable
        Get
            Return Me.tableReports
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductCommission() As ProductCommissionDataTable
        Get
            Return Me.tableProductCommission
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientFunds() As ClientFundsDataTable
        Get
            Return Me.tableClientFunds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientAddress() As ClientAddressDataTable
        Get
            Return Me.tableClientAddress
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientAddresses() As ClientAddressesDataTable
        Get
            Return Me.tableClientAddresses
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MTE() As MTEDataTable
        Get
            Return Me.tableMTE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductStatusHistory() As ProductStatusHistoryDataTable
        Get
            Return Me.tableProductStatusHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ContactHistory() As ContactHistoryDataTable
        Get
            Return Me.tableContactHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LanvalorContactHistory() As LanvalorContactHistoryDataTable
        Get
            Return Me.tableLanvalorContactHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FactFindChangeHistory() As FactFindChangeHistoryDataTable
        Get
            Return Me.tableFactFindChangeHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientIncomeExpenditureMonitor() As ClientIncomeExpenditureMonitorDataTable
        Get
            Return Me.tableClientIncomeExpenditureMonitor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IncomeExpenditureTypes() As IncomeExpenditureTypesDataTable
        Get
            Return Me.tableIncomeExpenditureTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CommissionSplit() As CommissionSplitDataTable
        Get
            Return Me.tableCommissionSplit
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ffExistingProducts() As ffExistingProductsDataTable
        Get
            Return Me.tableffExistingProducts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ClientDataSet = CType(MyBase.Clone,ClientDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
End Class
