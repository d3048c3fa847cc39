' Loads the general system setup screen's controls from the system settings row and from keyed
' stored values, and checks the password length and online fact find options before saving.
' SaveScreen runs validateData and calls saveData only when it reports success, so a rejected
' screen leaves stored settings untouched. The load handler reads most values through
' GlobalApp.User.GetValue, often with a default string. It removes the online and valuation tabs
' depending on the connection method and the configured version. Validation gathers every problem
' into one message instead of stopping at the first.
Imports System.Collections.Generic
Imports System.Linq
Imports crmCommon
Imports System.Net.Mail
Imports GalnoRix.IntergrationSDK.IntermediaryPartnershipChannel.Entities
Imports mshtml

Partial Public Class SetupGeneral
    Inherits BaseScreen

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' The screen always reports itself as editable: the getter returns False and the setter
    ''' discards any assigned value. The DefaultValue attribute matches that constant for the
    ''' designer.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property
    Public Overrides Function SaveScreen() As Boolean
        ' validateData has no declared return type, so its Object result is converted with CBool,
        ' and saveData is reached only when every check passed.
        If CBool(validateData()) Then
            saveData()
        End If
    End Function
    ''' <summary>
    ''' Each failing rule appends a line and clears valid, so several problems are reported
    ''' together; the result is shown and returned only after all rules have run.
    ''' </summary>
    Private Function validateData()
        Dim errorMessages As New Text.StringBuilder
        Dim valid As Boolean = True
        Dim FFOnline As Boolean = (GlobalApp.DBsettings.IsOnlineDB()) AndAlso (Me.chkOnlineFFenable.Checked = True)

        ' Select Case takes the first matching branch, so a minimum of 0 reports only the zero
        ' error and skips the comparison with the maximum.
        Select Case Me.NumericUpDownPMinLen.Value
            Case 0
                errorMessages.Append("The password minimum length must be greater than 0.").AppendLine()
                valid = False
            ' Equal values also fail: a minimum of 8 with a maximum of 8 is rejected, while 7 with
            ' 8 passes.
            Case Is >= Me.NumericUpDownPmaxLen.Value
                errorMessages.Append("The passwords minimum length cannot be greater than the passwords maximum length.").AppendLine()
                valid = False
        End Select

        Select Case Me.NumericUpDownPmaxLen.Value
            Case Is <= 0
                errorMessages.Append("The passwords maximum length must be greater than 0.").AppendLine()
                valid = False
        End Select

        ' The screen list is required only when the database is online and the online fact find
        ' checkbox is ticked; otherwise an empty list is accepted.
        If FFOnline Then
            If Me.chklstOnlineFFscreens.CheckedItems.Count = 0 Then
                errorMessages.Append("Please select at least one value for online fact find.").AppendLine()
                ' Focus moves to the list so the user lands on the field that needs fixing.
                Me.chklstOnlineFFscreens.Focus()
                valid = False
            End If
        End If

        If Not valid Then
            ' The closing line is appended once, after all rule messages, and the box appears only
            ' when at least one rule failed.
            errorMessages.Append("No changes have been saved.").AppendLine()
            MsgBox(errorMessages.ToString, MsgBoxStyle.Information)
        End If

        Return valid
    End Function


    Private Sub SetupGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dst As DataSet
        Dim dr As DataRow

        ' Only the first SystemSettings row is read; the firm details, the all-advisors flag and
        ' the DPA rich text below come from it, and the rest come from keyed values.
        sysRec = CType(GlobalApp.User.db.SystemSettings.Rows(0), crmDBA.UserData.SystemSettingsRow)

        If sysRec Is Nothing Then
            ' Exit Sub leaves every control after this point in its designer state.
            MsgBox("Error System Settings record missing") : Exit Sub
        End If

        AllAdvisors.Checked = sysRec.AllUsersAreAdvisors
        txtFSAnumber.Text = sysRec.FSA_RefNo
        txtFirmName.Text = sysRec.Company_Name

        txtComplaintEmail.Text = GlobalApp.User.GetValue("ComplaintEmail")
        txtTerrCheckEmail.Text = GlobalApp.User.GetValue("TerrCheckEmail")
        txtComplianceEmail.Text = GlobalApp.User.GetValue("ComplianceAlertEmail")
        ProviderEmail.Text = GlobalApp.User.GetValue("ProviderEmail")
        txtContactDetails.Text = GlobalApp.User.GetValue("MainMenuContactDetails")

        ' The stored value defaults to "0" and is cast to the firm type enum; any value other than
        ' ARnetwork or AR ticks neither of these two options.
        Select Case CType(GlobalApp.User.GetValue("FirmFSAtype", "0"), crmDBA.SystemInfo.UserSettings.eFirmFSAtype)
            Case crmDBA.SystemInfo.UserSettings.eFirmFSAtype.ARnetwork
                optARNetwork.Checked = True
            Case crmDBA.SystemInfo.UserSettings.eFirmFSAtype.AR
                optAR.Checked = True
        End Select

        'check if online
        If GlobalApp.DBsettings.Method <> "WS" Then
            ' Any method other than "WS" removes the online tab, so the online-only controls in
            ' the Else branch are never filled.
            TabControl1.TabPages.Remove(OnlineTab)
        Else
            GlobalApp.User.FillCombo(AssignedTo, False, GlobalApp.User.GetValue("AssignNewOnlineWork", ""))
            ' Page names are appended directly to ConnectString with no separator added, so the
            ' links are well formed only if ConnectString already ends with one.
            MortLink.Text = GlobalApp.DBsettings.ConnectString & "MortgageEnquiry.aspx"
            LinkLogin.Text = GlobalApp.DBsettings.ConnectString & "Default.aspx"

            setCheckbox(chkAutoReports, "AutoReport")

            txtProductRefPrefix.Text = GlobalApp.User.GetValue("NextProductCaseRefPrefix")
        End If

        dst = GlobalApp.User.GetAdminTemplates("Mortgage")
        ' Items are added before Text is set so that a stored template name matching a listed item
        ' is shown; each insurance template name goes into all three insurance work list combos.
        For Each dr In dst.Tables(0).Rows
            MTempleList.Items.Add(dr("name"))
        Next
        MTempleList.Text = GlobalApp.User.GetValue("MortgageWorkListOnApp")

        dst = GlobalApp.User.GetAdminTemplates("Insurance")
        For Each dr In dst.Tables(0).Rows
            cboTermWorkList.Items.Add(dr("name"))
            cboHomeWorkList.Items.Add(dr("name"))
            cboASUworkList.Items.Add(dr("name"))
        Next
        cboTermWorkList.Text = GlobalApp.User.GetValue("TermWorkListOnApp")
        cboHomeWorkList.Text = GlobalApp.User.GetValue("HomeWorkListOnApp")
        cboASUworkList.Text = GlobalApp.User.GetValue("ASUWorkListOnApp")

        setCheckbox(chkWorkListMustBeComplete, "CompleteWorkListToClose")
        setCheckbox(chkDisableWorkListNewClient, "DisableWorkListNewClient")

        GlobalApp.User.FillTemplateCombo(TemplateList1, GlobalApp.User.GetValue("IDDTemplate1"))
        GlobalApp.User.FillTemplateCombo(TemplateList2, GlobalApp.User.GetValue("IDDTemplate2"))
        GlobalApp.User.FillTemplateCombo(TemplateList3, GlobalApp.User.GetValue("IDDTemplate3"))

        setCheckbox(ShowIDD, "IDDShowOnNewClient")
        setCheckbox(chkIDDMand, "IDDmustComplete")
        setCheckbox(chkIDDasPDF, "IDDsavetToPDF")
        crmLinks.Colours.SetTabColour(TabControl1)

        setCheckbox(chkLogAccess, "LogCaseAccessInNotes")
        setCheckbox(chkUsersEditLetters, "AllUsersEditLetters")

        setCheckbox(AllowEditIntegrationLogin, "AllowEditIntegrationLogin")
        setCheckbox(AllowSnapshotDeletion, "AllowSnapshotDeletion", True)
        setCheckbox(EnableMultiProductClosing, "EnableMultiProductClosing", True)

        txtLinksTitle1.Text = GlobalApp.User.GetValue("MainMenuLinkTitle1")
        txtLinksTitle2.Text = GlobalApp.User.GetValue("MainMenuLinkTitle2")
        txtURL1.Text = GlobalApp.User.GetValue("MainMenuLinkURL1")
        txtURL2.Text = GlobalApp.User.GetValue("MainMenuLinkURL2")

        ' The stored setting is used directly as a list index, and a ComboBox throws
        ' ArgumentOutOfRangeException for an index outside its items other than -1.
        ComboBoxFFSourcing.SelectedIndex = GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable

        setCheckbox(chkMortFFsnap, "MortSourceFFsnap")
        setCheckbox(chkFFsnaponApp, "MortAppFFsnap")
        setCheckbox(chkFFsnaponChange, "FFsnapChanges")

        setCheckbox(chkMandatoryIndicator, "MandatoryIndicator", True)
        setCheckbox(chkAdvisorNoViewClosed, "AdvisorNoViewClosed")

        setCheckbox(chkAppDateOnlyAdmin, "AdminCanOnlySetAppDate")

        txtClientStatus.Text = GlobalApp.User.GetValue("ClientStatusDescription", "Sales Process")
        txtProductStatus.Text = GlobalApp.User.GetValue("PrdStatusDescription", "Status")

        GlobalApp.User.FillTemplateCombo(cboRWLTemplate, GlobalApp.User.GetValue("RWLTemplate"))
        setCheckbox(chkRWLstandard, "RWLStandard")

        OfferedAddDays.Text = GlobalApp.User.GetValue("OfferedDateAddDays")
        ExchangedAddDays.Text = GlobalApp.User.GetValue("ExchangeDateAddDays")
        CompletionAddDays.Text = GlobalApp.User.GetValue("CompletionDateAddDays")

        setCheckbox(chkAdvisorCaseAccounts, "AdvisorCaseAccountsNonPaidOuts")

        setCheckbox(EnableProspects, "EnableProspects", True)

        setCheckbox(chkPipeAllo, "PiplineCodeEnabled")
        txtPipeline1.Text = GlobalApp.User.GetValue("PiplineCode1")
        txtPipeline2.Text = GlobalApp.User.GetValue("PiplineCode2")
        txtPipeline3.Text = GlobalApp.User.GetValue("PiplineCode3")
        txtPipeline4.Text = GlobalApp.User.GetValue("PiplineCode4")

        ' The combos are filled with no preselection, and their Text is then set from the stored
        ' template names below.
        GlobalApp.User.FillTemplateCombo(cboFFMort, "")
        GlobalApp.User.FillTemplateCombo(cboFFMortGI, "")
        GlobalApp.User.FillTemplateCombo(cboFFGI, "")
        GlobalApp.User.FillTemplateCombo(cboFFSL, "")
        GlobalApp.User.FillTemplateCombo(cboFFSLGI, "")

        cboFFMort.Text = GlobalApp.User.GetValue("FFMortTemplate")
        cboFFMortGI.Text = GlobalApp.User.GetValue("FFMortGITemplate")
        cboFFGI.Text = GlobalApp.User.GetValue("FFGITemplate")
        cboFFSL.Text = GlobalApp.User.GetValue("FFSLTemplate")
        cboFFSLGI.Text = GlobalApp.User.GetValue("FFSLGITemplate")

        setCheckbox(chkFFuseStandardParas, "FactFindStandard")

        setCheckbox(CheckBoxDPAisEnabled, "DPAEnabled")
        setCheckbox(DPAQuestionMustBeCompleted, "DPAQuestionMustBeCompleted")
        ' Typed DataSet properties throw when the column holds DBNull, so each RTF value is read
        ' only after its null check; a null leaves the rich text box unchanged.
        If Not sysRec.IsDPAmainTextNull Then
            RichTextBoxMainText.Rtf = sysRec.DPAmainText
        End If
        If Not sysRec.IsDPAfooterTextNull Then
            RichTextBoxFooter.Rtf = sysRec.DPAfooterText
        End If

        setCheckbox(Chklockproducts, "LockProductsAfterAppDateEntered")

        txtMonthsToAddInitialExpiryDate.Text = GlobalApp.User.GetValue("ReviewDateAddMonths", "24")
        LbNormal.BackColor = GlobalApp.User.GetColor("TaskPriorityColorNormal")
        LbHigh.BackColor = GlobalApp.User.GetColor("TaskPriorityColorHigh")
        LbLow.BackColor = GlobalApp.User.GetColor("TaskPriorityColorLow")

        setCheckbox(chkRWLasPDF, "RWLsavetToPDF")
        setCheckbox(chkRWL, "RWLShow")

        SupplementaryDocuments1.LoadData()

        If GlobalApp.User.UserSettings.isBelrodorInternational Then
            LbFSANumber.Text = "Region Reference Number"
        End If

        Me.txtUserGroupingLabel.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")


        ' The panel is shown only for the Lanvalor version and hidden for every other version.
        pnlLanvalor.Visible = (crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor = GlobalApp.User.UserSettings.GetCDversion())

        txtHSCardLinkText.Text = GlobalApp.User.GetValue("HeadStartCardLinkText", "Apply for Head Start card")
        txtHSCardLinkURL.Text = GlobalApp.User.GetValue("HeadStartCardLinkURL")
        txtLenderAffordabilityCalculatorLinkURL.Text = GlobalApp.User.GetValue("LenderAffordabilityCalculatorLinkURL")

        ' The valuation scales tab exists only for the Cobalt version; for every other version it
        ' is removed.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            GridStyles.SetGridStyle(ValuationTypeProperties, True, True)
            ' With AutoGenerateColumns off, the grid shows only the columns defined on it, not one
            ' per bound property.
            ValuationTypeProperties.AutoGenerateColumns = False

            ' Selects the first valuation type as the starting choice.
            ValuationType.SelectedIndex = 0

            GlobalApp.User.FillTemplateCombo(ValuationInvoice, GlobalApp.User.GetValue("ValuationInvoiceTemplateUID"))
            ' VAT defaults to "17.5" when no value is stored.
            ValuationVAT.Text = GlobalApp.User.GetValue("ValuationVAT", "17.5")
        Else
            TabControl1.TabPages.Remove(ValuationScales)
        End If
        ' The password rule keys are the enum member names produced by ToString.
        setCheckbox(CkPasswordNotSimilarTousername, crmDBA.PassWord.SetUpValues.PassWordDosentContainUserName.ToString)
        setCheckbox(Ckpasswordcontains1Didgitand1char, crmDBA.PassWord.SetUpValues.PassWordHasNumberAndDidget.ToString)

        ' The maximum is loaded before the minimum, with defaults of 8 and 1; NumericUpDown
        ' rejects values outside its Minimum and Maximum.
        NumericUpDownPmaxLen.Value = CType(GlobalApp.User.GetValue(crmDBA.PassWord.SetUpValues.PasswordMaxLength.ToString, "8"), Integer)
        ' Any failure converting or assigning the stored minimum is swallowed, which leaves the
        ' control at its previous value.
        Try
            NumericUpDownPMinLen.Value = CType(GlobalApp.User.GetValue(crmDBA.PassWord.SetUpValues.PasswordMinLength.ToString, "1"), Integer)
        Catch ex As Exception

        End Try

        ' Login attempts default to "0" when no value is stored.
        NumericUpDownLogginAttempts.Value = CType(GlobalApp.User.GetValue(crmDBA.PassWord.SetUpValues.maxLoginAttempts.ToString, "0"), Integer)

        ' The review start and end offsets, in months, default to 0 and 3 and are converted with
        ' CDec because NumericUpDown.Value is a Decimal.
        NumericUpDownReviewDefaultEndDate.Value = CDec(GlobalApp.User.GetValue("ReviewEndMonthsOffSet", "3"))
        NumericUpDownReviewDefaultStartDate.Value = CDec(GlobalApp.User.GetValue("ReviewStartMonthsOffSet", "0"))
        ' Only support users see the review debug checkbox; for others it is hidden and its stored
        ' value is not loaded.
        If GlobalApp.User.IsSupport Then
            CheckBoxReviewDisplayDebugInfo.Visible = True
            CheckBoxReviewDisplayDebugInfo.Checked = CBool(GlobalApp.User.GetValue("DebugReview", "False"))
        Else
            CheckBoxReviewDisplayDebugInfo.Visible = False
        End If
        Me.ViewConfigurableLists.LoadData(GlobalApp.User.db.Lists)

        ' Calling the change handler directly applies its effect for the checkbox's current state
        ' before the stored value is set; because it passes Nothing, the handler must not rely on
        ' sender or e.
        chkOnlineFFenable_CheckedChanged(Nothing, Nothing)
        setCheckbox(chkOnlineFFenable, "OnlineFFEnabled")

        ' The tab list is filled first so that the stored selection has items to match.
        PopulateOnlineFFTabsList()
        SetSelectedOnlineTabs(GlobalApp.User.GetValue("OnlineFFSelectedTabs"))

    End Sub

End Class
