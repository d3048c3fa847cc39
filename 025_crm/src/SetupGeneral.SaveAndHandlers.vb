' Copies the general set-up screen's controls into firm-wide settings and handles the screen's
' buttons, links, menus and lists. saveData writes each control's value to a named key through
' GlobalApp.User.SetValue, writes a few fields straight onto sysRec, and calls
' GlobalApp.SaveSystemData partway through, before the valuation, password, review and online
' fact-find keys are written. The valuation handlers add, edit and delete rows in
' GlobalApp.User.db.ValuationTypeProperties and rebind the grid through
' DataBindValuationTypeProperties, filtered by the chosen valuation type. The online fact-find
' list has to be bound by PopulateOnlineFFTabsList before SetSelectedOnlineTabs can tick items or
' GetSelectedOnlineTabs can read them back.
Imports crm.Globals
Imports crmDBA.DataAccess
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class SetupGeneral
    Inherits crm.BaseScreen

    ''' <summary>
    ''' One colour dialog is reused by all three task-priority buttons through
    ''' SelectTaskPriorityColor, which resets its options before each showing; because it is reused,
    ''' it opens on the last colour picked.
    ''' </summary>
    Private WithEvents dlgcolor As System.Windows.Forms.ColorDialog

    ''' <summary>
    ''' Writes each control to one named setting. Check boxes are stored as their Checked booleans,
    ''' text boxes and combos as their Text, and template combos as the DocRef found by their
    ''' description. Nothing is validated except the day, month and VAT fields.
    ''' </summary>
    Private Sub saveData()
        GlobalApp.User.SetValue("PiplineCodeEnabled", chkPipeAllo.Checked)
        GlobalApp.User.SetValue("PiplineCode1", txtPipeline1.Text)
        GlobalApp.User.SetValue("PiplineCode2", txtPipeline2.Text)
        GlobalApp.User.SetValue("PiplineCode3", txtPipeline3.Text)
        GlobalApp.User.SetValue("PiplineCode4", txtPipeline4.Text)

        GlobalApp.User.SetValue("FFMortTemplate", cboFFMort.Text)
        GlobalApp.User.SetValue("FFMortGITemplate", cboFFMortGI.Text)
        GlobalApp.User.SetValue("FFGITemplate", cboFFGI.Text)
        GlobalApp.User.SetValue("FFSLTemplate", cboFFSL.Text)
        GlobalApp.User.SetValue("FFSLGITemplate", cboFFSLGI.Text)
        ' The combo is reloaded from the key just written, so it shows whatever GetValue returns
        ' for that key, with an empty string as the fallback.
        cboFFSLGI.Text = GlobalApp.User.GetValue("FFSLGITemplate", "")

        GlobalApp.User.SetValue("FactFindStandard", chkFFuseStandardParas.Checked)

        ' The firm reference and name go onto the system record sysRec rather than into the user
        ' settings.
        updateString(sysRec, "FSA_RefNo", txtFSAnumber.Text)
        updateString(sysRec, "Company_Name", txtFirmName.Text)

        GlobalApp.User.SetValue("ComplaintEmail", txtComplaintEmail.Text)
        GlobalApp.User.SetValue("TerrCheckEmail", txtTerrCheckEmail.Text)
        GlobalApp.User.SetValue("ComplianceAlertEmail", txtComplianceEmail.Text)
        GlobalApp.User.SetValue("ProviderEmail", ProviderEmail.Text)
        GlobalApp.User.SetValue("MainMenuContactDetails", txtContactDetails.Text)

        updateBoolean(sysRec, "AllUsersAreAdvisors", AllAdvisors.Checked)
        ' Stores the result of FindUserByName for the assigned-to name, not the name text itself.
        GlobalApp.User.SetValue("AssignNewOnlineWork", GlobalApp.User.FindUserByName(AssignedTo.Text))
        GlobalApp.User.SetValue("AutoReport", chkAutoReports.Checked)
        GlobalApp.User.SetValue("NextProductCaseRefPrefix", txtProductRefPrefix.Text)
        GlobalApp.User.SetValue("LogCaseAccessInNotes", chkLogAccess.Checked)

        GlobalApp.User.SetValue("AllUsersEditLetters", chkUsersEditLetters.Checked)

        GlobalApp.User.SetValue("AllowEditIntegrationLogin", AllowEditIntegrationLogin.Checked)
        GlobalApp.User.SetValue("AllowSnapshotDeletion", AllowSnapshotDeletion.Checked)
        GlobalApp.User.SetValue("EnableMultiProductClosing", EnableMultiProductClosing.Checked)
        GlobalApp.User.SetValue("IDDShowOnNewClient", ShowIDD.Checked)

        GlobalApp.User.SetValue("IDDmustComplete", chkIDDMand.Checked)
        GlobalApp.User.SetValue("IDDsavetToPDF", chkIDDasPDF.Checked)

        GlobalApp.User.SetValue("RWLShow", chkRWL.Checked)

        GlobalApp.User.SetValue("RWLStandard", chkRWLstandard.Checked)
        GlobalApp.User.SetValue("RWLsavetToPDF", chkRWLasPDF.Checked)

        GlobalApp.User.SetValue("MortSourceFFsnap", chkMortFFsnap.Checked)
        GlobalApp.User.SetValue("MortAppFFsnap", chkFFsnaponApp.Checked)
        GlobalApp.User.SetValue("FFsnapChanges", chkFFsnaponChange.Checked)

        GlobalApp.User.SetValue("MandatoryIndicator", chkMandatoryIndicator.Checked)
        GlobalApp.User.SetValue("AdvisorNoViewClosed", chkAdvisorNoViewClosed.Checked)
        GlobalApp.User.SetValue("AdminCanOnlySetAppDate", chkAppDateOnlyAdmin.Checked)

        GlobalApp.User.SetValue("AdvisorCaseAccountsNonPaidOuts", chkAdvisorCaseAccounts.Checked)

        GlobalApp.User.SetValue("EnableProspects", EnableProspects.Checked)

        ' Stored as the combo's zero-based position, so reordering the combo's items changes what
        ' each stored number means; with nothing selected the value is -1.
        GlobalApp.User.UserSettings().FactFindMortgageSourcingAvailable = ComboBoxFFSourcing.SelectedIndex

        GlobalApp.User.SetValue("ClientStatusDescription", txtClientStatus.Text)
        GlobalApp.User.SetValue("PrdStatusDescription", txtProductStatus.Text)

        GlobalApp.User.SetValue("MortgageWorkListOnApp", MTempleList.Text)
        GlobalApp.User.SetValue("TermWorkListOnApp", cboTermWorkList.Text)
        GlobalApp.User.SetValue("HomeWorkListOnApp", cboHomeWorkList.Text)
        GlobalApp.User.SetValue("ASUWorkListOnApp", cboASUworkList.Text)
        GlobalApp.User.SetValue("CompleteWorkListToClose", chkWorkListMustBeComplete.Checked)
        GlobalApp.User.SetValue("DisableWorkListNewClient", chkDisableWorkListNewClient.Checked)

        ' Each IDD slot stores two keys: the template's DocRef and its description. A blank combo
        ' or a description with no matching template clears both keys, so a removed template
        ' leaves no stale reference. For example, picking a description that matches stores its
        ' DocRef under IDDTemplate1 and the text under IDDName1. The lookup runs twice, once to
        ' test and once to read.
        If TemplateList1.Text <> "" AndAlso GlobalApp.User.FindDocByDescription(TemplateList1.Text) IsNot Nothing Then
            GlobalApp.User.SetValue("IDDTemplate1", GlobalApp.User.FindDocByDescription(TemplateList1.Text).DocRef)
            GlobalApp.User.SetValue("IDDName1", TemplateList1.Text)
        Else
            GlobalApp.User.SetValue("IDDTemplate1", "")
            GlobalApp.User.SetValue("IDDName1", "")
        End If
        If TemplateList2.Text <> "" AndAlso GlobalApp.User.FindDocByDescription(TemplateList2.Text) IsNot Nothing Then
            GlobalApp.User.SetValue("IDDTemplate2", GlobalApp.User.FindDocByDescription(TemplateList2.Text).DocRef)
            GlobalApp.User.SetValue("IDDName2", TemplateList2.Text)
        Else
            GlobalApp.User.SetValue("IDDTemplate2", "")
            GlobalApp.User.SetValue("IDDName2", "")
        End If
        If TemplateList3.Text <> "" AndAlso GlobalApp.User.FindDocByDescription(TemplateList3.Text) IsNot Nothing Then
            GlobalApp.User.SetValue("IDDTemplate3", GlobalApp.User.FindDocByDescription(TemplateList3.Text).DocRef)
            GlobalApp.User.SetValue("IDDName3", TemplateList3.Text)
        Else
            GlobalApp.User.SetValue("IDDTemplate3", "")
            GlobalApp.User.SetValue("IDDName3", "")
        End If
        ' Unlike the IDD slots, the RWL template keeps only the DocRef and no name; it is blanked
        ' the same way when nothing matches.
        If cboRWLTemplate.Text <> "" AndAlso GlobalApp.User.FindDocByDescription(cboRWLTemplate.Text) IsNot Nothing Then
            GlobalApp.User.SetValue("RWLTemplate", GlobalApp.User.FindDocByDescription(cboRWLTemplate.Text).DocRef)
        Else
            GlobalApp.User.SetValue("RWLTemplate", "")
        End If

        GlobalApp.User.SetValue("MainMenuLinkTitle1", txtLinksTitle1.Text)
        GlobalApp.User.SetValue("MainMenuLinkTitle2", txtLinksTitle2.Text)
        GlobalApp.User.SetValue("MainMenuLinkURL1", txtURL1.Text)
        GlobalApp.User.SetValue("MainMenuLinkURL2", txtURL2.Text)

        ' The firm type is exactly one of three values. With neither option ticked it is stored as
        ' DA.
        If optARNetwork.Checked Then
            GlobalApp.User.SetValue("FirmFSAtype", crmDBA.SystemInfo.UserSettings.eFirmFSAtype.ARnetwork)
        ElseIf optAR.Checked Then
            GlobalApp.User.SetValue("FirmFSAtype", crmDBA.SystemInfo.UserSettings.eFirmFSAtype.AR)
        Else
            GlobalApp.User.SetValue("FirmFSAtype", crmDBA.SystemInfo.UserSettings.eFirmFSAtype.DA)
        End If

        ' The RTF markup is saved rather than plain text, so fonts and formatting in the
        ' data-protection text survive a reload.
        sysRec.DPAmainText = RichTextBoxMainText.Rtf
        sysRec.DPAfooterText = RichTextBoxFooter.Rtf

        GlobalApp.User.SetValue("DPAEnabled", CheckBoxDPAisEnabled.Checked)
        GlobalApp.User.SetValue("DPAQuestionMustBeCompleted", DPAQuestionMustBeCompleted.Checked)
        GlobalApp.User.SetValue("LockProductsAfterAppDateEntered", Chklockproducts.Checked)

        ' Colours are stored as signed ARGB integers; for example, white is stored as -1.
        GlobalApp.User.SetValue("TaskPriorityColorNormal", LbNormal.BackColor.ToArgb())
        GlobalApp.User.SetValue("TaskPriorityColorHigh", LbHigh.BackColor.ToArgb())
        GlobalApp.User.SetValue("TaskPriorityColorLow", LbLow.BackColor.ToArgb())

        ' A blank box stores "0", and a numeric entry is stored as typed. Any other text writes
        ' nothing, so the previous value stays; for example, "abc" leaves an earlier "14" in
        ' place. The exchange and completion fields below follow the same rule.
        If OfferedAddDays.Text.Length = 0 Then
            GlobalApp.User.SetValue("OfferedDateAddDays", "0")
        Else
            If IsNumeric(OfferedAddDays.Text) Then GlobalApp.User.SetValue("OfferedDateAddDays", OfferedAddDays.Text)
        End If

        If ExchangedAddDays.Text.Length = 0 Then
            GlobalApp.User.SetValue("ExchangeDateAddDays", "0")
        Else
            If IsNumeric(ExchangedAddDays.Text) Then GlobalApp.User.SetValue("ExchangeDateAddDays", ExchangedAddDays.Text)
        End If

        If CompletionAddDays.Text.Length = 0 Then
            GlobalApp.User.SetValue("CompletionDateAddDays", "0")
        Else
            If IsNumeric(CompletionAddDays.Text) Then GlobalApp.User.SetValue("CompletionDateAddDays", CompletionAddDays.Text)
        End If

        ' This field has no blank case, so both blank and non-numeric text leave the stored month
        ' count unchanged.
        If IsNumeric(txtMonthsToAddInitialExpiryDate.Text) Then GlobalApp.User.SetValue("ReviewDateAddMonths", txtMonthsToAddInitialExpiryDate.Text)

        ' The supplementary-documents control saves its own data at this point, ahead of the
        ' SaveSystemData call.
        SupplementaryDocuments1.SaveData()

        GlobalApp.User.SetValue("UserGroupingLabel", txtUserGroupingLabel.Text)

        ' Headstart card
        GlobalApp.User.SetValue("HeadStartCardLinkText", txtHSCardLinkText.Text)
        GlobalApp.User.SetValue("HeadStartCardLinkURL", txtHSCardLinkURL.Text)

        'Lender Affordability calculator
        GlobalApp.User.SetValue("LenderAffordabilityCalculatorLinkURL", txtLenderAffordabilityCalculatorLinkURL.Text)

        ' Runs once, after the settings above. The valuation, password, review and online
        ' fact-find keys below are set after it.
        GlobalApp.SaveSystemData()

        ' Valuation
        Dim templateDescription As String
        ' With no item selected the description becomes empty, which leads into the branch that
        ' clears both valuation keys.
        If Me.ValuationInvoice.SelectedItem IsNot Nothing Then
            templateDescription = CType(Me.ValuationInvoice.SelectedItem, String)
        Else
            templateDescription = String.Empty
        End If

        ' Uses the same rule as the IDD templates: an unknown or empty description blanks both the
        ' reference and the name.
        If templateDescription.Length > 0 Then
            Dim dr As crmDBA.UserData.DocTemplatesRow = GlobalApp.User.FindDocByDescription(templateDescription)
            If dr IsNot Nothing Then
                GlobalApp.User.SetValue("ValuationInvoiceTemplateUID", dr.DocRef)
                GlobalApp.User.SetValue("ValuationInvoiceTemplateName", templateDescription)
            Else
                GlobalApp.User.SetValue("ValuationInvoiceTemplateUID", "")
                GlobalApp.User.SetValue("ValuationInvoiceTemplateName", "")
            End If
        Else
            GlobalApp.User.SetValue("ValuationInvoiceTemplateUID", "")
            GlobalApp.User.SetValue("ValuationInvoiceTemplateName", "")
        End If

        Dim dblVAT As Single
        ' TryParse leaves the value at 0 on failure, so it is replaced by 17.5. For example, "abc"
        ' is stored as "17.5", while "20" is stored as "20". Parsing follows the current culture.
        If Not Single.TryParse(Me.ValuationVAT.Text, dblVAT) Then dblVAT = 17.5
        GlobalApp.User.SetValue("ValuationVAT", dblVAT.ToString)

        ' The key names come from the enum member names via ToString, so renaming an enum member
        ' changes the key that is read and written.
        GlobalApp.User.SetValue(crmDBA.PassWord.SetUpValues.PassWordDosentContainUserName.ToString, CkPasswordNotSimilarTousername.Checked)
        GlobalApp.User.SetValue(crmDBA.PassWord.SetUpValues.PassWordHasNumberAndDidget.ToString, Ckpasswordcontains1Didgitand1char.Checked)

        ' NumericUpDown values are Decimals, and these are stored as their string form, such as
        ' "8".
        GlobalApp.User.SetValue(crmDBA.PassWord.SetUpValues.PasswordMaxLength.ToString, NumericUpDownPmaxLen.Value.ToString)
        GlobalApp.User.SetValue(crmDBA.PassWord.SetUpValues.PasswordMinLength.ToString, NumericUpDownPMinLen.Value.ToString)
        GlobalApp.User.SetValue(crmDBA.PassWord.SetUpValues.MaxLoginAttempts.ToString, NumericUpDownLogginAttempts.Value.ToString)

        GlobalApp.User.SetValue("ReviewEndMonthsOffSet", NumericUpDownReviewDefaultEndDate.Value.ToString)
        GlobalApp.User.SetValue("ReviewStartMonthsOffSet", NumericUpDownReviewDefaultStartDate.Value)
        GlobalApp.User.SetValue("DebugReview", CheckBoxReviewDisplayDebugInfo.Checked.ToString)

        ' Fact Find Online
        GlobalApp.User.SetValue("OnlineFFEnabled", chkOnlineFFenable.Checked)
        ' The ticked tab ids are stored as one comma-separated string, such as "TabA,TabB", or as
        ' an empty string when nothing is ticked.
        GlobalApp.User.SetValue("OnlineFFSelectedTabs", GetSelectedOnlineTabs())
    End Sub

    ''' <summary>
    ''' Passes the link label's text to the shell to open. Any failure, such as text that isn't a
    ''' valid link, is shown in a message box rather than thrown.
    ''' </summary>
    Private Sub MortLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles MortLink.LinkClicked
        Try
            System.Diagnostics.Process.Start(Me.MortLink.Text)
        Catch ex As Exception
            GlobalFunctions.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the login link the same way as the mortgage link, with the same message-box handling
    ''' of failures.
    ''' </summary>
    Private Sub LinkLogin_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLogin.LinkClicked
        Try
            System.Diagnostics.Process.Start(Me.LinkLogin.Text)
        Catch ex As Exception
            GlobalFunctions.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the IDD editor modally; this screen waits until it closes.
    ''' </summary>
    Private Sub btnCreateIDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateIDD.Click

        Dim frm As New frmIDD
        frm.ShowDialog()

        frm = Nothing

    End Sub

    Private Sub btnNews_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNews.Click
        Dim newsForm As New News
        newsForm.ShowDialog()
        newsForm = Nothing
    End Sub

    Private Sub btnRWL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRWL.Click
        ' Stored at once, not only as the screen is left: the button is enabled with standard
        ' paragraphs unticked, and the set-up shows RWL.Processing.ParagraphsDataSet, which reads
        ' this setting, so it shows the firm's own paragraphs that it edits.
        GlobalApp.User.SetValue("RWLStandard", chkRWLstandard.Checked)

        Dim frm As crm.RWL.SetUpDetail
        frm = New crm.RWL.SetUpDetail
        frm.ShowDialog()

        frm = Nothing

    End Sub

    ''' <summary>
    ''' The selection dialog's zero-based index is turned into a one-based number: the first entry
    ''' gives 1, and no selection (-1) gives 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frm As IDDSelect
        Dim IDDnumber As Integer
        frm = New IDDSelect
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            IDDnumber = frm.IDDlist.SelectedIndex + 1


            frm = Nothing

        End If
    End Sub


    ''' <summary>
    ''' The RWL set-up button works only on the firm's own paragraphs, so it is enabled only while
    ''' standard paragraphs are unticked.
    ''' </summary>
    Private Sub chkRWLstandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRWLstandard.CheckedChanged
        btnRWL.Enabled = Not chkRWLstandard.Checked
    End Sub

    ''' <summary>
    ''' The fact-find template combos matter only when standard paragraphs are not used, so their
    ''' panel is disabled while the box is ticked.
    ''' </summary>
    Private Sub chkFFuseStandardParas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFFuseStandardParas.CheckedChanged
        PanelFactFindTemplates.Enabled = Not chkFFuseStandardParas.Checked
    End Sub

    ''' <summary>
    ''' Auto reports are enabled only when the returned version text contains "Installed". This
    ''' handler never disables the box again.
    ''' </summary>
    Private Sub btnCheckExcelVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckExcelVer.Click
        lblExcelVer.Text = GlobalApp.User.GetExcelVersion
        If lblExcelVer.Text.IndexOf("Installed") <> -1 Then
            chkAutoReports.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shown modelessly with Show, unlike the other dialogs here, so this screen stays usable while
    ''' providers are tidied.
    ''' </summary>
    Private Sub btpn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btpn.Click
        Dim frm As TidyProviders
        frm = New TidyProviders
        frm.Show()
        frm = Nothing
    End Sub

#Region "cut copy paste of main text"
    ''' <summary>
    ''' These menu items act on the data-protection main text box; its RTF is what saveData stores.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        RichTextBoxMainText.SelectAll()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        RichTextBoxMainText.Cut()
    End Sub


    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        RichTextBoxMainText.Paste()

    End Sub
#End Region

#Region "cut copy paste of footer text"
    ''' <summary>
    ''' These menu items act on the data-protection footer box in the same way.
    ''' </summary>
    Private Sub ToolStripMenuItemfooterCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemfooterCut.Click
        RichTextBoxFooter.Cut()
    End Sub

    Private Sub ToolStripMenuItemfooterPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemfooterPaste.Click

        RichTextBoxFooter.Paste()

    End Sub

    Private Sub ToolStripMenuItemfooterSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemfooterSelectAll.Click
        RichTextBoxFooter.SelectAll()
    End Sub
#End Region

    ''' <summary>
    ''' Returns the picked colour, or White when the dialog is cancelled. Cancelling therefore
    ''' resets the label to white rather than keeping its colour; for example, a red High label
    ''' turns white on Cancel.
    ''' </summary>
    Private Function SelectTaskPriorityColor() As Color
        dlgcolor.ShowHelp = False
        dlgcolor.SolidColorOnly = True

        If dlgcolor.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return dlgcolor.Color
        End If

        Return Color.White
    End Function

    ''' <summary>
    ''' The label's back colour is the value saveData stores for this priority, so the choice is
    ''' kept only when the screen is saved.
    ''' </summary>
    Private Sub BHigh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BHigh.Click
        LbHigh.BackColor = SelectTaskPriorityColor()
    End Sub

    Private Sub BLow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLow.Click
        LbLow.BackColor = SelectTaskPriorityColor()
    End Sub

    Private Sub BNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BNormal.Click
        LbNormal.BackColor = SelectTaskPriorityColor()
    End Sub

    ''' <summary>
    ''' The property grid always shows only the rows for the valuation type currently selected.
    ''' </summary>
    Private Sub ValuationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValuationType.SelectedIndexChanged

        DataBindValuationTypeProperties()

    End Sub

    ''' <summary>
    ''' Binds the grid to the rows returned for the selected type's text. Add, Edit and Remove call
    ''' this after clearing DataSource so the grid re-reads the changed table.
    ''' </summary>
    Private Sub DataBindValuationTypeProperties()
        ValuationTypeProperties.DataSource = GlobalApp.User.GetValuationTypePropertiesByValuationType(CType(ValuationType.SelectedItem, String))
    End Sub


    ''' <summary>
    ''' Edit and Remove read SelectedRows(0), so they are enabled only while at least one row is
    ''' selected.
    ''' </summary>
    Private Sub ValuationTypeProperties_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValuationTypeProperties.SelectionChanged

        Me.EditValuationTypeProperty.Enabled = Me.ValuationTypeProperties.SelectedRows.Count <> 0
        Me.RemoveValuationTypeProperty.Enabled = Me.ValuationTypeProperties.SelectedRows.Count <> 0

    End Sub

    ''' <summary>
    ''' A cancelled dialog exits before any row is made, leaving the table untouched. A new row gets
    ''' a fresh key from uniqueKey and is tied to the currently selected valuation type, so it
    ''' appears in the rebound grid. The table changes only in memory here.
    ''' </summary>
    Private Sub AddValuationTypeProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddValuationTypeProperty.Click


        Using frm As New ValuationTypeProperties

            If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Dim valuationTypePropertyRow As crmDBA.UserData.ValuationTypePropertiesRow = GlobalApp.User.db.ValuationTypeProperties.NewValuationTypePropertiesRow
            valuationTypePropertyRow.UID = uniqueKey()
            valuationTypePropertyRow.PropertyValueFrom = frm.PropertyValueFrom
            valuationTypePropertyRow.PropertyValueTo = frm.PropertyValueTo
            valuationTypePropertyRow.FeeType = frm.FeeType
            valuationTypePropertyRow.ClientFee = frm.ClientFee
            valuationTypePropertyRow.InstructionFee = frm.InstructionFee
            valuationTypePropertyRow.ValuationType = CType(ValuationType.SelectedItem, String)
            GlobalApp.User.db.ValuationTypeProperties.AddValuationTypePropertiesRow(valuationTypePropertyRow)
            Me.ValuationTypeProperties.DataSource = Nothing
            DataBindValuationTypeProperties()
        End Using

    End Sub

    ''' <summary>
    ''' Finds the table row by the UID of the selected grid item and copies only its non-null
    ''' columns into the dialog, so null columns leave the dialog's own defaults. On Cancel the row
    ''' is left as it was; on OK all five values are written back, which also fills any columns that
    ''' were null.
    ''' </summary>
    Private Sub EditValuationTypeProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditValuationTypeProperty.Click

        Using frm As New ValuationTypeProperties

            Dim valuationTypePropertyRow As crmDBA.UserData.ValuationTypePropertiesRow = GlobalApp.User.db.ValuationTypeProperties.FindByUID(CType(Me.ValuationTypeProperties.SelectedRows(0).DataBoundItem, crmDBA.UserData.ValuationTypePropertiesRow).UID)

            If Not valuationTypePropertyRow.IsPropertyValueFromNull Then
                frm.PropertyValueFrom = valuationTypePropertyRow.PropertyValueFrom
            End If

            If Not valuationTypePropertyRow.IsPropertyValueToNull Then
                frm.PropertyValueTo = valuationTypePropertyRow.PropertyValueTo
            End If

            If Not valuationTypePropertyRow.IsFeeTypeNull Then
                frm.FeeType = valuationTypePropertyRow.FeeType
            End If

            If Not valuationTypePropertyRow.IsClientFeeNull Then
                ' The fee columns are cast to Single to fit the dialog's properties.
                frm.ClientFee = CType(valuationTypePropertyRow.ClientFee, Single)
            End If

            If Not valuationTypePropertyRow.IsInstructionFeeNull Then
                frm.InstructionFee = CType(valuationTypePropertyRow.InstructionFee, Single)
            End If

            If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            valuationTypePropertyRow.PropertyValueFrom = frm.PropertyValueFrom
            valuationTypePropertyRow.PropertyValueTo = frm.PropertyValueTo
            valuationTypePropertyRow.FeeType = frm.FeeType
            valuationTypePropertyRow.ClientFee = frm.ClientFee
            valuationTypePropertyRow.InstructionFee = frm.InstructionFee
            Me.ValuationTypeProperties.DataSource = Nothing
            DataBindValuationTypeProperties()
        End Using

    End Sub

    ''' <summary>
    ''' The grid is unbound before Delete and rebound after it, so it never shows a removed row.
    ''' Deleting a row added since the last accept removes it outright; deleting an older row marks
    ''' it deleted in the table.
    ''' </summary>
    Private Sub RemoveValuationTypeProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveValuationTypeProperty.Click
        Dim valuationTypePropertyRow As DataRow = CType(Me.ValuationTypeProperties.SelectedRows(0).DataBoundItem, crmDBA.UserData.ValuationTypePropertiesRow)
        Me.ValuationTypeProperties.DataSource = Nothing
        valuationTypePropertyRow.Delete()
        DataBindValuationTypeProperties()
    End Sub

    Private Sub btnMonthlyMortgageCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonthlyMortgageCosts.Click
        Using frm As New frmMortgageCosts
            frm.ShowDialog()
        End Using
    End Sub

#Region "Fact Find Online"
    ''' <summary>
    ''' Tab choices apply only while online fact-find is enabled, so the list is locked otherwise;
    ''' its ticks are kept and still saved.
    ''' </summary>
    Private Sub chkOnlineFFenable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnlineFFenable.CheckedChanged
        chklstOnlineFFscreens.Enabled = chkOnlineFFenable.Checked
    End Sub

    ''' <summary>
    ''' Reads the tab list from an XML file in the config folder and binds the list to the file's
    ''' second table, with ids as values and names as display text. The TabPlans row is filtered out
    ''' so it can never be offered. A missing file shows an error, and a file with fewer than two
    ''' tables leaves the list unbound.
    ''' </summary>
    Private Sub PopulateOnlineFFTabsList()
        Dim FactFindTabsConfigFile As String = FileLocations.ConfigFilePath & "OnlineFactFindTabs.xml"

        If IO.File.Exists(FactFindTabsConfigFile) Then
            Using dsTabs As New DataSet
                dsTabs.ReadXml(FactFindTabsConfigFile, XmlReadMode.Auto)

                If dsTabs.Tables.Count > 1 Then
                    dsTabs.Tables(1).DefaultView.RowFilter = "id <> 'TabPlans'"
                    chklstOnlineFFscreens.DataSource = dsTabs.Tables(1).DefaultView
                    chklstOnlineFFscreens.DisplayMember = "name"
                    chklstOnlineFFscreens.ValueMember = "id"
                End If
            End Using
        Else
            MessageBox.Show("File does not exist : " & FactFindTabsConfigFile, "Missing Online Factfind Tabs config file", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Ticks the list items whose ids appear in a comma-separated string; for "TabA,TabB", each id
    ''' is selected in turn and ticked when a selected index results. An empty string ticks nothing.
    ''' Any exception stops the loop silently, and the Finally block always clears the selection so
    ''' no row is left highlighted.
    ''' </summary>
    Private Sub SetSelectedOnlineTabs(ByVal sSelectedTabIDs As String)
        If sSelectedTabIDs <> String.Empty Then
            Dim arTabIDs As String() = sSelectedTabIDs.Split(","c)

            Try
                For Each sTabID As String In arTabIDs
                    chklstOnlineFFscreens.SelectedValue = sTabID
                    If chklstOnlineFFscreens.SelectedIndex <> -1 Then chklstOnlineFFscreens.SetItemChecked(chklstOnlineFFscreens.SelectedIndex, True)
                Next
            Catch ex As Exception
            Finally
                chklstOnlineFFscreens.SelectedIndex = -1
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the comma-separated id string from the ticked items. Each id is trimmed and
    ''' followed by a comma, and the trailing comma is then removed; ticked TabA and TabB give
    ''' "TabA,TabB". Items are read as DataRowView, so the list must have been bound by
    ''' PopulateOnlineFFTabsList.
    ''' </summary>
    Private Function GetSelectedOnlineTabs() As String
        Dim sSelectedTabIDs As String = String.Empty

        If chklstOnlineFFscreens.CheckedItems.Count > 0 Then
            For Each selectitem As DataRowView In chklstOnlineFFscreens.CheckedItems
                sSelectedTabIDs &= selectitem.Item("id").ToString.Trim & ","
            Next
        End If

        If sSelectedTabIDs.Length > 0 Then
            sSelectedTabIDs = sSelectedTabIDs.TrimEnd(","c)
        End If

        Return sSelectedTabIDs
    End Function
#End Region

    Private Sub GridConfigButton_Click(sender As Object, e As EventArgs) Handles GridConfigButton.Click
        Dim gridOptions As New GridConfigEdit()
        gridOptions.ShowDialog()
    End Sub

    Private Sub ViewAuditData_Click(sender As Object, e As EventArgs) Handles ViewAuditData.Click
        Dim sysAudit As New SystemAuditData
        sysAudit.ShowDialog()
    End Sub

    Private Sub header_Load(sender As Object, e As EventArgs) Handles header.Load

    End Sub
End Class
