' Shows and edits one client product record in a Windows form. The constructor looks up the
' product by the current client's reference and the given ID. Load closes the form if that lookup
' failed; otherwise it runs Startup while isloading is set. Startup copies the row's fields into
' the controls. It then uses user permissions, configuration values and the edition from
' GetCDversion to decide which controls are enabled, visible or read-only, and ends by setting up
' the integration buttons and an optional corporate control. Every step works on the product and
' client rows held in fields, so each one relies on the constructor having found the product row.
Option Strict Off
Option Explicit On

Imports GalnoRix.Intergration
Imports crmLinks

Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonConvayancing As System.Windows.Forms.Button
    Friend WithEvents txtAdvisor2Payment As crm.NumberBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtAdvisor1Payment As crm.NumberBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ButtonApply As System.Windows.Forms.Button
    Friend WithEvents ButtonReview As System.Windows.Forms.Button
    Friend WithEvents CiSumAssuredLabel As System.Windows.Forms.Label
    Friend WithEvents CiSumAssuredNumberBox As NumberBox
    Friend WithEvents IPCategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents IPCategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents NotTakenUpDateLabel As System.Windows.Forms.Label
    Friend WithEvents NotTakenUpDateLookup As DateLookup
    Friend WithEvents CheckBoxSubmittedExternally As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CorporateRefLabel As System.Windows.Forms.Label
    Friend WithEvents CorporateRefTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PanelCorporateCustomControl As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ContactPackager As ContactView

    ''' <summary>
    ''' Set from GlobalApp.ClientData when the instance is created, before the constructor body
    ''' runs. The product count taken in the constructor therefore reads the object that
    ''' GlobalApp.ClientData held at that moment.
    ''' </summary>
    Private WithEvents ClientD As crmDBA.Client = GlobalApp.ClientData

    'Objects for DB connection and interaction.
    'Products OB
    Private m_ProductID As String
    Private m_ProductRec As crmDBA.ClientDataSet.ClientProductsRow
    ''' <summary>
    ''' The number of product rows in the client data when this form was constructed.
    ''' </summary>
    Private _ProductCountWhenFormLoaded As Integer
    'Mortgages OB
    Private m_MortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow
    Private m_clientRec As crmDBA.ClientDataSet.ClientRow
    Private m_clientRec2 As crmDBA.ClientDataSet.Client2Row
    'environment
    Private RenameProvidersList As Hashtable
    'Quoteing part
    Private m_QuoteDocRef As String
    'End of quoting part

    Private Tolist(6) As String

    'screens options
    Private isProductLockingEnabled As Boolean
    Private m_Quitnosave As Boolean = False

    ''' <summary>
    ''' Set by SetUpCorporateSpecificControl; stays Nothing unless a corporate control applies to
    ''' the current user settings.
    ''' </summary>
    Private _CorporateSpecificControl As crm.CorporateProductDetail.ICorporateSpecificControl

    Public Sub New(ByVal ID As String)
        MyBase.New()

        ' Cleared before InitializeComponent, so it already holds zero while the designer code
        ' sets up the controls.
        TypeChangeCount = 0
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        _ProductCountWhenFormLoaded = ClientD.DB.ClientProducts.Count
        ' Add any initialization after the InitializeComponent() call.
        m_ProductID = ID

        ' Looks up the row by the composite key of client reference and product ID. A missing row
        ' gives Nothing rather than an exception, and that Nothing is what Load later checks.
        m_ProductRec = GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(GlobalApp.ClientData.ClientRef, ID)
        If m_ProductRec Is Nothing Then
            ' Only a message is shown here. Construction still finishes and the form object stays
            ' usable until Load closes it.
            GlobalFunctions.MsgBox("Error loading productID " & m_ProductID, MsgBoxStyle.Information, "The Key", False)
        End If

        ' Set even when the row was not found, because it only needs the ID string.
        Me.ViewTaskListAdmin1.ProductId = m_ProductID
    End Sub

    ''' <summary>
    ''' Maps the selected holder position to the enum: 0 is Lead, 1 is Co_Lead and 2 is Joint. Any
    ''' other index, including -1 with nothing selected, falls out of the Select and returns the
    ''' enum's default value.
    ''' </summary>
    Public ReadOnly Property Holder() As eClientInfoHolderInfo
        Get
            Select Case Holders.SelectedIndex
                Case 0
                    Return eClientInfoHolderInfo.Lead
                Case 1
                    Return eClientInfoHolderInfo.Co_Lead
                Case 2
                    Return eClientInfoHolderInfo.Joint
            End Select
        End Get
    End Property

    Private Sub ProductDetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub ProductDetail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' A product not found in the constructor closes here: a Close there disposes the form before it is shown.
        If m_ProductRec Is Nothing Then Me.Close() : Exit Sub
        ' The flag is true only while Startup fills the controls.
        isloading = True
        Startup()
        isloading = False
    End Sub

    ''' <summary>
    ''' Fills the form from m_ProductRec and applies permission and configuration rules. A missing
    ''' License, User, CurrentUser or Links object ends it silently with the controls unfilled.
    ''' Steps that lock the form (RestrictAccess, ReadOnly, LockProductsAfterAppDateEntered) come
    ''' after the values are loaded, so the values still appear on a locked form.
    ''' </summary>
    Private Sub Startup()
        Dim holderText As String
        Dim holderIndex As Integer
        Dim HoldersListNoLines As String()
        Dim bMBLNTUSubmitted As Boolean
        Dim initialClientPosition As String
        Dim initialPropertyStatus As String
        Dim i_mtefAFapplicable As Boolean

        If GlobalApp.License Is Nothing Then Exit Sub
        If GlobalApp.User Is Nothing Then Exit Sub
        If GlobalApp.CurrentUser Is Nothing Then Exit Sub
        If GlobalApp.Links Is Nothing Then Exit Sub

        Me.Notes1.SalesInfoUID = m_ProductRec.SalesInfoUID
        Notes1.LoadNotes(GlobalApp.ClientData, Me.m_ProductID)


        ' The default is written into the row itself, not only onto the screen. A row that was
        ' Unchanged therefore becomes Modified.
        If m_ProductRec.IsCorporateSubmissionStatusCodeNull Then
            'Added so that the corp status was not assgined 
            m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.ReadyToSubmit
        End If
        ButtonConvayancing.Visible = IntegrationPicker.HasIntegrations(eIntegrationType.Converancer2_0)
        Notes1.ReadOnly = False
        CmbTermBB.DataSource = [Enum].GetNames(GetType(eBenefitBasis))

        'Fact Find Mortgage Sourcing Available
        BMortgageSourcing.Enabled = Not (GlobalApp.Links.MBL_datapath = "" And GlobalApp.Links.TRIGOLD_datapath = "")
        ' This exit comes after notes, type choices and sourcing have been set, so a missing
        ' GlobalVars leaves the rest of the form unset.
        If GlobalApp.GlobalVars Is Nothing Then Exit Sub

        If GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable = crmDBA.SystemInfo.UserSettings.eFFsourcingOption.FullFactFindComplete Then
            If Not GlobalApp.ClientData.FactFindCompleted Then
                GroupMortSourcing.Text = "Please complete fact find"
            End If
        End If
        m_clientRec = GlobalApp.ClientData.DB.Client(0)
        m_clientRec2 = GlobalApp.ClientData.DB.Client2(0)

        isProductLockingEnabled = crmDBA.Client.isProductLockingEnabled(GlobalApp.User)

        Me.TypeList.Items.AddRange(GlobalApp.GlobalVars.ProductTypeArray)
        ' Once a product has a stored type, the type list shows it and is disabled, so the type
        ' cannot be changed on an existing record.
        If Not m_ProductRec.IsTypeNull Then
            Me.TypeList.Text = m_ProductRec.Type.Trim
            Me.TypeList.Enabled = False
        End If

        'Renaming providers
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then ' pen and paper
            ' The comparison ignores case. "Mortgage" is dropped from the choices only for a new
            ' row whose client is "Protection Only"; existing rows keep the full list.
            If String.Compare(GlobalApp.ClientData.DB.Client2(0).InitialClientPosition, "Protection Only", True) = 0 AndAlso _
               m_ProductRec.RowState = DataRowState.Added Then

                Me.TypeList.Items.Remove("Mortgage")

            End If
        End If

        RenameProvidersList = GlobalApp.User.GetProvidersConversionList ' common for all lenders

        Me.ButtonInsuranceTermQuote.Text = GlobalApp.User.GetValue("ButtonLabelTermLife", "Life")

        'Sort out basis for insurance products
        If Not m_ProductRec.IsBasisNull Then
            If GlobalApp.GlobalVars.ProductExists("Insurance", "Term Assurance") Then
                ' The row itself is rewritten. For example, "Level Term Assurance" is stored back
                ' as "Term Assurance" when that product exists in the global list, and the
                ' sub-type box then shows the new value.
                If m_ProductRec.Basis.Trim = "Level Term Assurance" Or m_ProductRec.Basis.Trim = "Decreasing Term Assurance" Then
                    m_ProductRec.Basis = "Term Assurance"
                End If
            End If
            Me.SubType.Text = m_ProductRec.Basis.Trim
        End If
        If Not m_ProductRec.IsStatusNull Then
            Me.StatusList.Text = m_ProductRec.Status.Trim
        End If
        ' For the Lanvalor edition, the block further down disables this again, so the later
        ' assignment wins.
        If String.Compare(StatusList.Text, "Submitted to MBU", True) = 0 Then
            StatusList.Enabled = True
        End If

        If Not m_ProductRec.IsNext_Review_DateNull Then
            Me.ReviewDate.Text = m_ProductRec.Next_Review_Date
        End If
        If m_ProductRec.RowState = DataRowState.Added Then
            Me.NewBusiness.Enabled = 1
        End If
        ' A null flag makes the box checked by default. Under Option Strict Off the integer 1
        ' converts to True.
        If m_ProductRec.IsNewBusinessNull Then
            Me.NewBusiness.Checked = 1
        Else
            Me.NewBusiness.Checked = m_ProductRec.NewBusiness
        End If
        Me.AdviceGiven.Text = m_ProductRec.Advised_Sale
        cboRegulated.Text = m_ProductRec.Regulated
        lblStatus.Text = GlobalApp.User.GetValue("PrdStatusDescription", "Status")
        txtCaseRef.Text = m_ProductRec.CaseReference

        Dim HoldersList As String() = GlobalApp.ClientData.GetHolders(False)
        Holders.Items.AddRange(HoldersList)
        holderText = m_ProductRec.Holder.Trim()


        HoldersListNoLines = GlobalApp.ClientData.GetHolders(True)
        ' GetHolders(True) returns the plain forms of the names, which are compared with the
        ' stored holder text. The entry at the same index in the display list is then shown.
        ' Example: a stored value found at index 2 is shown as HoldersList(2). If nothing matches,
        ' IndexOf returns -1 and the stored text is shown unchanged.
        holderIndex = Array.IndexOf(HoldersListNoLines, holderText)

        If holderIndex >= 0 Then holderText = HoldersList(holderIndex)

        Me.Holders.Text = holderText

        Me.DescriptionTextBox.Text = m_ProductRec.Description_Short

        LoadCommissionTab()
        DocView.productID(Me.m_ProductID)
        DocView.AdvisorRef = m_ProductRec.Advisor
        CreateDocBox.Setup(DocView, m_ProductID, "", "")

        GlobalApp.User.FillStatusFlagCombo(Me.cboFlagStatus)
        Me.cboFlagStatus.Text = m_ProductRec.FlagStatus

        ' Access is restricted only when the configured read-only status equals the flag status,
        ' the flag status is not empty, and the user's branch differs from the configured exempt
        ' branch.
        If ((GlobalApp.User.GetValue("ReadOnlyCaseStatus", "") = m_ProductRec.FlagStatus) And (Not (m_ProductRec.FlagStatus = ""))) AndAlso (GlobalApp.CurrentUser.Branch <> GlobalApp.User.GetValue("ReadOnlyCaseNotBranch", "")) Then
            RestrictAccess()
        End If


        If m_ProductRec.RowState = DataRowState.Added Then
            Me.cmdCancel.Visible = True
        End If

        ' When the setting is exactly "True", each opening of an existing case adds a note with
        ' the user's name. New rows are not logged.
        If GlobalApp.User.GetValue("LogCaseAccessInNotes", "") = "True" Then
            If m_ProductRec.RowState <> DataRowState.Added Then
                GlobalApp.ClientData.AddNote("Case accessed by " & GlobalApp.CurrentUser.Firstname & " " & GlobalApp.CurrentUser.Surname, m_ProductID, "", "", GlobalApp.ClientData.CurrentSalesInfoUID)
            End If
        End If
        'ID stands for screen name and the group of the Mandatory fields.
        man = Main.GetMandData("MortgageTab")

        ' No mandatory-field data for "MortgageTab" simply leaves the tab without mandatory
        ' markings.
        If man IsNot Nothing Then
            man.ShowMandatory(Me.MortMaintab)
        End If

        Me.Proccessing.ProductID = m_ProductID

        If m_ProductRec.Advisor <> "" Then
            Me.Proccessing.AdvisorRef = m_ProductRec.Advisor
        End If

        If Not m_ProductRec.IsCompliance_CompleteNull Then
            dteAuditDate.DateValue = m_ProductRec.Compliance_Complete
        End If
        txtComplianceNotes.Text = m_ProductRec.Compliance_FlagReason
        txtAuditFollowup.Text = m_ProductRec.Compliance_Actions_Req
        If Not m_ProductRec.IsCompliance_Actions_CompleteNull Then
            dteFollowupDone.DateValue = m_ProductRec.Compliance_Actions_Complete
        End If
        If Not m_ProductRec.IsCompliance_Actions_RequestedNull Then
            dteComplianceActionReq.DateValue = m_ProductRec.Compliance_Actions_Requested
        End If

        ' These compliance controls are only ever unlocked here. A user without compliance view
        ' keeps whatever state the designer gave them.
        If GlobalApp.CurrentUser.View_Complance Then
            chkAuditReq.Enabled = True
            lblAuditChkComplete.Enabled = True
            dteAuditDate.Enabled = True
            txtComplianceNotes.ReadOnly = False
            txtAuditFollowup.ReadOnly = False
        End If

        If m_ProductRec.Compliance_Flagged Then
            chkAuditReq.Checked = True
        End If

        'New fields
        Select Case GlobalApp.User.UserSettings.GetCDversion
            ' Standard allows future application, completion and exchange dates. Sesame forbids
            ' future dates and dates more than twelve months back. The rules apply to both the
            ' main AppDate and the summary's AppDate.
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Standard
                Me.txtExchange.FutureDate = True
                Me.CompletDate.FutureDate = True
                Me.AppDate.FutureDate = True
                Me.InsSum.AppDate.FutureDate = True
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt
                Me.txtCaseRef.Enabled = False
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Sesame
                Me.AppDate.DontAllowFutureDates = True
                Me.InsSum.AppDate.DontAllowFutureDates = True
                Me.AppDate.NotMoreThan12MonthsAgo = True
                Me.InsSum.AppDate.NotMoreThan12MonthsAgo = True
        End Select


        ' Case fees stay editable when the permission is null; only an explicit False disables the
        ' edit and new buttons.
        If Not GlobalApp.CurrentUser.IsCanEditCaseAccountsNull Then
            If Not GlobalApp.CurrentUser.CanEditCaseAccounts Then
                'Accounts page
                btnEditCaseFee.Enabled = False
                btnNewCaseFee.Enabled = False
            End If
        End If


        ' The four configured codes are added as they are, empty ones included.
        If GlobalApp.User.GetValue("PiplineCodeEnabled", "") = "True" Then
            'Visible options and content
            lblPipeline.Visible = True
            cboPipeline.Visible = True
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode1", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode2", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode3", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode4", ""))
            cboPipeline.Text = m_ProductRec.ProductPipeline
            'Editibility options
            If GlobalApp.CurrentUser.Advisor Then
                cboPipeline.Enabled = False
            Else
                If m_ProductRec.Introducer = "" And GlobalApp.User.UserSettings.GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN Then
                    GlobalFunctions.MsgBox("Pipeline option not available, no introducer selected", MsgBoxStyle.Information, "The Key", False)
                    cboPipeline.Enabled = False
                End If

                If m_TotalCommis = 0 Then
                    GlobalFunctions.MsgBox("Pipeline option not available, no commission value entered", MsgBoxStyle.Information, "The Key", False)
                    cboPipeline.Enabled = False
                End If

            End If
        End If

        ' Any recorded new-business completion date restricts the form, whatever its value.
        If m_ProductRec.IsNewBusinessCompleteNull = False Then
            'Cannot be edited after business is submitted
            Me.RestrictAccess()
        End If
        ' IsApplyAvailable returns a string that is stored in Tag. Under Option Strict Off, Tag is
        ' compared with "" late-bound, and an empty result keeps the button hidden.
        Me.button_LandG_InsuanceApply.Tag = ProductDetail_Func.IsApplyAvailable(m_ProductID, m_QuoteDocRef)
        If Me.button_LandG_InsuanceApply.Tag <> "" Then
            Me.button_LandG_InsuanceApply.Visible = True
        End If


        ' Without product locking, a read-only client makes the form read-only at once. With
        ' locking, LockProduct is handed ReadOnly as a MakeFormReadOnly delegate so that it can
        ' apply read-only mode itself.
        If GlobalApp.ClientData.ClientReadOnly And isProductLockingEnabled = False Then Me.ReadOnly() 'just in case the case is opened twice ?
        If isProductLockingEnabled = True Then GlobalApp.ClientData.LockProduct(Me.m_ProductID, New crmDBA.Client.MakeFormReadOnly(AddressOf Me.ReadOnly))

        If Not GlobalApp.CurrentUser.Delete_Data Then btnDeleteCaseFee.Visible = False

        Select Case GlobalApp.User.UserSettings.GetCDversion
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Sesame
                Sesame()
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt
                Cobalt()
        End Select

        btnCreateRWL.Visible = GlobalApp.User.GetValue("RWLShow", "") = "True"

        'depending of status set screen to read only
        LockProductsAfterAppDateEntered()

        ' Some controls get Visible set again further down (valuation and integration buttons).
        ' Those later assignments are the values that stand.
        GlobalApp.User.HideControls(Me)

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            If GlobalApp.WorkingOffline Then
                EnterValuation.Visible = False
            End If
            ' The valuation button is enabled only when a valuation type past the first entry is
            ' chosen and the loan amount is numeric. Index 0 or a loan of "abc" leaves it
            ' disabled.
            EnterValuation.Enabled = ((Me.ValuationType.SelectedIndex > 0) And IsNumeric(Me.LoanAmount.Text))
        Else
            EnterValuation.Visible = False
        End If

        'MPPI to MPPI/ASU 3913

        Me.ButtonMortgageQuoteMPPI.Text = GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")
        ' Both MPPI buttons share one configured label, and the term and protection buttons read
        ' theirs from settings with defaults.
        Me.ButtonInsuranceMPPIQuote.Text = GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")
        Me.ButtonMortgageBCQuote.Text = GlobalApp.User.GetValue("ButtonLabelHome", "Household")
        Me.ButtonMortgageProtection.Text = GlobalApp.User.GetValue("ButtonLabelTermLife", "Life")
        Me.ButtonInsuranceIncomeProtectionQuote.Text = GlobalApp.User.GetValue("ButtonLabelProtection", "Protection")

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            bMBLNTUSubmitted = GlobalApp.ClientData.FactFindCompleted
            initialClientPosition = Nothing
            If Not GlobalApp.ClientData.DB.Client2(0).IsInitialClientPositionNull Then
                initialClientPosition = GlobalApp.ClientData.DB.Client2(0).InitialClientPosition
            End If
            initialPropertyStatus = Nothing
            If Not GlobalApp.ClientData.DB.Client2(0).IsInitialPropertyStatusNull Then
                initialPropertyStatus = GlobalApp.ClientData.DB.Client2(0).InitialPropertyStatus
            End If
            ' The case-insensitive comparisons treat a null position or status as matching
            ' nothing. The fact find must be completed. After that, a purchase position ("First
            ' Time Buyer", "Homemover", "BTL - purchase") also needs property status "found",
            ' while "Remortgage" or "BTL - remortgage" qualify on their own. Example: a completed
            ' fact find with "Remortgage" gives True; "Homemover" with status "searching" gives
            ' False.
            If (bMBLNTUSubmitted AndAlso _
                (((String.Compare(initialClientPosition, "First Time Buyer", True) = 0 OrElse String.Compare(initialClientPosition, "Homemover", True) = 0 OrElse String.Compare(initialClientPosition, "BTL - purchase", True) = 0) _
                 AndAlso String.Compare(initialPropertyStatus, "found", True) = 0) _
                 OrElse
                  (String.Compare(initialClientPosition, "Remortgage", True) = 0 OrElse String.Compare(initialClientPosition, "BTL - remortgage", True) = 0))) Then
                i_mtefAFapplicable = True
            Else
                i_mtefAFapplicable = False
            End If
            Me.btnMTEFAF.Enabled = i_mtefAFapplicable
            Me.AppDate.Enabled = i_mtefAFapplicable

            If String.Compare(StatusList.Text, "Submitted to MBU", True) = 0 Then
                StatusList.Enabled = False
            End If

            ' ERC is set read-only here for Lanvalor, before MakeERCReadOnly runs below.
            Me.ERC.ReadOnly = True
        End If

        GlobalApp.LoadProductSummary(m_ProductRec, Me.InsSum)

        MakeIntegrationButtonsVisible()
        MakeERCReadOnly()

        If GlobalApp.User.UserSettings.isSesame Then
            Sesame_Establish_eNBS_SubmissionStatus()
        End If

        ' For TelbeRel, working offline locks the status list, overriding any enabling done
        ' earlier.
        If GlobalApp.User.UserSettings.isTelbeRel Then
            If GlobalApp.WorkingOffline Then
                StatusList.Enabled = False
            End If
        End If

        If GlobalApp.User.GetValue("RestrictProviderProductDetails", "") = "True" Then
            ' A drop-down list style permits only listed providers and no typed text.
            Provider.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        End If

        SetUpCorporateSpecificControl()

    End Sub

    ''' <summary>
    ''' Only TelbeRel has a corporate control. The form grows by the control's height so the panel
    ''' contents fit.
    ''' </summary>
    Private Sub SetUpCorporateSpecificControl()
        Dim productInfo As CorporateProductDetail.ProductInfo
        Dim corporateControl As Windows.Forms.Control

        ' Select Case True picks the first case whose condition is True, so more editions can be
        ' added above Case Else.
        Select Case True
            Case GlobalApp.User.UserSettings.isTelbeRel
                Me._CorporateSpecificControl = New crm.CorporateProductDetail.TelbeRel.UserControl

            Case Else
                Me._CorporateSpecificControl = Nothing

        End Select

        If Me._CorporateSpecificControl IsNot Nothing Then
            ' The control gets the form and both rows through ProductInfo and loads its own values
            ' from them.
            productInfo = New CorporateProductDetail.ProductInfo(Me, m_MortgageRec, m_ProductRec)
            _CorporateSpecificControl.LoadData(productInfo)
            ' Under Option Strict Off this converts the interface to Control at run time, so the
            ' implementation must also be a Control.
            corporateControl = Me._CorporateSpecificControl
            Me.PanelCorporateCustomControl.Controls.Add(corporateControl)
            ' The form grows by the control's height so the panel contents fit without shrinking
            ' other areas.
            Me.Height += corporateControl.Height
        End If

    End Sub

    ''' <summary>
    ''' Shows each quote button only when the user has the matching integration. It then works out
    ''' the apply and review buttons from EnableApplyButton and the row's integration name.
    ''' </summary>
    Private Sub MakeIntegrationButtonsVisible()

        Me.ButtonInsuranceHouseHoldQuote.Visible = Integrations.HasIntegrations(eIntegrationType.BondCode, GlobalApp.User)
        Me.ButtonInsuranceMPPIQuote.Visible = Integrations.HasIntegrations(eIntegrationType.MPPICode, GlobalApp.User)
        Me.ButtonInsuranceTermQuote.Visible = Integrations.HasIntegrations(eIntegrationType.TermCode, GlobalApp.User)
        Me.ButtonInsuranceIncomeProtectionQuote.Visible = Integrations.HasIntegrations(eIntegrationType.CINopolis, GlobalApp.User)

        ' This overrides the visibility Startup set earlier through IntegrationPicker, because it
        ' runs later.
        Me.ButtonConvayancing.Visible = Integrations.HasIntegrations(eIntegrationType.Converancer2_0, GlobalApp.User)

        Me.ButtonMortgageBCQuote.Visible = Integrations.HasIntegrations(eIntegrationType.BondCode, GlobalApp.User)
        Me.ButtonMortgageProtection.Visible = Integrations.HasIntegrations(eIntegrationType.TermCode, GlobalApp.User)
        Me.ButtonMortgageQuoteMPPI.Visible = Integrations.HasIntegrations(eIntegrationType.MPPICode, GlobalApp.User)

        ' The group is hidden only when bond, term and MPPI are all absent. The CINopolis button
        ' does not count toward this.
        If Integrations.HasIntegrations(eIntegrationType.BondCode, GlobalApp.User) = False AndAlso
            Integrations.HasIntegrations(eIntegrationType.TermCode, GlobalApp.User) = False AndAlso
            Integrations.HasIntegrations(eIntegrationType.MPPICode, GlobalApp.User) = False Then
            Me.GroupInsLinks.Visible = False
        End If

        Me.ButtonApply.Enabled = EnableApplyButton()
        Me.ButtonApply.Visible = EnableApplyButton()
        Me.ButtonReview.Enabled = EnableApplyButton()
        Me.ButtonReview.Visible = EnableApplyButton()
        ' The match ignores case, so "Exchange" or "EXCHANGE" also qualifies. Review is widened to
        ' 156 pixels to fit its longer label and takes over the apply role.
        If m_ProductRec.ApplicationData_Integration.ToLower.Contains("exchange") Then
            Me.ButtonApply.Visible = False
            Me.ButtonReview.Width = 156
            Me.ButtonReview.Text = "Review/Requote/Apply"
        End If
    End Sub

    ''' <summary>
    ''' Sesame has no case fees tab. It shows the corporate reference from the row instead.
    ''' </summary>
    Private Sub Sesame()
        Me.MortTabCo.TabPages.Remove(Me.CaseFeesTab)
        CorporateRefTextBox.Text = m_ProductRec.CorporateReference
    End Sub

End Class
