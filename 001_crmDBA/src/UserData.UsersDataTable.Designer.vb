Option Strict Off
Option Explicit On

Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class UsersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnUserRef As Global.System.Data.DataColumn
        
        Private columnUser_Name As Global.System.Data.DataColumn
        
        Private columnEYP_Password As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnInitial As Global.System.Data.DataColumn
        
        Private columnSurname As Global.System.Data.DataColumn
        
        Private columnFirstname As Global.System.Data.DataColumn
        
        Private columnHourly_Charge As Global.System.Data.DataColumn
        
        Private columnJob_Title As Global.System.Data.DataColumn
        
        Private columnTeam As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        Private columnRegion As Global.System.Data.DataColumn
        
        Private columnCompany_Name As Global.System.Data.DataColumn
        
        Private columnAddress_Line1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line2 As Global.System.Data.DataColumn
        
        Private columnAddress_Line3 As Global.System.Data.DataColumn
        
        Private columnAddress_Line4 As Global.System.Data.DataColumn
        
        Private columnPost_Code As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnWork_Tel As Global.System.Data.DataColumn
        
        Private columnMobile_Tel As Global.System.Data.DataColumn
        
        Private columnDisable_Login As Global.System.Data.DataColumn
        
        Private columnStart_Date As Global.System.Data.DataColumn
        
        Private columnLeaving_Date As Global.System.Data.DataColumn
        
        Private columnAdvisor As Global.System.Data.DataColumn
        
        Private columnAdvisor_Notes As Global.System.Data.DataColumn
        
        Private columnAdvisor_Supervisor As Global.System.Data.DataColumn
        
        Private columnAdvisor_Target As Global.System.Data.DataColumn
        
        Private columnCommission_Split As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnEdit_Settings As Global.System.Data.DataColumn
        
        Private columnEdit_Users As Global.System.Data.DataColumn
        
        Private columnView_Complance As Global.System.Data.DataColumn
        
        Private columnView_Commissions As Global.System.Data.DataColumn
        
        Private columnView_OwnWorkOnly As Global.System.Data.DataColumn
        
        Private columnView_BranchWorkOnly As Global.System.Data.DataColumn
        
        Private columnDelete_Data As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnLastAudit As Global.System.Data.DataColumn
        
        Private columnAdvisor_Level As Global.System.Data.DataColumn
        
        Private columnActivities As Global.System.Data.DataColumn
        
        Private columnSupervisorRiskWeight As Global.System.Data.DataColumn
        
        Private columnSupervision_Types As Global.System.Data.DataColumn
        
        Private columnAdministratorRef As Global.System.Data.DataColumn
        
        Private columnCompliance_OfficerRef As Global.System.Data.DataColumn
        
        Private columnView_ClosedClients As Global.System.Data.DataColumn
        
        Private columnMortCheckPercent As Global.System.Data.DataColumn
        
        Private columnMortCheckNext As Global.System.Data.DataColumn
        
        Private columnCanAssignIntroducer As Global.System.Data.DataColumn
        
        Private columnCanUserEditProductDetailsAfterApplicationDateEntered As Global.System.Data.DataColumn
        
        Private columnNationalInsuranceNumber As Global.System.Data.DataColumn
        
        Private columnPrimary_Role As Global.System.Data.DataColumn
        
        Private columnisSystemAdministrator As Global.System.Data.DataColumn
        
        Private columnisComplianceOfficer As Global.System.Data.DataColumn
        
        Private columncanEditNetworkControlTemplates As Global.System.Data.DataColumn
        
        Private columnViewable_by_list As Global.System.Data.DataColumn
        
        Private columnReadOnly_Access_To_Client_Data As Global.System.Data.DataColumn
        
        Private columnhas_Template_Control As Global.System.Data.DataColumn
        
        Private columnCanEditContactsAfterCreation As Global.System.Data.DataColumn
        
        Private columnCanEditCaseAccounts As Global.System.Data.DataColumn
        
        Private columnCanReassignWork As Global.System.Data.DataColumn
        
        Private columnisUserLockedOut As Global.System.Data.DataColumn
        
        Private columnPassword_Counter As Global.System.Data.DataColumn
        
        Private columnCanAttachDocsWhenReadOnly As Global.System.Data.DataColumn
        
        Private columnCommission_SplitFlatFee As Global.System.Data.DataColumn
        
        Private columnCommission_SplitBasis As Global.System.Data.DataColumn
        
        Private columnCanViewAdHocReports As Global.System.Data.DataColumn
        
        Private columnCanViewReports As Global.System.Data.DataColumn
        
        Private columnBranchCode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor_NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor_Notes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor_SupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor_Supervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor_TargetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor_Target
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Edit_SettingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEdit_Settings
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Edit_UsersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEdit_Users
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property View_ComplanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnView_Complance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property View_CommissionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnView_Commissions
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property View_OwnWorkOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnView_OwnWorkOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property View_BranchWorkOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnView_BranchWorkOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delete_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelete_Data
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
        Public ReadOnly Property LastAuditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastAudit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor_LevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor_Level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActivitiesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActivities
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupervisorRiskWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupervisorRiskWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Supervision_TypesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupervision_Types
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdministratorRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdministratorRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_OfficerRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_OfficerRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property View_ClosedClientsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnView_ClosedClients
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MortCheckPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMortCheckPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MortCheckNextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMortCheckNext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanAssignIntroducerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanAssignIntroducer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanUserEditProductDetailsAfterApplicationDateEnteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanUserEditProductDetailsAfterApplicationDateEntered
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NationalInsuranceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNationalInsuranceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Primary_RoleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimary_Role
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property isSystemAdministratorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisSystemAdministrator
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property isComplianceOfficerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisComplianceOfficer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property canEditNetworkControlTemplatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncanEditNetworkControlTemplates
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Viewable_by_listColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViewable_by_list
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReadOnly_Access_To_Client_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReadOnly_Access_To_Client_Data
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property has_Template_ControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhas_Template_Control
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanEditContactsAfterCreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanEditContactsAfterCreation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanEditCaseAccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanEditCaseAccounts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanReassignWorkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanReassignWork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property isUserLockedOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisUserLockedOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Password_CounterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword_Counter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanAttachDocsWhenReadOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanAttachDocsWhenReadOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_SplitFlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_SplitFlatFee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_SplitBasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_SplitBasis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanViewAdHocReportsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanViewAdHocReports
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanViewReportsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanViewReports
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BranchCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranchCode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As UsersRow
            Get
                Return CType(Me.Rows(index),UsersRow)
            End Get
        End Property
        
        Public Event UsersRowChanging As UsersRowChangeEventHandler
        
        Public Event UsersRowChanged As UsersRowChangeEventHandler
        
        Public Event UsersRowDeleting As UsersRowChangeEventHandler
        
        Public Event UsersRowDeleted As UsersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUsersRow(ByVal UserRef As String, ByVal User_Name As String, ByVal EYP_Password As String, ByVal Title As String, ByVal Initial As String, ByVal Surname As String, ByVal Firstname As String, ByVal Hourly_Charge As Single, ByVal Job_Title As String, ByVal Team As String, ByVal Branch As String, ByVal _Region As String, ByVal Company_Name As String, ByVal Address_Line1 As String, ByVal Address_Line2 As String, ByVal Address_Line3 As String, ByVal Address_Line4 As String, ByVal Post_Code As String, ByVal Fax As String, ByVal Email As String, ByVal Work_Tel As String, ByVal Mobile_Tel As String, ByVal Disable_Login As Boolean, ByVal Start_Date As Date, ByVal Leaving_Date As Date, ByVal Advisor As Boolean, ByVal Advisor_Notes As String, ByVal Advisor_Supervisor As String, ByVal Advisor_Target As Integer, ByVal Commission_Split As Single, ByVal Notes As String, ByVal Edit_Settings As Boolean, ByVal Edit_Users As Boolean, ByVal View_Complance As Boolean, ByVal View_Commissions As Boolean, ByVal View_OwnWorkOnly As Boolean, ByVal View_BranchWorkOnly As Boolean, ByVal Delete_Data As Boolean, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal LastAudit As Date, ByVal Advisor_Level As String, ByVal Activities As String, ByVal SupervisorRiskWeight As Long, ByVal Supervision_Types As String, ByVal AdministratorRef As String, ByVal Compliance_OfficerRef As String, ByVal View_ClosedClients As Boolean, ByVal MortCheckPercent As Long, ByVal MortCheckNext As Long, ByVal CanAssignIntroducer As Boolean, ByVal CanUserEditProductDetailsAfterApplicationDateEntered As Boolean, ByVal NationalInsuranceNumber As String, ByVal Primary_Role As String, ByVal isSystemAdministrator As Boolean, ByVal isComplianceOfficer As Boolean, ByVal canEditNetworkControlTemplates As Boolean, ByVal Viewable_by_list As String, ByVal ReadOnly_Access_To_Client_Data As Boolean, ByVal has_Template_Control As String, ByVal CanEditContactsAfterCreation As Boolean, ByVal CanEditCaseAccounts As Boolean, ByVal CanReassignWork As Boolean, ByVal isUserLockedOut As Boolean, ByVal Password_Counter As Integer, ByVal CanAttachDocsWhenReadOnly As Boolean, ByVal Commission_SplitFlatFee As Decimal, ByVal Commission_SplitBasis As String, ByVal CanViewAdHocReports As Boolean, ByVal CanViewReports As Boolean, ByVal BranchCode As String) As UsersRow
            Dim rowUsersRow As UsersRow = CType(Me.NewRow,UsersRow)
            Dim columnValuesArray() As Object = New Object() {UserRef, User_Name, EYP_Password, Title, Initial, Surname, Firstname, Hourly_Charge, Job_Title, Team, Branch, _Region, Company_Name, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Post_Code, Fax, Email, Work_Tel, Mobile_Tel, Disable_Login, Start_Date, Leaving_Date, Advisor, Advisor_Notes, Advisor_Supervisor, Advisor_Target, Commission_Split, Notes, Edit_Settings, Edit_Users, View_Complance, View_Commissions, View_OwnWorkOnly, View_BranchWorkOnly, Delete_Data, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, LastAudit, Advisor_Level, Activities, SupervisorRiskWeight, Supervision_Types, AdministratorRef, Compliance_OfficerRef, View_ClosedClients, MortCheckPercent, MortCheckNext, CanAssignIntroducer, CanUserEditProductDetailsAfterApplicationDateEntered, NationalInsuranceNumber, Primary_Role, isSystemAdministrator, isComplianceOfficer, canEditNetworkControlTemplates, Viewable_by_list, ReadOnly_Access_To_Client_Data, has_Template_Control, CanEditContactsAfterCreation, CanEditCaseAccounts, CanReassignWork, isUserLockedOut, Password_Counter, CanAttachDocsWhenReadOnly, Commission_SplitFlatFee, Commission_SplitBasis, CanViewAdHocReports, CanViewReports, BranchCode}
            rowUsersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUsersRow)
            Return rowUsersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUserRef(ByVal UserRef As String) As UsersRow
            Return CType(Me.Rows.Find(New Object() {UserRef}),UsersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UsersDataTable = CType(MyBase.Clone,UsersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UsersDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserRef = MyBase.Columns("UserRef")
            Me.columnUser_Name = MyBase.Columns("User_Name")
            Me.columnEYP_Password = MyBase.Columns("EYP_Password")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnInitial = MyBase.Columns("Initial")
            Me.columnSurname = MyBase.Columns("Surname")
            Me.columnFirstname = MyBase.Columns("Firstname")
            Me.columnHourly_Charge = MyBase.Columns("Hourly_Charge")
            Me.columnJob_Title = MyBase.Columns("Job_Title")
            Me.columnTeam = MyBase.Columns("Team")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnRegion = MyBase.Columns("Region")
            Me.columnCompany_Name = MyBase.Columns("Company_Name")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnPost_Code = MyBase.Columns("Post_Code")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnWork_Tel = MyBase.Columns("Work_Tel")
            Me.columnMobile_Tel = MyBase.Columns("Mobile_Tel")
            Me.columnDisable_Login = MyBase.Columns("Disable_Login")
            Me.columnStart_Date = MyBase.Columns("Start_Date")
            Me.columnLeaving_Date = MyBase.Columns("Leaving_Date")
            Me.columnAdvisor = MyBase.Columns("Advisor")
            Me.columnAdvisor_Notes = MyBase.Columns("Advisor_Notes")
            Me.columnAdvisor_Supervisor = MyBase.Columns("Advisor_Supervisor")
            Me.columnAdvisor_Target = MyBase.Columns("Advisor_Target")
            Me.columnCommission_Split = MyBase.Columns("Commission_Split")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnEdit_Settings = MyBase.Columns("Edit_Settings")
            Me.columnEdit_Users = MyBase.Columns("Edit_Users")
            Me.columnView_Complance = MyBase.Columns("View_Complance")
            Me.columnView_Commissions = MyBase.Columns("View_Commissions")
            Me.columnView_OwnWorkOnly = MyBase.Columns("View_OwnWorkOnly")
            Me.columnView_BranchWorkOnly = MyBase.Columns("View_BranchWorkOnly")
            Me.columnDelete_Data = MyBase.Columns("Delete_Data")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLastAudit = MyBase.Columns("LastAudit")
            Me.columnAdvisor_Level = MyBase.Columns("Advisor_Level")
            Me.columnActivities = MyBase.Columns("Activities")
            Me.columnSupervisorRiskWeight = MyBase.Columns("SupervisorRiskWeight")
            Me.columnSupervision_Types = MyBase.Columns("Supervision_Types")
            Me.columnAdministratorRef = MyBase.Columns("AdministratorRef")
            Me.columnCompliance_OfficerRef = MyBase.Columns("Compliance_OfficerRef")
            Me.columnView_ClosedClients = MyBase.Columns("View_ClosedClients")
            Me.columnMortCheckPercent = MyBase.Columns("MortCheckPercent")
            Me.columnMortCheckNext = MyBase.Columns("MortCheckNext")
            Me.columnCanAssignIntroducer = MyBase.Columns("CanAssignIntroducer")
            Me.columnCanUserEditProductDetailsAfterApplicationDateEntered = MyBase.Columns("CanUserEditProductDetailsAfterApplicationDateEntered")
            Me.columnNationalInsuranceNumber = MyBase.Columns("NationalInsuranceNumber")
            Me.columnPrimary_Role = MyBase.Columns("Primary_Role")
            Me.columnisSystemAdministrator = MyBase.Columns("isSystemAdministrator")
            Me.columnisComplianceOfficer = MyBase.Columns("isComplianceOfficer")
            Me.columncanEditNetworkControlTemplates = MyBase.Columns("canEditNetworkControlTemplates")
            Me.columnViewable_by_list = MyBase.Columns("Viewable_by_list")
            Me.columnReadOnly_Access_To_Client_Data = MyBase.Columns("ReadOnly_Access_To_Client_Data")
            Me.columnhas_Template_Control = MyBase.Columns("has_Template_Control")
            Me.columnCanEditContactsAfterCreation = MyBase.Columns("CanEditContactsAfterCreation")
            Me.columnCanEditCaseAccounts = MyBase.Columns("CanEditCaseAccounts")
            Me.columnCanReassignWork = MyBase.Columns("CanReassignWork")
            Me.columnisUserLockedOut = MyBase.Columns("isUserLockedOut")
            Me.columnPassword_Counter = MyBase.Columns("Password_Counter")
            Me.columnCanAttachDocsWhenReadOnly = MyBase.Columns("CanAttachDocsWhenReadOnly")
            Me.columnCommission_SplitFlatFee = MyBase.Columns("Commission_SplitFlatFee")
            Me.columnCommission_SplitBasis = MyBase.Columns("Commission_SplitBasis")
            Me.columnCanViewAdHocReports = MyBase.Columns("CanViewAdHocReports")
            Me.columnCanViewReports = MyBase.Columns("CanViewReports")
            Me.columnBranchCode = MyBase.Columns("BranchCode")
        End Sub
        
    End Class
    
End Class
