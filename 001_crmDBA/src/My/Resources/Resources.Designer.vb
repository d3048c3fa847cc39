Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("crmDBA.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property Admin_ContactsResults() As String
            Get
                Return ResourceManager.GetString("Admin_ContactsResults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Admin_Diary_TasksResults() As String
            Get
                Return ResourceManager.GetString("Admin_Diary_TasksResults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Admin_Pipeline_ProductsResults() As String
            Get
                Return ResourceManager.GetString("Admin_Pipeline_ProductsResults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Admin_Pipeline_SalesResults() As String
            Get
                Return ResourceManager.GetString("Admin_Pipeline_SalesResults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdminContactsGridConfigUpdate() As String
            Get
                Return ResourceManager.GetString("AdminContactsGridConfigUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AdminPipelineXmlUpdate() As String
            Get
                Return ResourceManager.GetString("AdminPipelineXmlUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CaseSearchresults() As String
            Get
                Return ResourceManager.GetString("CaseSearchresults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CleanupOrphanedSaleData() As String
            Get
                Return ResourceManager.GetString("CleanupOrphanedSaleData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ClientSearch_Results() As String
            Get
                Return ResourceManager.GetString("ClientSearch_Results", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ClientUKRightsColumnUpdates() As String
            Get
                Return ResourceManager.GetString("ClientUKRightsColumnUpdates", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Commission_View1() As String
            Get
                Return ResourceManager.GetString("Commission_View1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Commissions_CommissionsDue() As String
            Get
                Return ResourceManager.GetString("Commissions_CommissionsDue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CommissionsDueAccessQuery() As String
            Get
                Return ResourceManager.GetString("CommissionsDueAccessQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CommissionsDueSQLQuery() As String
            Get
                Return ResourceManager.GetString("CommissionsDueSQLQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CommissionsViews3() As String
            Get
                Return ResourceManager.GetString("CommissionsViews3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Create_ffExistingProducts() As String
            Get
                Return ResourceManager.GetString("Create_ffExistingProducts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Create_ffExistingProducts_Access() As String
            Get
                Return ResourceManager.GetString("Create_ffExistingProducts_Access", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateGridConfig() As String
            Get
                Return ResourceManager.GetString("CreateGridConfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateLoginsAuditTable() As String
            Get
                Return ResourceManager.GetString("CreateLoginsAuditTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateSystemAuditTable() As String
            Get
                Return ResourceManager.GetString("CreateSystemAuditTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateSystemAudittableAccess() As String
            Get
                Return ResourceManager.GetString("CreateSystemAudittableAccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateViews() As String
            Get
                Return ResourceManager.GetString("CreateViews", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiaryTasksAccessQuery() As String
            Get
                Return ResourceManager.GetString("DiaryTasksAccessQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiaryTasksGridConfigUpdate() As String
            Get
                Return ResourceManager.GetString("DiaryTasksGridConfigUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiaryTasksSQLQuery() As String
            Get
                Return ResourceManager.GetString("DiaryTasksSQLQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiaryTasksUserGridConfigUpdate() As String
            Get
                Return ResourceManager.GetString("DiaryTasksUserGridConfigUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncomeExpenditureMonitoringTables() As String
            Get
                Return ResourceManager.GetString("IncomeExpenditureMonitoringTables", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OccupationsDataUpdate() As String
            Get
                Return ResourceManager.GetString("OccupationsDataUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PipelineProductsAccessQuery() As String
            Get
                Return ResourceManager.GetString("PipelineProductsAccessQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PipelineProductsSQLQuery() As String
            Get
                Return ResourceManager.GetString("PipelineProductsSQLQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PipelineSalesAccessQuery() As String
            Get
                Return ResourceManager.GetString("PipelineSalesAccessQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PipelineSalesSQLQuery() As String
            Get
                Return ResourceManager.GetString("PipelineSalesSQLQuery", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseWait() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PleaseWait", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Products_AllProductsResults() As String
            Get
                Return ResourceManager.GetString("Products_AllProductsResults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property report_viewsV3() As String
            Get
                Return ResourceManager.GetString("report_viewsV3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SP_UpdateGridConfigForAllUsers() As String
            Get
                Return ResourceManager.GetString("SP_UpdateGridConfigForAllUsers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TelbeRelSubmissionInsertSQL() As String
            Get
                Return ResourceManager.GetString("TelbeRelSubmissionInsertSQL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sqlfunctions092008() As String
            Get
                Return ResourceManager.GetString("sqlfunctions092008", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SQLUpdate55() As String
            Get
                Return ResourceManager.GetString("SQLUpdate55", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StandardVersionInsuranceDataMigratinForV33() As String
            Get
                Return ResourceManager.GetString("StandardVersionInsuranceDataMigratinForV33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ug302_AdditionalBorrowingSQL() As String
            Get
                Return ResourceManager.GetString("ug302_AdditionalBorrowingSQL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ug312_Commission_View2() As String
            Get
                Return ResourceManager.GetString("ug312_Commission_View2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property up310_CommissionSplitCreateTable() As String
            Get
                Return ResourceManager.GetString("up310_CommissionSplitCreateTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property up310_CommissionSplitCreateTableAccess() As String
            Get
                Return ResourceManager.GetString("up310_CommissionSplitCreateTableAccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property up310_CommissionSplitImport() As String
            Get
                Return ResourceManager.GetString("up310_CommissionSplitImport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property up340_DropCommission_View3() As String
            Get
                Return ResourceManager.GetString("up340_DropCommission_View3", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
