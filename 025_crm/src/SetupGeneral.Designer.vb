Imports System.ComponentModel
Imports crmReports.Reports
Imports crmDBA.DataAccess
Imports GalnoRix.Intergration
Imports crmCommon.Windows.Classes
Imports GalnoRix.Intergration.SupplementaryDocuments
Imports crmCommon.Windows.Classes.WorkList
Imports crmDBA.UserData

Partial Public Class SetupGeneral
    Inherits BaseScreen

    Public sysRec As crmDBA.UserData.SystemSettingsRow

    'Required by the Windows Form Designer
    Private components As IContainer

#Region "Windows Form Designer Generated Code"

    Friend WithEvents AllAdvisors As System.Windows.Forms.CheckBox
    Friend WithEvents OnlineTab As System.Windows.Forms.TabPage
    Friend WithEvents AssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabGen As System.Windows.Forms.TabPage
    Friend WithEvents MortLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLogin As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusGrid As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents chkLogAccess As System.Windows.Forms.CheckBox
    Friend WithEvents TabIDD As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ShowIDD As System.Windows.Forms.CheckBox
    Friend WithEvents btnCreateIDD As System.Windows.Forms.Button
    Friend WithEvents TemplateList1 As System.Windows.Forms.ComboBox
    Friend WithEvents TemplateList2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TemplateList3 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLinksTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtURL1 As System.Windows.Forms.TextBox
    Friend WithEvents txtURL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLinksTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnNews As System.Windows.Forms.Button
    Friend WithEvents GroupBoxRWL As System.Windows.Forms.GroupBox
    Friend WithEvents btnRWL As System.Windows.Forms.Button
    Friend WithEvents cboRWLTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkRWL As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxIDD As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkIDDMand As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsersEditLetters As System.Windows.Forms.CheckBox
    Friend WithEvents TabFactFind As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtClientStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtProductStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkMortFFsnap As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MTempleList As System.Windows.Forms.ComboBox
    Friend WithEvents TabReports As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPipeline1 As System.Windows.Forms.TextBox
    Friend WithEvents chkPipeAllo As System.Windows.Forms.CheckBox
    Friend WithEvents txtPipeline2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPipeline3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPipeline4 As System.Windows.Forms.TextBox
    Friend WithEvents chkFFsnaponApp As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboFFMort As System.Windows.Forms.ComboBox
    Friend WithEvents cboTermWorkList As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboHomeWorkList As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboASUworkList As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboFFMortGI As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboFFGI As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboFFSL As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabMain As System.Windows.Forms.TabPage
    Friend WithEvents txtFSAnumber As System.Windows.Forms.TextBox
    Friend WithEvents LbFSANumber As System.Windows.Forms.Label
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkRWLstandard As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdvisorNoViewClosed As System.Windows.Forms.CheckBox
    Friend WithEvents txtComplaintEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkFFsnaponChange As System.Windows.Forms.CheckBox
    Friend WithEvents txtTerrCheckEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkIDDasPDF As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppDateOnlyAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtContactDetails As System.Windows.Forms.TextBox
    Friend WithEvents chkFFuseStandardParas As System.Windows.Forms.CheckBox
    Friend WithEvents PanelFactFindTemplates As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDA As System.Windows.Forms.RadioButton
    Friend WithEvents optARNetwork As System.Windows.Forms.RadioButton
    Friend WithEvents optAR As System.Windows.Forms.RadioButton
    Friend WithEvents txtComplianceEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCheckExcelVer As System.Windows.Forms.Button
    Friend WithEvents chkAutoReports As System.Windows.Forms.CheckBox
    Friend WithEvents lblExcelVer As System.Windows.Forms.Label
    Friend WithEvents header As crm.Header
    Friend WithEvents btpn As System.Windows.Forms.Button
    Friend WithEvents chkWorkListMustBeComplete As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProductRefPrefix As System.Windows.Forms.TextBox
    Friend WithEvents chkDisableWorkListNewClient As System.Windows.Forms.CheckBox
    Friend WithEvents cboFFSLGI As System.Windows.Forms.ComboBox
    Friend WithEvents TabDPA As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CheckBoxDPAisEnabled As CheckBox
    Friend WithEvents RichTextBoxFooter As RichTextBox
    Friend WithEvents RichTextBoxMainText As RichTextBox
    Friend WithEvents ContextMenuDPAmain As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuDPAfooter As ContextMenuStrip
    Friend WithEvents ToolStripMenuItemfooterCut As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemfooterPaste As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemfooterSelectAll As ToolStripMenuItem
    Friend WithEvents DPAQuestionMustBeCompleted As CheckBox
    Friend WithEvents Chklockproducts As System.Windows.Forms.CheckBox

    Friend WithEvents TabTasksAlerts As TabPage
    Friend WithEvents BNormal As Button
    Friend WithEvents BLow As Button
    Friend WithEvents BHigh As Button
    Friend WithEvents LbNormal As Label
    Friend WithEvents LbLow As Label
    Friend WithEvents LbHigh As Label
    Friend WithEvents LabelTANormal As Label
    Friend WithEvents LabelTALow As Label
    Friend WithEvents LabelTAHigh As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CompletionAddDays As TextBox
    Friend WithEvents ExchangedAddDays As TextBox
    Friend WithEvents OfferedAddDays As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents txtMonthsToAddInitialExpiryDate As TextBox
    Friend WithEvents chkRWLasPDF As CheckBox
    Friend WithEvents Lists As TabPage
    Friend WithEvents RemoveMortgageBusinessType As Button
    Friend WithEvents EditMortgageBusinessType As Button
    Friend WithEvents AddMortgageBusinessType As Button
    Friend WithEvents Groups As ComboBox
    Friend WithEvents Label39 As Label
    Friend WithEvents GroupItems As ListBox
    Friend WithEvents chkAdvisorCaseAccounts As CheckBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents chkOnlineFFenable As CheckBox
    Friend WithEvents chklstOnlineFFscreens As CheckedListBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents SupplementaryDocuments1 As SupplementaryDocuments
    Friend WithEvents ProviderEmail As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents ValuationScales As TabPage
    Friend WithEvents ValuationType As ComboBox
    Friend WithEvents Label41 As Label
    Friend WithEvents RemoveValuationTypeProperty As Button
    Friend WithEvents EditValuationTypeProperty As Button
    Friend WithEvents AddValuationTypeProperty As Button
    Friend WithEvents ValuationTypeProperties As DataGridView
    Friend WithEvents Label44 As Label
    Friend WithEvents ValuationVAT As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents ValuationInvoice As ComboBox
    Friend WithEvents Label42 As Label
    Friend WithEvents PropertyValueFrom As DataGridViewTextBoxColumn
    Friend WithEvents PropertyValueTo As DataGridViewTextBoxColumn
    Friend WithEvents FeeType As DataGridViewTextBoxColumn
    Friend WithEvents ClientFee As DataGridViewTextBoxColumn
    Friend WithEvents InstructionFee As DataGridViewTextBoxColumn
    Friend WithEvents txtUserGroupingLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblUserGroupingLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBoxPasswordRules As GroupBox
    Friend WithEvents LbPasswordMax As Label
    Friend WithEvents NumericUpDownPMinLen As NumericUpDown
    Friend WithEvents NumericUpDownPmaxLen As NumericUpDown
    Friend WithEvents Ckpasswordcontains1Didgitand1char As CheckBox
    Friend WithEvents CkPasswordNotSimilarTousername As CheckBox
    Friend WithEvents LbPasswordMin As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents NumericUpDownLogginAttempts As NumericUpDown
    Friend WithEvents ViewConfigurableLists As ViewConfigurableListSelectValuesList
    Friend WithEvents pnlLanvalor As Panel
    Friend WithEvents gbxHScard As GroupBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtHSCardLinkURL As TextBox
    Friend WithEvents lblHeadStartCard As Label
    Friend WithEvents txtHSCardLinkText As TextBox
    Friend WithEvents btnMonthlyMortgageCosts As Button
    Friend WithEvents Label46 As Label
    Friend WithEvents txtLenderAffordabilityCalculatorLinkURL As TextBox
    Friend WithEvents chkMandatoryIndicator As CheckBox
    Friend WithEvents AllowEditIntegrationLogin As CheckBox
    Friend WithEvents EnableProspects As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxFFSourcing As ComboBox
    Friend WithEvents Label47 As Label
    Friend WithEvents GridConfigButton As Button
    Friend WithEvents AllowSnapshotDeletion As CheckBox
    Friend WithEvents ViewAuditData As System.Windows.Forms.Button
    Friend WithEvents EnableMultiProductClosing As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxAdminReview As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelReviewDefaultStartDate As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownReviewDefaultEndDate As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownReviewDefaultStartDate As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelReviewDefaultEndDate As System.Windows.Forms.Label
    Friend WithEvents CheckBoxReviewDisplayDebugInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

#End Region

End Class
