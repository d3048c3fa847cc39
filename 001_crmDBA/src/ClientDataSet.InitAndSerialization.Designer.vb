Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableClientAdmin = CType(MyBase.Tables("ClientAdmin"),ClientAdminDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientAdmin) Is Nothing) Then
                Me.tableClientAdmin.InitVars
            End If
        End If
        Me.tableDocuments = CType(MyBase.Tables("Documents"),DocumentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocuments) Is Nothing) Then
                Me.tableDocuments.InitVars
            End If
        End If
        Me.tableContacts = CType(MyBase.Tables("Contacts"),ContactsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContacts) Is Nothing) Then
                Me.tableContacts.InitVars
            End If
        End If
        Me.tableClientCustom = CType(MyBase.Tables("ClientCustom"),ClientCustomDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientCustom) Is Nothing) Then
                Me.tableClientCustom.InitVars
            End If
        End If
        Me.tableCustom_Fields = CType(MyBase.Tables("Custom_Fields"),Custom_FieldsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustom_Fields) Is Nothing) Then
                Me.tableCustom_Fields.InitVars
            End If
        End If
        Me.tableClientTasks = CType(MyBase.Tables("ClientTasks"),ClientTasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientTasks) Is Nothing) Then
                Me.tableClientTasks.InitVars
            End If
        End If
        Me.tableMortgageDetails = CType(MyBase.Tables("MortgageDetails"),MortgageDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMortgageDetails) Is Nothing) Then
                Me.tableMortgageDetails.InitVars
            End If
        End If
        Me.tableClientProducts = CType(MyBase.Tables("ClientProducts"),ClientProductsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientProducts) Is Nothing) Then
                Me.tableClientProducts.InitVars
            End If
        End If
        Me.tableClient = CType(MyBase.Tables("Client"),ClientDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClient) Is Nothing) Then
                Me.tableClient.InitVars
            End If
        End If
        Me.tableHistory = CType(MyBase.Tables("History"),HistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHistory) Is Nothing) Then
                Me.tableHistory.InitVars
            End If
        End If
        Me.tableInsuranceDetails = CType(MyBase.Tables("InsuranceDetails"),InsuranceDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInsuranceDetails) Is Nothing) Then
                Me.tableInsuranceDetails.InitVars
            End If
        End If
        Me.tableCommissions = CType(MyBase.Tables("Commissions"),CommissionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommissions) Is Nothing) Then
                Me.tableCommissions.InitVars
            End If
        End If
        Me.tableNotes = CType(MyBase.Tables("Notes"),NotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNotes) Is Nothing) Then
                Me.tableNotes.InitVars
            End If
        End If
        Me.tableComplaint = CType(MyBase.Tables("Complaint"),ComplaintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComplaint) Is Nothing) Then
                Me.tableComplaint.InitVars
            End If
        End If
        Me.tableClientProductAcc = CType(MyBase.Tables("ClientProductAcc"),ClientProductAccDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientProductAcc) Is Nothing) Then
                Me.tableClientProductAcc.InitVars
            End If
        End If
        Me.tableClient2 = CType(MyBase.Tables("Client2"),Client2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableClient2) Is Nothing) Then
                Me.tableClient2.InitVars
            End If
        End If
        Me.tableffMortgage = CType(MyBase.Tables("ffMortgage"),ffMortgageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableffMortgage) Is Nothing) Then
                Me.tableffMortgage.InitVars
            End If
        End If
        Me.tableffCommitments = CType(MyBase.Tables("ffCommitments"),ffCommitmentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableffCommitments) Is Nothing) Then
                Me.tableffCommitments.InitVars
            End If
        End If
        Me.tableffProperty = CType(MyBase.Tables("ffProperty"),ffPropertyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableffProperty) Is Nothing) Then
                Me.tableffProperty.InitVars
            End If
        End If
        Me.tableffInsurance = CType(MyBase.Tables("ffInsurance"),ffInsuranceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableffInsurance) Is Nothing) Then
                Me.tableffInsurance.InitVars
            End If
        End If
        Me.tableSalesInfo = CType(MyBase.Tables("SalesInfo"),SalesInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesInfo) Is Nothing) Then
                Me.tableSalesInfo.InitVars
            End If
        End If
        Me.tableClientData = CType(MyBase.Tables("ClientData"),ClientDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientData) Is Nothing) Then
                Me.tableClientData.InitVars
            End If
        End If
        Me.tableReports = CType(MyBase.Tables("Reports"),ReportsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReports) Is Nothing) Then
                Me.tableReports.InitVars
            End If
        End If
        Me.tableProductCommission = CType(MyBase.Tables("ProductCommission"),ProductCommissionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProductCommission) Is Nothing) Then
                Me.tableProductCommission.InitVars
            End If
        End If
        Me.tableClientFunds = CType(MyBase.Tables("ClientFunds"),ClientFundsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientFunds) Is Nothing) Then
                Me.tableClientFunds.InitVars
            End If
        End If
        Me.tableClientAddress = CType(MyBase.Tables("ClientAddress"),ClientAddressDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientAddress) Is Nothing) Then
                Me.tableClientAddress.InitVars
            End If
        End If
        Me.tableClientAddresses = CType(MyBase.Tables("ClientAddresses"),ClientAddressesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientAddresses) Is Nothing) Then
                Me.tableClientAddresses.InitVars
            End If
        End If
        Me.tableMTE = CType(MyBase.Tables("MTE"),MTEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMTE) Is Nothing) Then
                Me.tableMTE.InitVars
            End If
        End If
        Me.tableProductStatusHistory = CType(MyBase.Tables("ProductStatusHistory"),ProductStatusHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProductStatusHistory) Is Nothing) Then
                Me.tableProductStatusHistory.InitVars
            End If
        End If
        Me.tableContactHistory = CType(MyBase.Tables("ContactHistory"),ContactHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContactHistory) Is Nothing) Then
                Me.tableContactHistory.InitVars
            End If
        End If
        Me.tableLanvalorContactHistory = CType(MyBase.Tables("LanvalorContactHistory"),LanvalorContactHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLanvalorContactHistory) Is Nothing) Then
                Me.tableLanvalorContactHistory.InitVars
            End If
        End If
        Me.tableFactFindChangeHistory = CType(MyBase.Tables("FactFindChangeHistory"),FactFindChangeHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFactFindChangeHistory) Is Nothing) Then
                Me.tableFactFindChangeHistory.InitVars
            End If
        End If
        Me.tableClientIncomeExpenditureMonitor = CType(MyBase.Tables("ClientIncomeExpenditureMonitor"),ClientIncomeExpenditureMonitorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClientIncomeExpenditureMonitor) Is Nothing) Then
                Me.tableClientIncomeExpenditureMonitor.InitVars
            End If
        End If
        Me.tableIncomeExpenditureTypes = CType(MyBase.Tables("IncomeExpenditureTypes"),IncomeExpenditureTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIncomeExpenditureTypes) Is Nothing) Then
                Me.tableIncomeExpenditureTypes.InitVars
            End If
        End If
        Me.tableCommissionSplit = CType(MyBase.Tables("CommissionSplit"),CommissionSplitDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommissionSplit) Is Nothing) Then
                Me.tableCommissionSplit.InitVars
            End If
        End If
        Me.tableffExistingProducts = CType(MyBase.Tables("ffExistingProducts"),ffExistingProductsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableffExistingProducts) Is Nothing) Then
                Me.tableffExistingProducts.InitVars
            End If
        End If
        Me.relationCommissions_CommissionSplit = Me.Relations("Commissions_CommissionSplit")
        Me.relationClientProducts_Commissions = Me.Relations("ClientProducts_Commissions")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ClientDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Dataset1.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableClientAdmin = New ClientAdminDataTable
        MyBase.Tables.Add(Me.tableClientAdmin)
        Me.tableDocuments = New DocumentsDataTable
        MyBase.Tables.Add(Me.tableDocuments)
        Me.tableContacts = New ContactsDataTable
        MyBase.Tables.Add(Me.tableContacts)
        Me.tableClientCustom = New ClientCustomDataTable
        MyBase.Tables.Add(Me.tableClientCustom)
        Me.tableCustom_Fields = New Custom_FieldsDataTable
        MyBase.Tables.Add(Me.tableCustom_Fields)
        Me.tableClientTasks = New ClientTasksDataTable
        MyBase.Tables.Add(Me.tableClientTasks)
        Me.tableMortgageDetails = New MortgageDetailsDataTable
        MyBase.Tables.Add(Me.tableMortgageDetails)
        Me.tableClientProducts = New ClientProductsDataTable
        MyBase.Tables.Add(Me.tableClientProducts)
        Me.tableClient = New ClientDataTable
        MyBase.Tables.Add(Me.tableClient)
        Me.tableHistory = New HistoryDataTable
        MyBase.Tables.Add(Me.tableHistory)
        Me.tableInsuranceDetails = New InsuranceDetailsDataTable
        MyBase.Tables.Add(Me.tableInsuranceDetails)
        Me.tableCommissions = New CommissionsDataTable
        MyBase.Tables.Add(Me.tableCommissions)
        Me.tableNotes = New NotesDataTable
        MyBase.Tables.Add(Me.tableNotes)
        Me.tableComplaint = New ComplaintDataTable
        MyBase.Tables.Add(Me.tableComplaint)
        Me.tableClientProductAcc = New ClientProductAccDataTable
        MyBase.Tables.Add(Me.tableClientProductAcc)
        Me.tableClient2 = New Client2DataTable
        MyBase.Tables.Add(Me.tableClient2)
        Me.tableffMortgage = New ffMortgageDataTable
        MyBase.Tables.Add(Me.tableffMortgage)
        Me.tableffCommitments = New ffCommitmentsDataTable
        MyBase.Tables.Add(Me.tableffCommitments)
        Me.tableffProperty = New ffPropertyDataTable
        MyBase.Tables.Add(Me.tableffProperty)
        Me.tableffInsurance = New ffInsuranceDataTable
        MyBase.Tables.Add(Me.tableffInsurance)
        Me.tableSalesInfo = New SalesInfoDataTable
        MyBase.Tables.Add(Me.tableSalesInfo)
        Me.tableClientData = New ClientDataDataTable
        MyBase.Tables.Add(Me.tableClientData)
        Me.tableReports = New ReportsDataTable
        MyBase.Tables.Add(Me.tableReports)
        Me.tableProductCommission = New ProductCommissionDataTable
        MyBase.Tables.Add(Me.tableProductCommission)
        Me.tableClientFunds = New ClientFundsDataTable
        MyBase.Tables.Add(Me.tableClientFunds)
        Me.tableClientAddress = New ClientAddressDataTable
        MyBase.Tables.Add(Me.tableClientAddress)
        Me.tableClientAddresses = New ClientAddressesDataTable
        MyBase.Tables.Add(Me.tableClientAddresses)
        Me.tableMTE = New MTEDataTable
        MyBase.Tables.Add(Me.tableMTE)
        Me.tableProductStatusHistory = New ProductStatusHistoryDataTable
        MyBase.Tables.Add(Me.tableProductStatusHistory)
        Me.tableContactHistory = New ContactHistoryDataTable
        MyBase.Tables.Add(Me.tableContactHistory)
        Me.tableLanvalorContactHistory = New LanvalorContactHistoryDataTable
        MyBase.Tables.Add(Me.tableLanvalorContactHistory)
        Me.tableFactFindChangeHistory = New FactFindChangeHistoryDataTable
        MyBase.Tables.Add(Me.tableFactFindChangeHistory)
        Me.tableClientIncomeExpenditureMonitor = New ClientIncomeExpenditureMonitorDataTable
        MyBase.Tables.Add(Me.tableClientIncomeExpenditureMonitor)
        Me.tableIncomeExpenditureTypes = New IncomeExpenditureTypesDataTable
        MyBase.Tables.Add(Me.tableIncomeExpenditureTypes)
        Me.tableCommissionSplit = New CommissionSplitDataTable
        MyBase.Tables.Add(Me.tableCommissionSplit)
        Me.tableffExistingProducts = New ffExistingProductsDataTable
        MyBase.Tables.Add(Me.tableffExistingProducts)
        Me.relationCommissions_CommissionSplit = New Global.System.Data.DataRelation("Commissions_CommissionSplit", New Global.System.Data.DataColumn() {Me.tableCommissions.IDColumn}, New Global.System.Data.DataColumn() {Me.tableCommissionSplit.CommissionIDColumn}, false)
        Me.Relations.Add(Me.relationCommissions_CommissionSplit)
        Me.relationClientProducts_Commissions = New Global.System.Data.DataRelation("ClientProducts_Commissions", New Global.System.Data.DataColumn() {Me.tableClientProducts.ClientRefColumn, Me.tableClientProducts.IDColumn}, New Global.System.Data.DataColumn() {Me.tableCommissions.ClientRefColumn, Me.tableCommissions.ProductIDColumn}, false)
        Me.Relations.Add(Me.relationClientProducts_Commissions)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientAdmin() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDocuments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContacts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientCustom() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCustom_Fields() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMortgageDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientProducts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClient() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInsuranceDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCommissions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNotes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeComplaint() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientProductAcc() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClient2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeffMortgage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeffCommitments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeffProperty() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeffInsurance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReports() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProductCommission() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientFunds() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientAddress() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientAddresses() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMTE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProductStatusHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContactHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLanvalorContactHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFactFindChangeHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClientIncomeExpenditureMonitor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIncomeExpenditureTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCommissionSplit() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeffExistingProducts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ClientDataSet = New ClientDataSet
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
