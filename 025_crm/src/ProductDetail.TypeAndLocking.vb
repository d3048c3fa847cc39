' Drives the product detail form when the product type changes, when application details are
' locked and when commissions are refreshed. A type change rebuilds the top-level and sub tabs,
' finds or creates the mortgage or insurance detail row for the current product, refills the
' provider, sub-type and status lists, and copies stored values into the controls. That change
' then sets the submission and valuation integration controls. Lock rules use the
' CanUserEditProductDetailsAfterApplicationDateEntered permission and the
' LockProductsAfterAppDateEntered setting. A confirmation check runs when the date is first typed,
' and the controls are disabled once the date is stored on the record. The shared fields
' m_ProductRec, m_MortgageRec, m_InsuranceRec and m_ProductID carry the current record between
' these routines.
Imports Objects
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinToolbars
Imports System.Diagnostics.CodeAnalysis


Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

#Region "Sesame/Cobalt"
    ''' <summary>
    ''' Shows or hides the submission button, the submitted-externally check box and the corporate
    ''' reference label and box as one group. All four are shown only when every condition below
    ''' holds; otherwise all are hidden and the two inputs disabled. When isSesame is off, the
    ''' routine exits at once and leaves the controls as they were.
    ''' </summary>
    Private Sub Sesame_Establish_eNBS_SubmissionStatus()
        If GlobalApp.User.UserSettings.isSesame = False Then Exit Sub

        ' A null NewBusiness column counts as False, so a record never marked as new business
        ' keeps the group hidden.
        Dim hasNewBusFlag As Boolean = If(m_ProductRec.IsNewBusinessNull, False, If(m_ProductRec.NewBusiness, True, False))

        ' The corporate submission setting must be a non-empty string, the database online, the
        ' client writable and the product a mortgage or insurance type.
        If GlobalApp.User.UserSettings.isSesame = True _
            AndAlso GlobalApp.DBsettings.IsOnlineDB = True _
            AndAlso Not GlobalApp.User.GetValue("CorporateDataSubmissionEnable", "").Equals(String.Empty) _
            AndAlso GlobalApp.ClientData.ClientReadOnly = False _
            AndAlso isMortgageOrInsuranceProduct() = True _
            AndAlso hasNewBusFlag = True Then
            Me.btnSesame_eNBS.Visible = True
            Me.btnSesame_eNBS.Enabled = True
            Me.CheckBoxSubmittedExternally.Visible = True
            Me.CheckBoxSubmittedExternally.Enabled = True
            Me.CorporateRefLabel.Visible = True
            Me.CorporateRefTextBox.Visible = True
            ' Already submitted externally: the button is disabled and the box stays ticked and
            ' locked, so this status cannot be changed from the form.
            If m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.SubmittedExternally Then
                Me.btnSesame_eNBS.Enabled = False
                CheckBoxSubmittedExternally.Enabled = False
                CheckBoxSubmittedExternally.Checked = True
            End If
            ' Submitted through the button: the box is locked and the reference becomes read-only,
            ' but the button itself stays enabled.
            If m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.Submitted Then
                CheckBoxSubmittedExternally.Enabled = False
                Me.CorporateRefTextBox.ReadOnly = True
            End If
        Else
            Me.btnSesame_eNBS.Visible = False
            Me.btnSesame_eNBS.Enabled = False
            Me.CheckBoxSubmittedExternally.Visible = False
            Me.CheckBoxSubmittedExternally.Enabled = False
            Me.CorporateRefLabel.Visible = False
            Me.CorporateRefTextBox.Visible = False
        End If
    End Sub

    Private Sub Cobalt()
        ' The button appears only for the WS access method with a non-empty
        ' VExInstructionSourceGUID setting; And evaluates both sides here.
        Me.btnValuationInstruction.Visible = (GlobalApp.DBsettings.Method = "WS" And Not GlobalApp.User.GetValue("VExInstructionSourceGUID", [String].Empty) = [String].Empty)
        ' Enabled only while the product's VExValuationInstructionCreated column is null.
        Me.btnValuationInstruction.Enabled = m_ProductRec.IsVExValuationInstructionCreatedNull
    End Sub

    Private Function IsUserSure() As Boolean
        Dim msg As String = "Please confirm all product details have been entered correctly, only a supervisor will be able to make a change after the application date is entered?"
        Dim UserInput As MsgBoxResult = GlobalFunctions.MsgBox(msg, vbCritical + vbQuestion + vbOKCancel, "The Key", False)
        ' Any result other than Cancel counts as confirmation.
        Return UserInput <> MsgBoxResult.Cancel
    End Function

    ''' <summary>
    ''' Returns False only when the user cancels the prompt. It returns True without asking when the
    ''' user may edit after the date, when the setting is not stored as the string True, or when the
    ''' type is not Mortgage or Insurance. It also returns True when the record already holds a
    ''' date, or when the date box is empty.
    ''' </summary>
    Private Function isLockProductsAfterAppDateEnteredValid() As Boolean
        ' check if the user can ever edit product details and if the user setting "LockProductsAfterAppDateEntered" is true or false for this user
        If GlobalApp.CurrentUser.CanUserEditProductDetailsAfterApplicationDateEntered = False _
          AndAlso User.GetValue("LockProductsAfterAppDateEntered", "") = "True" Then
            ' this is a mortgage or insurance product
            Select Case TypeList.SelectedItem
                ' First entry means the record has no stored date but the on-screen box now holds
                ' text; Mortgage reads the main date box.
                Case "Mortgage"
                    ' test whether the application date is being entered for the first time
                    If m_ProductRec.IsApplication_DateNull = True _
                        AndAlso AppDate.DateString <> [String].Empty Then
                        ' ask the user if they are sure about this
                        Return IsUserSure()
                    End If
                ' Insurance reads the date box inside the summary control instead.
                Case "Insurance"
                    ' test whether the application date is being entered for the first time
                    If m_ProductRec.IsApplication_DateNull = True _
                        AndAlso InsSum.AppDate.DateString <> [String].Empty Then
                        ' ask the user if they are sure about this
                        Return IsUserSure()
                    End If
            End Select
        End If

        Return True
    End Function

    ''' <summary>
    ''' Uses the same permission and setting test as the confirmation check, but acts only once a
    ''' date is stored on the record.
    ''' </summary>
    Private Sub LockProductsAfterAppDateEntered()
        ' check if the user CanUserEditProductDetailsAfterApplicationDateEntered= False 
        ' and the user setting "LockProductsAfterAppDateEntered" is true or false for this user
        ' and the application date exists - then disable everything on the product
        If GlobalApp.CurrentUser.CanUserEditProductDetailsAfterApplicationDateEntered = False _
            AndAlso User.GetValue("LockProductsAfterAppDateEntered", "") = "True" _
            AndAlso m_ProductRec.IsApplication_DateNull = False Then

            ' Disabling each control placed directly on the two pages also disables anything
            ' nested inside them, while the pages themselves remain selectable.
            For Each ctrl As Control In TermTab.Controls
                ctrl.Enabled = False
            Next
            For Each ctrl As Control In MortMaintab.Controls
                ctrl.Enabled = False
            Next
            ' set the app date textboxes
            AppDate.Enabled = False
            InsSum.AppDate.Enabled = False

            ' if we have web service integration then make all integration buttons visible
            Me.MakeIntegrationButtonsVisible()

        End If

        ' Runs whether or not the lock applied; each call prepends the prefix to the label's
        ' current text.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            lblMortAppDate.Text = "(Screened) " + lblMortAppDate.Text
        End If

    End Sub

    Private Sub [ReadOnly]()
        'Locking down when an application has been completed
        'need to not lock down a few fields - doing an explicit with the different names

        'This will allow the user to do stuff after it has been completed
        Dim ignoredRows As New List(Of Control)
        ignoredRows.Add(CloseWindow) 'So you can close the app
        ignoredRows.Add(OpenCom) 'So you can see commissions

        ' Close and commission controls stay usable for every version. Cobalt also leaves the
        ' valuation, loan, LTV and notes boxes editable, Lanvalor leaves the ERC box, and other
        ' versions add nothing more.
        Select Case GlobalApp.User.UserSettings.GetCDversion()
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt
                ignoredRows.Add(HouseAmount)
                ignoredRows.Add(LoanAmount)
                ignoredRows.Add(LTV)
                ignoredRows.Add(Notes1)
            Case crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
                ignoredRows.Add(ERC)
        End Select

        Call crm.ScreenUtils.SetReadOnly(True, Me, ignoredRows)
    End Sub

    ''' <summary>
    ''' Disables ten controls: five mortgage pages plus the status, sub-type, type, provider and
    ''' pipeline lists. This method re-enables none of them.
    ''' </summary>
    Private Sub RestrictAccess()
        ' These are here to make sure users do not go into an area without checking if the Application date has been entered. It is only required if the User Setting is SalesRequireAppDateBeforeAccess.
        Me.MortMaintab.Enabled = False
        Me.TabMortApplication.Enabled = False
        Me.PropTab.Enabled = False
        Me.MortContactTab.Enabled = False
        Me.CostsTab.Enabled = False
        Me.StatusList.Enabled = False
        Me.SubType.Enabled = False
        Me.TypeList.Enabled = False
        Me.Provider.Enabled = False
        Me.cboPipeline.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the screen for the chosen type: it refills the sub-type and status lists, swaps the
    ''' top-level tab page, finds or creates the matching detail row and loads its stored values
    ''' into the controls.
    ''' </summary>
    Private Sub TypeList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeList.SelectedIndexChanged
        Dim i As Integer
        Dim Orgprovider As String
        ' Under Mono, removing the placeholder below moves the selection (raising this event again)
        ' before the item is gone, so the nested call would see the type above the one chosen.
        Static removingPlaceholder As Boolean

        ' Exits for the nested event raised during the placeholder removal, and when the
        ' placeholder itself is selected.
        If removingPlaceholder Then Exit Sub
        If TypeList.Text = "Please Select" Then Exit Sub

        TypeChangeCount += 1
        ' After the second counted change the type list is disabled, so no further type change can
        ' be made through it.
        If TypeChangeCount = 2 Then
            TypeList.Enabled = False
        End If
        ' The flag is raised only around the removal so the nested event stops at the guard above;
        ' once the placeholder is gone, Remove finds nothing to remove.
        removingPlaceholder = True
        TypeList.Items.Remove("Please Select")
        removingPlaceholder = False

        'Try to fill the status and sub lists based on the selection
        'Hard coded string reference - not good 

        i = GlobalApp.GlobalVars.FindProductName(TypeList.SelectedItem)
        ' FindProductName gives -1 for an unknown type; the sub-type and status lists are then
        ' left as they were and only a message is shown. Clearing first keeps a previous type's
        ' entries out of the lists.
        If Not i = -1 Then
            SubType.Items.Clear()
            SubType.Items.AddRange(GlobalApp.GlobalVars.Products(i).SubType)
            StatusList.Items.Clear()
            StatusList.Items.AddRange(GlobalApp.GlobalVars.Products(i).Status)
        Else
            GlobalFunctions.MsgBox("Product " & TypeList.SelectedItem & " not found in globals.xml", MsgBoxStyle.Information, "The Key", False)
        End If

        'Remove all Tabs then create the ones you want - haven't used AddRemove to allow me to set the 
        'selected for this procedure. Tab Switching is also disabled here
        Try
            ' An exception here ends the removals early and is swallowed; the page for the chosen
            ' type is added back below.
            tabs.TabPages.Remove(Insure1)
            tabs.TabPages.Remove(MortTab)
            tabs.TabPages.Remove(InvestTab)
        Catch ex As Exception
            ' nothing left to do
        End Try


        ' The stored provider is read before any provider list is refilled and is handed to each
        ' fill routine below.
        Orgprovider = ""
        If Not m_ProductRec.IsProviderNull Then Orgprovider = m_ProductRec.Provider

        ' The type is written only when none is stored, so a record that already has a type keeps
        ' it here even after another selection.
        If m_ProductRec.IsTypeNull Then
            m_ProductRec.Type = CStr(Me.TypeList.SelectedItem)
        End If

        Me.WorkList.ProductID = m_ProductID
        Me.WorkList.ReasonForClosing.Text = m_ProductRec.ReasonForClosing

        tabs.Enabled = True
        Dim dataRow As crmDBA.UserData.ListsRow
        Select Case TypeList.SelectedItem
            ' Loan and Other share the mortgage page and mortgage detail row with Mortgage.
            Case "Mortgage", "Loan", "Other"
                tabs.TabPages.Add(MortTab)
                Me.CaseAccGrid.SetDataBinding(GlobalApp.ClientData.GetMortgageCaseAccounts(m_ProductID), "ClientProductAcc")
                GridStyles.SetGridStyle(Me.CaseAccGrid, Me.FeesTableStyle)
                GlobalApp.User.FillCombo(Me.Proccessing.Admin1, False, m_clientRec.Admin1Ref, True, False, False, False, False)
                GlobalApp.User.FillCombo(Me.Proccessing.Admin2, False, m_clientRec.Admin2Ref, True, False, False, False, False)

                'Ascertain that a Mortgage Record exists for the particular Client / Product;
                'Create a new one if it doesn't
                m_MortgageRec = GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_ProductID)
                ' Find-or-create: after CreateMort the lookup runs again to pick up the new row,
                ' and the rest of this branch reads m_MortgageRec without another null check.
                If m_MortgageRec Is Nothing Then
                    GlobalApp.ClientData.CreateMort(m_ProductID)
                    m_MortgageRec = GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_ProductID)
                End If


                ' Only the Mortgage type under isSesame gets the active mortgage provider list in
                ' a list-only combo that rejects free text; Loan and Other use the commission
                ' provider list even under isSesame.
                If GlobalApp.User.UserSettings.isSesame() And TypeList.SelectedItem = "Mortgage" Then
                    crmDBA.CorporateData.FillActiveProviders(Me.Provider, Orgprovider, crmDBA.ProviderType.Mortgage)
                    Me.Provider.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
                Else
                    GlobalApp.Commission.FillProviderCombo(Me.Provider, Orgprovider)
                End If

                CheckMTEoptions()

                Me.Mte1.LoadData(m_ProductRec)

                ' Other renames the page to Main and strips the compliance page and four mortgage
                ' sub-pages; an exception silently stops the remaining removals. Fact-find import
                ' is skipped for Other.
                If TypeList.SelectedItem = "Other" Then
                    MortTab.Text = "Main"
                    'If Other then Hide all sub tabs
                    Try
                        tabs.TabPages.Remove(ComplianceTab)
                        MortTabCo.TabPages.Remove(MortMaintab)
                        MortTabCo.TabPages.Remove(CostsTab)
                        MortTabCo.TabPages.Remove(MortContactTab)
                        MortTabCo.TabPages.Remove(CaseFeesTab)
                    Catch ex As Exception
                    End Try
                ElseIf GlobalApp.FactFindOn Then
                    ' Fact-find data is pulled only when both loan amount and term are empty. With
                    ' product locking on, the product must also be unlocked; otherwise the client
                    ' must not be read-only.
                    If m_MortgageRec.IsLoan_AmountNull And m_MortgageRec.IsTermNull Then
                        If isProductLockingEnabled = True Then
                            Dim checkedOutByUser As String = ""
                            If GlobalApp.ClientData.isProductLocked(m_ProductID, checkedOutByUser) = crmDBA.Client.LockedState.UnLocked Then
                                GetFFmortgage(m_MortgageRec)
                            End If
                        Else
                            If GlobalApp.ClientData.ClientReadOnly = False Then
                                GetFFmortgage(m_MortgageRec)
                            End If
                        End If
                    End If
                End If
                tabs.SelectedTab = MortTab
                If Not m_MortgageRec.IsValuationNull Then Me.HouseAmount.Text = m_MortgageRec.Valuation
                If Not m_MortgageRec.IsLoan_AmountNull Then Me.LoanAmount.Text = m_MortgageRec.Loan_Amount
                If Not m_MortgageRec.IsTermNull Then Me.Term.Text = m_MortgageRec.Term
                ' A stored LTV is shown as is; only without one is it recalculated, after the
                ' valuation and loan boxes have been filled above.
                If Not m_MortgageRec.IsLTVNull Then
                    LTV.Text = m_MortgageRec.LTV
                Else
                    CalcLTVAmount()
                End If
                If Not m_MortgageRec.IsInterestOnly_AmountNull Then InterestOnlyAmt.Text = m_MortgageRec.InterestOnly_Amount
                RepaymentType.Text = m_MortgageRec.Repayment_Method.Trim
                RateType.Text = m_MortgageRec.RateType.Trim
                If Not m_MortgageRec.IsCurrentRateNull Then Me.txtRate.Text = m_MortgageRec.CurrentRate
                If Not m_ProductRec.IsEndDateNull Then Me.mEndDate.Text = m_ProductRec.EndDate
                Me.BTL.Checked = m_MortgageRec.BTL
                Me.SelfCert.Checked = m_MortgageRec.SelfCert
                Me.Flexi.Checked = m_MortgageRec.Flexi_Overpay
                Me.SelfBuild.Checked = m_MortgageRec.Self_Build
                Me.Offset.Checked = m_MortgageRec.Offset
                Me.CashBack.Checked = m_MortgageRec.Cashback
                Me.chkFastTrack.Checked = m_MortgageRec.Fast_Track
                Me.chkAdverse.Checked = m_MortgageRec.Adverse

                ' WinForms rejects a second binding to the same property, so these are added only
                ' on the first pass through this branch. The lender binds to the product row's
                ' ProviderRef, while the others bind to the mortgage row.
                If EAContact.DataBindings.Count = 0 Then

                    EAContact.DataBindings.Add(New Binding("ContactRef", m_MortgageRec, "Estate_Agent"))
                    EAContact.ProductID = m_ProductID

                    ContactSolicitor.DataBindings.Add(New Binding("ContactRef", m_MortgageRec, "Solicitor"))
                    ContactSolicitor.ProductID = m_ProductID

                    ContactSurveyor.DataBindings.Add(New Binding("ContactRef", m_MortgageRec, "Surveyor"))
                    ContactSurveyor.ProductID = m_ProductID

                    ContactLender.DataBindings.Add(New Binding("ContactRef", m_ProductRec, "ProviderRef"))
                    ContactLender.ProductID = m_ProductID

                    ContactPackager.DataBindings.Add(New Binding("ContactRef", m_MortgageRec, "Packager"))
                    ContactPackager.ProductID = m_ProductID
                End If


                ' Untyped column reads go through dbnonull before display, while the typed
                ' properties elsewhere are guarded by their IsNull checks.
                Me.MortProperty.pAddress.Line1.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("Address_Line1"))
                Me.MortProperty.pAddress.Line2.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("Address_Line2"))
                Me.MortProperty.pAddress.Line3.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("Address_Line3"))
                Me.MortProperty.pAddress.Line4.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("Address_Line4"))
                Me.MortProperty.pAddress.PostCode = crmDBA.DataAccess.dbnonull(m_MortgageRec("Address_PostCode"))
                Me.MortProperty.YearBuilt.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("YearHouseBuilt"))
                Me.MortProperty.Bedrooms.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("NumberOfBedrooms"))
                Me.MortProperty.PropType.Text = crmDBA.DataAccess.dbnonull(m_MortgageRec("Property_Type"))
                Me.ValuationType.SelectedItem = m_MortgageRec.ValuationType

                ' The list is rebuilt on each type change, with the designer's blank entry first.
                Me.BusinessType.Items.Clear()
                Me.BusinessType.Items.Add("")
                For Each dataRow In GlobalApp.User.GetListRowsByGroupName("MortBusinessType")
                    Me.BusinessType.Items.Add(dataRow.ToString)
                Next
                If Not m_MortgageRec.IsBusinessTypeNull Then Me.BusinessType.Text = m_MortgageRec.BusinessType

                Me.SubmisRef.Text = m_MortgageRec.SubmissionRef

                ' Same first-pass guard as the contact bindings; the account number binds to the
                ' product row's Contract_Number.
                If MortAccNo.DataBindings.Count = 0 Then
                    MortAccNo.DataBindings.Add(New Binding("Text", m_ProductRec, "Contract_Number"))

                    OfferCont.DataBindings.Add(New Binding("Text", m_MortgageRec, "Offer_Conditions"))
                End If


                ' A stored date marks the application as set. With no date, the pipeline list is
                ' disabled for every version, but only SELNOVAN users see a message.
                If Not m_ProductRec.IsApplication_DateNull Then
                    Me.AppDate.Text = m_ProductRec.Application_Date
                    If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN Then
                        AppDate.Enabled = False
                    End If
                    ' This method only ever sets the flag to True, never back.
                    _ApplicationDateSet = True
                Else
                    If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN Then
                        GlobalFunctions.MsgBox("Pipeline option not available, no application date entered", MsgBoxStyle.Information, "The Key", False)
                    End If
                    Me.cboPipeline.Enabled = False
                End If

                ' Advisors lose the date box whenever AdminCanOnlySetAppDate is True, whether or
                ' not a date is stored.
                If GlobalApp.User.GetValue("AdminCanOnlySetAppDate", "") = "True" And GlobalApp.CurrentUser.Advisor = True Then
                    AppDate.Enabled = False
                End If

                If Not m_ProductRec.IsEffective_DateNull Then CompletDate.Text = m_ProductRec.Effective_Date
                If Not m_MortgageRec.IsOffered_DateNull Then Me.txtOffered.Text = m_MortgageRec.Offered_Date

                If Not m_MortgageRec.IsTarget_Exchange_DateNull Then Me.dteTargetExchange.Text = m_MortgageRec.Target_Exchange_Date

                If Not m_MortgageRec.IsTarget_Completion_DateNull Then Me.dteTargetCompletion.Text = m_MortgageRec.Target_Completion_Date

                If Not m_MortgageRec.IsTarget_Offered_DateNull Then Me.dteTargetOffered.Text = m_MortgageRec.Target_Offered_Date

                If Not m_MortgageRec.IsSurvey_DateNull Then Me.dteSurveyDate.Text = m_MortgageRec.Survey_Date


                ' For SELNOVAN users, a stored exchange date disables the pipeline list. It also locks
                ' the exchange date unless the user can view closed clients.
                If Not m_MortgageRec.IsExchange_DateNull Then
                    Me.txtExchange.Text = m_MortgageRec.Exchange_Date
                    If GlobalApp.User.UserSettings.isSELNOVAN Then
                        If Not GlobalApp.CurrentUser.View_ClosedClients Then
                            txtExchange.Enabled = False
                        End If

                        Me.cboPipeline.Enabled = False
                    End If
                End If

                Me.AppMethod.Text = m_MortgageRec.SubmissionPlatform
                Me.txtOffPanel.Text = m_MortgageRec.OffPanel
                If Not m_ProductRec.IsNotTakenUpDateNull Then
                    Me.NotTakenUpDateLookup.Text = m_ProductRec.NotTakenUpDate
                End If

                If Not m_ProductRec.IsPaymentNull Then
                    Me.MortgageMonthlyCost.Text = m_ProductRec.Payment
                End If


                Me.Portable.Text = m_MortgageRec.Portable
                Me.ERC.Text = m_MortgageRec.ERP_Details
                Me.MortProdDes.Text = Me.m_ProductRec.Description

                If Not m_ProductRec.IsBenefitEndDateNull Then
                    RateEndDate.DateValue = m_ProductRec.BenefitEndDate
                End If

            ' All seven insurance sub-pages are removed on each switch to Insurance, and this
            ' method adds none of them back; only Insure1 returns at the top level.
            Case "Insurance"
                '---------------------------------------------------------------------------
                ' When switching product Type to Insurance reset visibility flags   
                ' for Sub Tabs: Term, Building and Contents, Income Protection
                Me.insurancesubtab.TabPages.Remove(TermTab)
                Me.insurancesubtab.TabPages.Remove(houseTab)
                Me.insurancesubtab.TabPages.Remove(MPPItab)
                Me.insurancesubtab.TabPages.Remove(BCProp)
                Me.insurancesubtab.TabPages.Remove(IncomeProtection)
                Me.insurancesubtab.TabPages.Remove(InsuranceMain)
                Me.insurancesubtab.TabPages.Remove(TabInsuranceReplacement)
                '---------------------------------------------------------------------------
                Me.tabs.TabPages.Add(Insure1)
                Me.tabs.SelectedTab = Insure1


                ' Same find-or-create pattern as the mortgage row.
                m_InsuranceRec = GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_ProductID)
                If m_InsuranceRec Is Nothing Then
                    GlobalApp.ClientData.CreateInsurance(m_ProductID)
                    m_InsuranceRec = GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_ProductID)
                End If

                InsSum.InsuranceNotTakenUpDateLabel.Visible = True
                InsSum.InsuranceNotTakenUpDateLookup.Visible = True

                LoadProductSummary(m_ProductRec, InsSum)

                If Not m_InsuranceRec.IsAccepted_DateNull Then Me.dteINSAccepted_Date.Text = m_InsuranceRec.Accepted_Date
                ' Under SELNOVAN an insurance product with an effective date has its pipeline list
                ' disabled.
                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN And Me.m_ProductRec.IsEffective_DateNull = False Then
                    cboPipeline.Enabled = False
                End If

                InsReplacesPolicy.LoadData(Me.ClientD, m_ProductRec.ReplacesProductRef)

                ' Every insurance product under isSesame uses the active insurance provider list,
                ' unlike the mortgage branch, where only the Mortgage type does.
                If GlobalApp.User.UserSettings.isSesame = True Then
                    crmDBA.CorporateData.FillActiveProviders(Me.Provider, Orgprovider, crmDBA.ProviderType.Insurance)
                    Me.Provider.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
                Else
                    GlobalApp.Commission.FillProviderCombo(Me.Provider, Orgprovider)

                End If
                ' Exits at once unless isSesame is on. Under isSesame the call after this Select
                ' repeats it, and because the routine only assigns control properties, the second
                ' pass leaves the same state.
                Sesame_Establish_eNBS_SubmissionStatus()

            Case "Investment"
                tabs.TabPages.Add(InvestTab)
                tabs.SelectedTab = InvestTab
                Me.InvestmentDetail.LoadData(m_ProductRec)

                If GlobalApp.User.UserSettings.isSesame() Then
                    ' Under isSesame the stored provider is only shown as text, and the list is
                    ' not refilled for investments.
                    Me.Provider.Text = Orgprovider
                Else
                    GlobalApp.Commission.FillProviderCombo(Me.Provider, Orgprovider)
                End If

            ' Any other type gets a refilled provider list but no type page, leaving the tabs
            ' enabled with none of the three pages present.
            Case Else
                GlobalApp.Commission.FillProviderCombo(Provider, Orgprovider)
        End Select

        ' Runs for every product type under isSesame.
        If GlobalApp.User.UserSettings.isSesame Then Me.Sesame_Establish_eNBS_SubmissionStatus()

        ' Offline Ixdefen Galvadex products default to "Enquiry", but only when no status is set.
        If GlobalApp.WorkingOffline Then
            If GlobalApp.User.UserSettings.isTelbeRel Then
                'if working offline then set product default status to enquiry
                If StatusList.Text = String.Empty Then
                    StatusList.Text = "Enquiry"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads the product's commission rows into the grid and recomputes four running totals from
    ''' them for CalcCommis.
    ''' </summary>
    Public Sub RefreshComms()
        'When working on clients the comms aren't refreshed
        'Inefficient but it works
        Dim oRow As DataRow


        Dim oDataSet As DataSet
        oDataSet = GlobalApp.ClientData.GetComsByProduct(m_ProductID)
        ' Existing bindings are cleared before the new data set is bound, so repeated refreshes do
        ' not stack bindings.
        ComsGrid.DataBindings.Clear()
        ComsGrid.SetDataBinding(oDataSet, "Commissions")

        Dim grossAmt As Decimal
        GridStyles.SetGridStyle(ComsGrid, ComGridTableStyle)

        ' Totals restart at zero on each call. Example: a row with net 100, gross 120 and splits
        ' True, a Client Fee row of net 50, and a row with null net, gross 30 and splits False.
        ' These give a commission total of 100, gross 150, split 100 and client fee 50.
        m_TotalCommis = 0
        m_TotalCommisSplit = 0
        _TotalCommisGross = 0
        _ClientFee = 0

        For Each oRow In oDataSet.Tables(0).Rows
            ' Client Fee rows feed only the client fee total. Every other row adds net to the
            ' commission total, gross to the gross total and, when Process_Splits is True, net to
            ' the split total; null amounts count as zero.
            If Not crmDBA.DataAccess.dbnonull(oRow("Basis")) = "Client Fee" Then
                m_TotalCommis += IIf(oRow("Net_Amount") Is System.DBNull.Value, 0D, oRow("Net_Amount"))

                grossAmt = 0
                If Not IsDBNull((oRow("Gross_Amount"))) Then
                    grossAmt = oRow("Gross_Amount")
                End If

                _TotalCommisGross += grossAmt
                If oRow("Process_Splits") = True Then
                    m_TotalCommisSplit += IIf(oRow("Net_Amount") Is System.DBNull.Value, 0D, oRow("Net_Amount"))
                End If
            Else
                _ClientFee += IIf(oRow("Net_Amount") Is System.DBNull.Value, 0D, oRow("Net_Amount"))
            End If
        Next
        ' Only the local reference is cleared; the grid keeps its binding to the data set.
        oDataSet = Nothing
        ' Runs after every row has been summed, so it sees this refresh's totals.
        CalcCommis()
    End Sub

#End Region

End Class
