' Validates and saves the product window when it closes, and handles its designer-wired events. On
' closing, the TelbeRel check runs first, then the optional eNBS prompt and a first SaveData, then
' a long set of checks chosen by CD version, product type and status. Each failed check marks its
' control on ErrorProv, and the close is cancelled only after all of them have run. If the close
' goes ahead, the window may offer to copy the mortgage property into the client's address, saves
' again and clears m_ProductRec. The other handlers share m_ProductRec and the isloading guard,
' and most of them call SaveData before starting an export, integration or submission, so that it
' works from what is on screen.
Imports System.Windows.Forms
Imports crmDBA.DataAccess
Imports crmDBA.ClientDataSet
Imports crmReports.crmReports
Imports crmCommon.Utilities
Imports crmDBA.SystemInfo
Imports crmLinks.Linking
Imports crm.InputMandatoryManager
Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form
#Region "Variables"
#End Region
#Region "Form Closing stuff"
    ''' <summary>
    ''' The order of steps matters. The early exits come first, then the TelbeRel block (which can
    ''' cancel before anything is saved), then the eNBS prompt and the first save. Validation
    ''' follows, then the address offer, the second save and the TelbeRel post. Setting e.Cancel
    ''' keeps the form open.
    ''' </summary>
    Private Sub ProductDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        ' Markers from an earlier cancelled close are wiped, so only the failures found on this
        ' attempt stay marked.
        ErrorProv.Clear()

        ' After a completed close m_ProductRec is Nothing, so a repeated Closing event ends here
        ' and saves nothing twice.
        If m_ProductRec Is Nothing Then Exit Sub
        ' A row that was never added to its table (Detached) or has already been deleted, for
        ' example by the integration-launch path below, has nothing to validate or save.
        If m_ProductRec.RowState = DataRowState.Detached Then Exit Sub
        If m_ProductRec.RowState.Equals(DataRowState.Deleted) Then Exit Sub

        Dim currentProductStatus As String

        ' This is declared outside the If so it can be used after the second save. While the
        ' TelbeRel setting is off it stays Nothing.
        Dim telbeRelSubmitter As CorporateProductDetail.TelbeRel.Submitter = Nothing
        If User.UserSettings().isTelbeRel() Then
            telbeRelSubmitter = New CorporateProductDetail.TelbeRel.Submitter(New CorporateProductDetail.ProductInfo(Me, Me.m_MortgageRec, Me.m_ProductRec))

            ' The close is blocked only when the TelbeRel criteria apply and the data is not
            ' valid. This happens before anything is saved.
            If telbeRelSubmitter.IsCriteriaCorrect() Then
                If Not telbeRelSubmitter.IsValid() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' The status is read before the first SaveData of this window, so the check further down
        ' can tell whether the status changed while this window was open.
        Static statusAtFirstClose As String
        ' Static locals in an instance method keep one value per form instance. A second close
        ' attempt after a cancelled one therefore still sees the status read on the first attempt,
        ' not the one saved by that attempt's SaveData.
        Static statusAtFirstCloseRead As Boolean
        If Not statusAtFirstCloseRead Then
            statusAtFirstClose = m_ProductRec.Status
            statusAtFirstCloseRead = True
        End If
        ' currentProductStatus is compared with StatusList.Text near the end, and only a status
        ' change triggers the address offer.
        currentProductStatus = statusAtFirstClose

        ' The eNBS prompt applies only when isSesame is on, the product is mortgage or insurance,
        ' it is new business and the database is online.
        If User.UserSettings().isSesame() AndAlso isMortgageOrInsuranceProduct() AndAlso NewBusiness.Checked AndAlso DBsettings.IsOnlineDB Then
            ' A product with no submission code yet is treated as ready to submit, so a new
            ' product also gets the prompt below.
            If m_ProductRec.IsCorporateSubmissionStatusCodeNull() Then m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.ReadyToSubmit
            If m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.ReadyToSubmit Then
                'App date must be entered
                If (TypeList.Text = "Mortgage" AndAlso Not AppDate.Text = String.Empty) OrElse (TypeList.Text <> "Mortgage" AndAlso Not InsSum.AppDate.Text = String.Empty) Then
                    ' Button2 (No) is the default. Answering No sets e.Cancel and keeps the window
                    ' open; Yes lets the close go on without submitting.
                    e.Cancel = MessageBox.Show("You have not submitted the eNBS data. Are you sure you want to exit?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No
                    If e.Cancel Then Exit Sub
                End If
            End If
        End If

        ' This first save happens even if validation below later cancels the close, so what was
        ' typed is kept either way.
        SaveData()

        ' A product that exists only to launch an integration is deleted rather than validated,
        ' and the window closes.
        If isProductJustBeingUsedToLaunchAnIntegration() Then
            m_ProductRec.Delete()
            Exit Sub
        End If

        ' With ReviewDate disabled, or when m_Quitnosave is set, the window closes after the first
        ' save with none of the checks below.
        If Not ReviewDate.Enabled Then Exit Sub
        If m_Quitnosave Then Exit Sub

        ' Every check below only sets this flag, so the user sees all failures marked at once.
        ' Only the lock check further down cancels immediately.
        Dim CancelCloseForm As Boolean = False

        If TypeList.SelectedIndex < 0 Then
            ErrorProv.SetError(TypeList, "Please select a product type")
            CancelCloseForm = True
        End If

        ' MPS builds need no sub type; every other version requires one when the SubType list is
        ' enabled.
        Select Case GlobalApp.User.UserSettings.GetCDversion
            Case UserSettings.eCDversion.MPS
            Case Else
                If SubType.SelectedIndex < 0 And SubType.Enabled Then
                    ErrorProv.SetError(SubType, "Please select a product Sub type")
                    CancelCloseForm = True
                End If
        End Select

        If StatusList.SelectedIndex < 0 And StatusList.Enabled Then
            StatusList.Enabled = True
            ErrorProv.SetError(StatusList, "Please select a status")
            CancelCloseForm = True
        Else
            ' With a status chosen, the version decides the extra rules. MPS restricts "Tracking
            ' Lead", and C4_WEB requires fields by type and status.
            Select Case GlobalApp.User.UserSettings.GetCDversion
                Case UserSettings.eCDversion.MPS
                    If String.Compare(StatusList.Text, "Tracking Lead", True) = 0 Then
                        ' Every product of the client with this status is fetched. The current
                        ' product is skipped by its ID (compared ignoring case), so it blocks only
                        ' when another product already holds "Tracking Lead".
                        Dim Prods() As crmDBA.ClientDataSet.ClientProductsRow = GlobalApp.ClientData.DB.ClientProducts.Select("Status = 'Tracking Lead'")
                        Dim dRow As crmDBA.ClientDataSet.ClientProductsRow
                        For Each dRow In Prods
                            If String.Compare(Me.m_ProductID, dRow.ID, True) <> 0 Then
                                StatusList.Enabled = True
                                ErrorProv.SetError(StatusList, "There is already a product with this status")
                                CancelCloseForm = True
                                Exit For
                            End If
                        Next
                    End If
                Case UserSettings.eCDversion.C4_WEB
                    Select Case Me.TypeList.Text
                        Case "Mortgage"
                            Select Case Me.StatusList.Text
                                ' For a mortgage at either of these statuses, the main tab's
                                ' required fields are gathered into one message. The application
                                ' date and method get a message each, and the costs and property
                                ' groups get one message per group. Each field's Focus call
                                ' replaces the previous one, so the last failing field in a group
                                ' takes focus.
                                Case "Application completed", "Ready for submission"
                                    'Lender
                                    If Me.Provider.Text.Length = 0 Then
                                        GlobalFunctions.MsgBox("Please indicate Provider", MsgBoxStyle.OkOnly, "Required Field(s)", False)
                                        ErrorProv.SetError(Me.Provider, "Please indicate Provider")
                                        Me.Provider.Focus()
                                        CancelCloseForm = True
                                    End If
                                    'MortgageAmount
                                    Dim mortgageAmount As Double
                                    Dim s As New Text.StringBuilder
                                    ' A failed parse leaves 0, which counts as not entered.
                                    ' Thousands separators and decimals such as "150,000" or
                                    ' "150000.50" are accepted.
                                    Double.TryParse(Me.LoanAmount.Text, mortgageAmount)
                                    If mortgageAmount = 0 Then
                                        Me.ErrorProv.SetError(Me.LoanAmount, "Please enter Loan Amount")
                                        s.AppendLine("Please enter Loan Amount")
                                        Me.LoanAmount.Focus()
                                    End If
                                    'Repayment Method
                                    If Me.RepaymentType.Text.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.RepaymentType, "Please indicate Repayment Method")
                                        s.AppendLine("Please indicate Repayment Method")
                                        Me.RepaymentType.Focus()
                                    End If
                                    'Incorrect input for Interest Only Amount - 0
                                    Dim interestOnly As Double
                                    Double.TryParse(Me.InterestOnlyAmt.Text, interestOnly)
                                    ' "Part and Part" needs a nonzero interest-only amount. A
                                    ' negative entry such as "-5" parses to -5, not 0, so it
                                    ' passes this check.
                                    If String.Compare(Me.RepaymentType.Text, "Part and Part", True) = 0 AndAlso interestOnly = 0 Then
                                        Me.ErrorProv.SetError(Me.InterestOnlyAmt, "The Interest Only Amount should be greater than 0")
                                        s.AppendLine("The Interest Only Amount should be greater than 0")
                                        Me.InterestOnlyAmt.Focus()
                                    End If
                                    'Terms
                                    Dim term As Integer
                                    ' A term such as "25.5" does not parse as an Integer, so it
                                    ' reads as 0 and is reported as missing.
                                    Integer.TryParse(Me.Term.Text, term)
                                    If term = 0 Then
                                        Me.ErrorProv.SetError(Me.Term, "Please enter the Loan Term")
                                        s.AppendLine("Please enter the Loan Term")
                                        Me.Term.Focus()
                                    End If
                                    'House amount
                                    Dim houseAmount As Double
                                    Double.TryParse(Me.HouseAmount.Text, houseAmount)
                                    If houseAmount = 0 Then
                                        Me.ErrorProv.SetError(Me.HouseAmount, "Please enter Valuation/Price")
                                        s.AppendLine("Please enter Valuation/Price")
                                        Me.HouseAmount.Focus()
                                    End If

                                    ' The main-tab messages are shown together after all five
                                    ' fields are checked, with the Mortgage tab and its main
                                    ' sub-tab brought forward.
                                    If s.Length > 0 Then
                                        Me.tabs.SelectedTab = Me.MortTab
                                        Me.MortTabCo.SelectedTab = Me.MortMaintab
                                        MessageBox.Show(s.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        CancelCloseForm = True
                                    End If
                                    'Application Date
                                    If Not Me.AppDate.HasValue Then
                                        Me.ErrorProv.SetError(Me.AppDate, "Application Date is required")
                                        Me.tabs.SelectedTab = Me.MortTab
                                        Me.MortTabCo.SelectedTab = Me.TabMortApplication
                                        MessageBox.Show("Application Date is required for this status of product. " & ControlChars.CrLf & ControlChars.CrLf & "Where the application is not made via MTE this should be the date the paper application was signed" & ControlChars.CrLf & "by the client or when the case was submitted via the lender website (where applicable)", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Me.AppDate.Focus()
                                        CancelCloseForm = True
                                    End If
                                    'Application Method
                                    If Me.AppMethod.Text.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.AppMethod, "Please enter Application Method")
                                        Me.tabs.SelectedTab = Me.MortTab
                                        Me.MortTabCo.SelectedTab = Me.TabMortApplication
                                        MessageBox.Show("Please enter Application Method", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Me.AppMethod.Focus()
                                        CancelCloseForm = True
                                    End If
                                    'Costs tab
                                    Dim sCosts As New System.Text.StringBuilder
                                    ' A monthly cost or rate of zero counts as not entered, the
                                    ' same as a blank field.
                                    If Me.MortgageMonthlyCost.ValueAsDouble = 0.0# Then
                                        Me.ErrorProv.SetError(Me.MortgageMonthlyCost, "Please enter Initial Monthly Cost of Loan")
                                        sCosts.AppendLine("Please enter Initial Monthly Cost of Loan")
                                        Me.MortgageMonthlyCost.Focus()
                                    End If
                                    If Me.txtRate.ValueAsDouble = 0.0# Then
                                        Me.ErrorProv.SetError(Me.txtRate, "Please enter Initial Interest Rate")
                                        sCosts.AppendLine("Please enter Initial Interest Rate")
                                        Me.txtRate.Focus()
                                    End If
                                    If Not Me.RateEndDate.HasValue Then
                                        Me.ErrorProv.SetError(Me.RateEndDate, "Please enter Initial Rate Expire Date")
                                        sCosts.AppendLine("Please enter Initial Rate Expire Date")
                                        Me.RateEndDate.Focus()
                                    End If
                                    If Me.MortProdDes.Text.Trim.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.MortProdDes, "Please enter Product Description")
                                        sCosts.AppendLine("Please enter Product Description")
                                        Me.MortProdDes.Focus()
                                    End If

                                    If sCosts.Length > 0 Then
                                        Me.tabs.SelectedTab = Me.MortTab
                                        Me.MortTabCo.SelectedTab = Me.CostsTab
                                        MessageBox.Show(sCosts.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        CancelCloseForm = True
                                    End If

                                    'Property tab
                                    Dim sProp As New System.Text.StringBuilder
                                    If Me.MortProperty.pAddress.Line1.Text.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.MortProperty.pAddress.Line1, "Please enter address line 1")
                                        sProp.AppendLine("Please enter address line 1")
                                    End If
                                    If Me.MortProperty.pAddress.Line2.Text.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.MortProperty.pAddress.Line2, "Please enter address line 2")
                                        sProp.AppendLine("Please enter address line 2")
                                    End If
                                    ' The postcode is read from PostCode, but the marker goes on
                                    ' the TxtPostCode control, where the user enters it.
                                    If Me.MortProperty.pAddress.PostCode.Length = 0 Then
                                        Me.ErrorProv.SetError(Me.MortProperty.pAddress.TxtPostCode, "Please enter the postcode")
                                        sProp.AppendLine("Please enter the postcode")
                                    End If
                                    ' Because the property check runs last, when several mortgage
                                    ' groups fail the Property sub-tab is the one left selected.
                                    If sProp.Length > 0 Then
                                        Me.tabs.SelectedTab = Me.MortTab
                                        Me.MortTabCo.SelectedTab = Me.PropTab
                                        MessageBox.Show(sProp.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        CancelCloseForm = True
                                    End If
                            End Select
                        Case "Insurance"
                            ' For insurance the two statuses are compared ignoring case, so
                            ' "application completed" also triggers these checks.
                            If String.Compare(StatusList.Text, "Application completed", True) = 0 OrElse String.Compare(StatusList.Text, "Ready for submission", True) = 0 Then
                                If Not Me.InsSum.AppDate.HasValue Then
                                    ErrorProv.SetError(InsSum.AppDate, "Application Date is required")
                                    Me.tabs.SelectedTab = Me.Insure1
                                    Me.insurancesubtab.SelectedTab = Me.InsuranceMain
                                    MessageBox.Show("Application Date is required for this status of product", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Me.InsSum.AppDate.Focus()
                                    CancelCloseForm = True
                                End If
                                ' Sub-type rules are added on top of the application date. Life
                                ' and critical illness cover need a case reference, sum assured
                                ' and term, Buildings/Contents needs cover and property details,
                                ' and ASU needs a benefit level.
                                Select Case Me.SubType.Text
                                    Case "Life Cover", "Critical Illness", "Life Cover with Critical Illness"
                                        'OLP Case ref
                                        If Me.txtCaseRef.Text.Length = 0 Then
                                            Me.ErrorProv.SetError(Me.txtCaseRef, "A Case reference is required for this status of product.")
                                            MessageBox.Show("A Case reference is required for this status of product." & ControlChars.CrLf & ControlChars.CrLf & "This should be the Client’s L&G OLP Number for a product submitted to L&G", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            Me.txtCaseRef.Focus()
                                            CancelCloseForm = True
                                        End If

                                        'Terms tab
                                        Dim sterms As New System.Text.StringBuilder
                                        If Me.sumAssured.ValueAsDouble = 0 Then
                                            Me.ErrorProv.SetError(Me.sumAssured, "Please enter the Sum Assured of the policy")
                                            sterms.AppendLine("Please enter the Sum Assured of the policy")
                                        End If
                                        If Me.InsuranceTerm.ValueAsInteger = 0 Then
                                            Me.ErrorProv.SetError(Me.InsuranceTerm, "Please enter the Term of the product")
                                            sterms.AppendLine("Please enter the Term of the product")
                                        End If
                                        If sterms.Length > 0 Then
                                            Me.tabs.SelectedTab = Me.Insure1
                                            Me.insurancesubtab.SelectedTab = Me.TermTab
                                            MessageBox.Show(sterms.ToString, "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            CancelCloseForm = True
                                        End If
                                    Case "Buildings/Contents"
                                        'House tab
                                        If Not Me.Buildings.Checked AndAlso Not Me.Contents.Checked Then
                                            Me.tabs.SelectedTab = Me.Insure1
                                            Me.insurancesubtab.SelectedTab = Me.houseTab
                                            MessageBox.Show("Please indicate the type(s) of cover required", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            Me.Buildings.Focus()
                                            CancelCloseForm = True
                                        Else
                                            Dim sHouse As New System.Text.StringBuilder
                                            If Me.Buildings.Checked Then
                                                If Me.BuildCover.ValueAsDouble = 0 Then
                                                    Me.ErrorProv.SetError(Me.BuildCover, "Please enter the Buildings Cover Amount of the product")
                                                    sHouse.AppendLine("Please enter the Buildings Cover Amount of the product")
                                                    Me.BuildCover.Focus()
                                                End If
                                            End If
                                            If Me.Contents.Checked Then
                                                If Me.ContentsCover.ValueAsDouble = 0 Then
                                                    Me.ErrorProv.SetError(Me.ContentsCover, "Please enter the Contents Cover Amount of the product")
                                                    sHouse.AppendLine("Please enter the Contents Cover Amount of the product")
                                                    Me.ContentsCover.Focus()
                                                End If
                                            End If

                                            If sHouse.Length > 0 Then
                                                Me.tabs.SelectedTab = Me.Insure1
                                                Me.insurancesubtab.SelectedTab = Me.houseTab
                                                MessageBox.Show(sHouse.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                CancelCloseForm = True
                                            End If
                                        End If

                                        'Property tab
                                        Dim sProp As New System.Text.StringBuilder
                                        ' Year built, bedrooms and property type are checked for
                                        ' every Buildings/Contents case, whichever cover is
                                        ' ticked. A year or bedroom count of 0 counts as missing.
                                        If Me.InsurePropertyDetails.YearBuilt.ValueAsInteger = 0 Then
                                            Me.ErrorProv.SetError(Me.InsurePropertyDetails.YearBuilt, "Please enter the year the property was built")
                                            sProp.AppendLine("Please enter the year the property was built")
                                            Me.InsurePropertyDetails.YearBuilt.Focus()
                                        End If
                                        If Me.InsurePropertyDetails.Bedrooms.ValueAsInteger = 0 Then
                                            Me.ErrorProv.SetError(Me.InsurePropertyDetails.Bedrooms, "Please enter the number of bedrooms")
                                            sProp.AppendLine("Please enter the number of bedrooms")
                                            Me.InsurePropertyDetails.Bedrooms.Focus()
                                        End If
                                        If Me.InsurePropertyDetails.PropType.SelectedIndex = -1 Then
                                            Me.ErrorProv.SetError(Me.InsurePropertyDetails.PropType, "Please indicate the Property Type")
                                            sProp.AppendLine("Please indicate the Property Type")
                                            Me.InsurePropertyDetails.PropType.Focus()
                                        End If

                                        If sProp.Length > 0 Then
                                            Me.tabs.SelectedTab = Me.Insure1
                                            Me.insurancesubtab.SelectedTab = Me.BCProp
                                            MessageBox.Show(sProp.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            CancelCloseForm = True
                                        End If
                                    Case "ASU"
                                        If Me.insMPPITotalCover.ValueAsDouble = 0 Then
                                            Me.ErrorProv.SetError(Me.insMPPITotalCover, "Please enter the Level of benefit")
                                            Me.tabs.SelectedTab = Me.Insure1
                                            Me.insurancesubtab.SelectedTab = Me.MPPItab
                                            MessageBox.Show("Please enter the Level of benefit", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            Me.insMPPITotalCover.Focus()
                                            CancelCloseForm = True
                                        End If

                                End Select

                                ' The premium and frequency checks apply to every insurance sub
                                ' type at these statuses. Each sets the flag as it fails, and
                                ' their messages are then shown together.
                                Dim sInsurance As New System.Text.StringBuilder
                                'Insurence checks
                                If Me.InsSum.Premium.ValueAsDouble = 0 Then
                                    Me.ErrorProv.SetError(Me.InsSum.Premium, "Please enter the Premium for this product")
                                    Me.tabs.SelectedTab = Me.Insure1
                                    Me.insurancesubtab.SelectedTab = Me.InsuranceMain
                                    sInsurance.AppendLine("Please enter the Premium for this product")
                                    Me.InsSum.Premium.Focus()
                                    CancelCloseForm = True
                                End If
                                If Me.InsSum.Freq.Text.Length = 0 Then
                                    Me.ErrorProv.SetError(Me.InsSum.Freq, "Please indicate a Premium Frequency")
                                    Me.tabs.SelectedTab = Me.Insure1
                                    Me.insurancesubtab.SelectedTab = Me.InsuranceMain
                                    sInsurance.AppendLine("Please indicate a Premium Frequency")
                                    Me.InsSum.Freq.Focus()
                                    CancelCloseForm = True
                                End If

                                If sInsurance.Length > 0 Then
                                    MessageBox.Show(sInsurance.ToString, "Required Field(s)", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                    End Select
                    'If changed to submitted to MBU check that its set by sub system
                    If String.Compare(StatusList.Text, "Submitted to MBU", True) = 0 Then
                        Dim originalStatus As String = Nothing
                        Try
                            ' A row added in this session has no Original version, so reading it
                            ' throws. originalStatus then stays Nothing, which String.Compare
                            ' orders before any text, so a new product choosing "Submitted to MBU"
                            ' is refused.
                            originalStatus = m_ProductRec("Status", DataRowVersion.Original)
                        Catch ex As Exception
                        End Try
                        If String.Compare(originalStatus, StatusList.Text, True) <> 0 Then 'Only try and erase status if it has changed to 'Submitted to MBU'
                            ErrorProv.SetError(StatusList, """Submitted to MBU"" will be set automatically following submission of the case to the MBU")
                            GlobalFunctions.MsgBox("""Submitted to MBU"" will be set automatically following submission of the case to the MBU", MsgBoxStyle.Critical, "The Key", False)
                            StatusList.Focus()
                            CancelCloseForm = True
                        End If
                    End If

                    If User.UserSettings.GetCDversion() = UserSettings.eCDversion.C4_WEB Then
                        If Me.TypeList.Text = "Mortgage" AndAlso Me.AppDate.HasValue Then
                            If String.Compare(Me.StatusList.Text, "Application completed", True) = 0 OrElse String.Compare(Me.StatusList.Text, "Ready for submission", True) = 0 Then
                                'Application Date: Date cannot be greater than today
                                If Me.AppDate.DateValue > Date.Now() Then
                                    Me.ErrorProv.SetError(Me.AppDate, "Application Date must be today or earlier")
                                    GlobalFunctions.MsgBox("Application Date must be today or earlier", MsgBoxStyle.Information, "The Key", False)
                                    Me.AppDate.Focus()
                                    CancelCloseForm = True
                                End If
                            End If
                        End If
                        If Me.TypeList.Text = "Insurance" Then
                            If Me.InsSum.AppDate.HasValue Then
                                If String.Compare(Me.StatusList.Text, "Application completed", True) = 0 OrElse String.Compare(Me.StatusList.Text, "Ready for submission", True) = 0 Then
                                    ' Insurance uses the same future-date rule against the
                                    ' insurance summary's own date control.
                                    If Me.InsSum.AppDate.DateValue > Date.Now() Then
                                        Me.ErrorProv.SetError(Me.InsSum.AppDate, "Application Date must be today or earlier")
                                        GlobalFunctions.MsgBox("Application Date must be today or earlier", MsgBoxStyle.Information, "The Key", False)
                                        Me.InsSum.AppDate.Focus()
                                        CancelCloseForm = True
                                    End If
                                End If
                            End If
                        End If
                    Else
                        'App Date
                        If Me.AppDate.HasValue AndAlso Me.AppDate.DateValue > Date.Now() Then
                            Me.ErrorProv.SetError(Me.AppDate, "Application Date can not be greater than todays date")
                            CancelCloseForm = True
                        End If
                    End If

            End Select
        End If
        ' Every version except MPS needs an advisor; the commission tab is brought forward to show
        ' the marker.
        If GlobalApp.User.UserSettings.GetCDversion() <> UserSettings.eCDversion.MPS Then
            If Me.Advisor.SelectedIndex < 0 Then
                Me.Advisor.Enabled = True
                ErrorProv.SetError(Me.Advisor, "Please select an advisor")
                Me.tabs.SelectedTab = Me.ComisTab
                CancelCloseForm = True
            End If
        End If
        If Holders.SelectedIndex < 0 Then
            Holders.Enabled = True
            ErrorProv.SetError(Me.Holders, "Please select a Client(s)")
            CancelCloseForm = True
        End If
        If GlobalApp.User.UserSettings.isCobalt Then
            ' In VB a Nothing string compares equal to "", so an introducer with no ContactRef set
            ' also fails here.
            If Me.Introducer.ContactRef = "" Then
                ErrorProv.SetError(Me.Introducer, "Please select an introducer")
                GlobalFunctions.MsgBox("Please select an introducer", MsgBoxStyle.Information, "The Key", False)
                CancelCloseForm = True
            End If
            If Me.TypeList.Enabled And Me.TypeList.Text = "Mortgage" And Me.BusinessType.Text = "" Then
                ErrorProv.SetError(Me.BusinessType, "Please select the business type")
                GlobalFunctions.MsgBox("Please select the business type", MsgBoxStyle.Information, "The Key", False)
                CancelCloseForm = True
            End If
        End If

        ' For mortgages, the mandatory manager must report every mandatory question on the main
        ' mortgage tab as answered.
        If Not man Is Nothing And Me.TypeList.Text = "Mortgage" Then
            If Not man.IsMandatoryComplete(Me.MortMaintab) Then
                GlobalFunctions.MsgBox("Please complete mandatory questions", MsgBoxStyle.Information, "The Key", False)
                CancelCloseForm = True
            End If
        End If

        ' This check cancels at once. Markers set by the checks above stay visible, but
        ' CancelCloseForm is not consulted.
        If Not isLockProductsAfterAppDateEnteredValid() Then
            e.Cancel = True
            Exit Sub
        End If

        If CancelCloseForm Then
            e.Cancel = CancelCloseForm
            Exit Sub
        End If

        ' Only the first fact-find mortgage row for the current sale is used. With none, the
        ' address offer below is skipped.
        Dim Mortgagerow() As ffMortgageRow = GlobalApp.ClientData.DB.ffMortgage.Select(String.Concat("SalesInfoUID = ", dbS(GlobalApp.ClientData.CurrentSalesInfoUID)))
        Dim Mortgage As ffMortgageRow = Nothing
        If Mortgagerow.Length > 0 Then Mortgage = Mortgagerow(0)

        ' The offer needs a fact-find mortgage, a completion date and a status that differs from
        ' the one read on the first close attempt. Repeated closes with an unchanged status
        ' therefore do not ask again.
        If Not Mortgage Is Nothing AndAlso Me.CompletDate.HasValue AndAlso String.Compare(currentProductStatus, StatusList.Text, True) <> 0 Then 'Only pick up prop add for first time buyers and house movers
            If (String.Compare(Mortgage.Loan_Purpose, "House Move", True) = 0 OrElse String.Compare(Mortgage.Loan_Purpose, "First Time Buyer", True) = 0) Then
                If Me.MortProperty.pAddress.Line1.Text.Length > 0 And Me.MortProperty.pAddress.PostCode.Length > 0 Then
                    If String.Compare(GlobalApp.ClientData.DB.Client(0).PresentAddress_Line1_1, Me.MortProperty.pAddress.Line1.Text, True) <> 0 OrElse String.Compare(GlobalApp.ClientData.DB.Client(0).PresentAddress_PostCode_1, Me.MortProperty.pAddress.PostCode, True) <> 0 Then
                        Dim AddStr As New System.Text.StringBuilder
                        AddStr.AppendLine(Me.MortProperty.pAddress.Line1.Text)
                        If Me.MortProperty.pAddress.Line2.Text.Length > 0 Then
                            AddStr.AppendLine(Me.MortProperty.pAddress.Line2.Text)
                        End If
                        If Me.MortProperty.pAddress.Line3.Text.Length > 0 Then
                            AddStr.AppendLine(Me.MortProperty.pAddress.Line3.Text)
                        End If
                        If Me.MortProperty.pAddress.Line4.Text.Length > 0 Then
                            AddStr.AppendLine(Me.MortProperty.pAddress.Line4.Text)
                        End If
                        If Me.MortProperty.pAddress.PostCode.Length > 0 Then
                            AddStr.AppendLine(Me.MortProperty.pAddress.PostCode)
                        End If
                        If GlobalFunctions.MsgBox("Do you wish to update the main address with the following: " & Environment.NewLine & Environment.NewLine & AddStr.ToString, MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
                            GlobalApp.ClientData.UpdatePresentAddress(Me.MortProperty.pAddress.Line1.Text, Me.MortProperty.pAddress.Line2.Text, Me.MortProperty.pAddress.Line3.Text, Me.MortProperty.pAddress.Line4.Text, Me.MortProperty.pAddress.PostCode)
                            ' The completion date is recorded as the date moved for the first
                            ' client, and also for the second when the case is joint.
                            GlobalApp.ClientData.DB.Client2(0).PresentAddress_DateMoved_1 = Me.CompletDate.DateValue
                            If GlobalApp.ClientData.isJoint Then
                                GlobalApp.ClientData.DB.Client2(0).PresentAddress_DateMoved_2 = Me.CompletDate.DateValue
                            End If

                        End If
                    End If
                End If
            End If
        End If

        ' The second save comes after the address update. The TelbeRel post runs only after this
        ' save, and only if IsOkToPost allows it.
        SaveData()

        ' AndAlso stops before the submitter is used when TelbeRel is off, which is the case in
        ' which it was never created.
        If User.UserSettings.isTelbeRel AndAlso telbeRelSubmitter.IsOkToPost Then telbeRelSubmitter.PostData()

        ' Clearing the row makes later Closing events exit at the top and makes the guarded
        ' handlers below do nothing.
        m_ProductRec = Nothing
    End Sub

    Private Sub WorkList_CloseWorkClick() Handles WorkList.CloseWorkClick
        CloseWork()
    End Sub
#End Region
#Region "Bits handleded via designer"

    ''' <summary>
    ''' The LTV follows the valuation and the loan amount once either is left; an LTV typed over
    ''' them is put back to what they give (without a valuation it is kept as typed).
    ''' </summary>
    Private Sub Amounts_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles HouseAmount.Validated, LoanAmount.Validated, LTV.Validated
        ' The same recalculation runs whichever of the valuation, loan amount or LTV fields was
        ' left.
        CalcLTVAmount()
    End Sub

    ''' <summary>
    ''' An application date entered for the first time is when firms that check case files on
    ''' application (ComplianceCheckWhen) run the file check; CloseWork does it on completion.
    ''' The check runs once for the date held in tempApplicationDate. With Setup > General's
    ''' EnableMultiProductClosing, the sale's other open products of the same type and basis are
    ''' then offered for closing in CloseProducts.
    ''' </summary>
    Private Sub AppDate_Changed(ByVal sender As Object) Handles AppDate.Changed
        ' Nothing runs while the form is loading or after the close has cleared the row.
        If isloading OrElse m_ProductRec Is Nothing Then Exit Sub
        ' Only a date typed into an empty field, on a row whose saved application date is still
        ' null, counts as a first entry. Clearing the date or changing a saved one does nothing.
        If Not AppDate.HasValue OrElse Not m_ProductRec.IsApplication_DateNull Then Exit Sub
        ' tempApplicationDate is set on the first entry. Later edits of the date before saving
        ' therefore do not repeat the check or the closing offer.
        If tempApplicationDate IsNot Nothing Then Exit Sub
        tempApplicationDate = AppDate.DateString
        ' With no ComplianceCheckWhen setting the default is empty, so the check runs only when
        ' the setting says "Application". MarkProductforAudit runs only when DoFlagCheck returns
        ' True.
        If GlobalApp.User.GetValue("ComplianceCheckWhen", "") = "Application" Then
            If ProductDetail_Func.DoFlagCheck(TypeList.Text, m_ProductRec, Me, True) Then
                MarkProductforAudit()
            End If
        End If
        ' The default here is "True", so multi-product closing is on unless the setting is saved
        ' as something else.
        If GlobalApp.User.GetValue("EnableMultiProductClosing", "True") = "True" Then
            Dim products As DataSet = GlobalApp.ClientData.GetProductsForClosure(TypeList.Text, SubType.Text, dbnonull(m_ProductRec("SalesInfoUID")))
            ' This case has no application date saved yet, so it is among them.
            For Each row As DataRow In products.Tables(0).Select("ID = " & dbS(m_ProductRec.ID))
                ' Select returns a separate array of rows, so rows can be removed from the table
                ' while the loop runs over that array.
                products.Tables(0).Rows.Remove(row)
            Next
            ' The dialog appears only when at least one other product remains after the current
            ' one is removed; the Using block disposes it afterwards.
            If products.Tables(0).Rows.Count > 0 Then
                Using closing As New CloseProducts(products)
                    closing.ShowDialog(Me)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ERC is read-only for products held (not new business) at the status "Current".
    ''' </summary>
    Private Sub StatusList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusList.SelectedIndexChanged
        If isloading Then Exit Sub
        ' The status change may switch the ERC between editable and read-only.
        MakeERCReadOnly()
    End Sub

    Private Sub NewBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewBusiness.CheckedChanged
        If isloading OrElse m_ProductRec Is Nothing Then Exit Sub
        ' MakeERCReadOnly runs before the row is updated, and the row is updated before
        ' Sesame_Establish_eNBS_SubmissionStatus reads it.
        MakeERCReadOnly()
        ' The eNBS submission is offered for new business only, read from the product row.
        crmDBA.DataAccess.updateBoolean(m_ProductRec, "NewBusiness", NewBusiness.Checked)
        Sesame_Establish_eNBS_SubmissionStatus()
    End Sub

    ''' <summary>
    ''' A case is reviewed when its initial rate ends; without an end date, the setting
    ''' ReviewDateAddMonths (set up as the months to add when no initial rate expiry date is
    ''' present) after completion, or after today before completion.
    ''' </summary>
    Private Sub RateEndDate_Changed(ByVal sender As Object) Handles RateEndDate.Changed
        If isloading Then Exit Sub
        ' When the rate end date is cleared, the review date is recalculated rather than left as
        ' it was.
        If RateEndDate.HasValue Then
            ReviewDate.DateValue = RateEndDate.DateValue
        Else
            Dim fromDate As Date = If(CompletDate.HasValue, CompletDate.DateValue, Today)
            ' Val reads the leading number of the setting. "24" or "18 months" give 24 and 18
            ' months, and a value with no leading number gives 0, leaving the review date on the
            ' completion date or today.
            ReviewDate.DateValue = fromDate.AddMonths(CInt(Val(GlobalApp.User.GetValue("ReviewDateAddMonths", "24"))))
        End If
    End Sub

    ''' <summary>
    ''' The increase rate applies to increasing cover only.
    ''' </summary>
    Private Sub BenefitBasis_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTermBB.SelectedIndexChanged, CboMPPIBenefitBasis.SelectedIndexChanged, CboIPBenefitBasis.SelectedIndexChanged
        ' Select Case True picks the branch whose list raised the event. Each "by" list is enabled
        ' only while its basis text is exactly "Increasing".
        Select Case True
            Case sender Is CmbTermBB
                CmbtermBy.Enabled = (CmbTermBB.Text = "Increasing")
            Case sender Is CboMPPIBenefitBasis
                CboMPPIby.Enabled = (CboMPPIBenefitBasis.Text = "Increasing")
            Case sender Is CboIPBenefitBasis
                CboIpBy.Enabled = (CboIPBenefitBasis.Text = "Increasing")
        End Select
    End Sub

    ''' <summary>
    ''' Follow-up actions entered for the case are dated as requested today, unless a date is set.
    ''' </summary>
    Private Sub txtAuditFollowup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuditFollowup.TextChanged
        If isloading Then Exit Sub
        ' Text made only of spaces does not count, and a date already set is never overwritten.
        If txtAuditFollowup.Text.Trim <> "" AndAlso Not dteComplianceActionReq.HasValue Then
            dteComplianceActionReq.DateValue = Today
        End If
    End Sub

    Private Sub ViewTaskListAdmin1_OnTaskChanged() Handles ViewTaskListAdmin1.OnTaskChanged
        ' A task change in the admin view refreshes the work list's admin part.
        WorkList.RefreshAdmin(False)
    End Sub

    Private Sub btnCreateRWL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateRWL.Click
        ' The save comes first so that the record created for this product reflects the screen;
        ' the document view then shows the result.
        SaveData()
        RWL.Processing.CreateRWLForProduct(m_ProductID)
        DocView.RefreshDocs()
    End Sub

    Private Sub btnEnForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnForm.Click
        ' The form data is exported from the saved product, so SaveData must come first.
        SaveData()
        Dim enForms As New crmLinks.EnForm(Application.StartupPath, GlobalApp.User, GlobalApp.ClientData, m_ProductID)
        enForms.Export(m_ProductID)
    End Sub

#Region "Case fees"

    Private Sub btnEditCaseFee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditCaseFee.Click
        ' The grid is rebound from the case accounts after the edit, so the change shows at once.
        OpenCaseFeeItem(False)
        CaseAccGrid.SetDataBinding(GlobalApp.ClientData.GetMortgageCaseAccounts(m_ProductID), "ClientProductAcc")
    End Sub

    ''' <summary>
    ''' Deletes the entry selected in the case accounts grid (column 0 holds its UID) once confirmed.
    ''' </summary>
    Private Sub btnDeleteCaseFee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteCaseFee.Click
        Dim uid As String
        Try
            ' With no current cell or an empty grid, reading column 0 throws, which is reported as
            ' no selection.
            uid = CStr(CaseAccGrid.Item(CaseAccGrid.CurrentCell.RowNumber, 0))
        Catch ex As Exception
            GlobalFunctions.MsgBox("Please select an item from the list", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End Try
        ' The row is found by client, product and the UID from the grid. If none matches, the
        ' click does nothing and asks nothing.
        Dim accRow As ClientProductAccRow = GlobalApp.ClientData.DB.ClientProductAcc.FindByClientRefProductIDUID(GlobalApp.ClientData.ClientRef, m_ProductID, uid)
        If accRow Is Nothing Then Exit Sub
        If GlobalFunctions.MsgBox("Delete this case fee?", MsgBoxStyle.YesNo, "The Key", False) <> MsgBoxResult.Yes Then Exit Sub
        ' Delete marks the row for removal, and rebinding the grid hides it. It leaves the table
        ' when the data is next saved or accepted.
        accRow.Delete()
        CaseAccGrid.SetDataBinding(GlobalApp.ClientData.GetMortgageCaseAccounts(m_ProductID), "ClientProductAcc")
    End Sub

    ''' <summary>
    ''' Enters the client's valuation fee for the valuation type and loan (the set-up fee bands)
    ''' into the case accounts, as a fee to be paid in.
    ''' </summary>
    Private Sub EnterValuation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnterValuation.Click
        ' The fee bands are looked up by valuation type and by the loan amount as a whole number.
        ' Only the first band returned is used.
        Dim bands As crmDBA.UserData.ValuationTypePropertiesRow() = GlobalApp.User.GetValuationTypePropertiesByValuationTypeAndPropertyValue(ValuationType.Text, LoanAmount.GetInteger)
        If bands.Length = 0 Then
            GlobalFunctions.MsgBox("No valuation fee is set up for " & ValuationType.Text & " and this loan amount", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Dim accRow As ClientProductAccRow = GlobalApp.ClientData.DB.ClientProductAcc.NewClientProductAccRow
        accRow.ClientRef = GlobalApp.ClientData.ClientRef
        accRow.ProductID = m_ProductID
        accRow.UID = crmDBA.DataAccess.uniqueKey
        ' A band whose FeeType is blank is booked as "Valuation Fee".
        accRow.TransType = If(dbnonull(bands(0)("FeeType")) <> "", dbnonull(bands(0)("FeeType")), "Valuation Fee")
        ' The client fee is entered as a credit with no debit, not yet received and dated today.
        ' For example, a band fee of 350 adds a row crediting 350 and debiting 0.
        accRow.CreditAmount = CDbl(bands(0).ClientFee)
        accRow.DebitAmount = 0
        accRow.Recieved = False
        accRow.TransactionDate = Today
        ' The new row gets a fresh UID, and the grid is rebound so it appears straight away.
        GlobalApp.ClientData.DB.ClientProductAcc.AddClientProductAccRow(accRow)
        CaseAccGrid.SetDataBinding(GlobalApp.ClientData.GetMortgageCaseAccounts(m_ProductID), "ClientProductAcc")
    End Sub

#End Region

#Region "Integrations"

    ''' <summary>
    ''' Each quote button on the insurance tab and its twin on the mortgage tab start the same
    ''' integration type in quote mode.
    ''' </summary>
    Private Sub ButtonHouseholdQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsuranceHouseHoldQuote.Click, ButtonMortgageBCQuote.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.BondCode, GalnoRix.Intergration.Mode.Quote)
    End Sub

    Private Sub ButtonMPPIQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsuranceMPPIQuote.Click, ButtonMortgageQuoteMPPI.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.MPPICode, GalnoRix.Intergration.Mode.Quote)
    End Sub

    Private Sub ButtonTermQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsuranceTermQuote.Click, ButtonMortgageProtection.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.TermCode, GalnoRix.Intergration.Mode.Quote)
    End Sub

    Private Sub ButtonInsuranceIncomeProtectionQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsuranceIncomeProtectionQuote.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.CINopolis, GalnoRix.Intergration.Mode.Quote)
    End Sub

    Private Sub ButtonConvayancing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonConvayancing.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.Converancer2_0, GalnoRix.Intergration.Mode.Quote)
    End Sub

    ''' <summary>
    ''' Apply and Review pass Application as the type, but ExecuteCaseIntegration replaces it with
    ''' the type of the integration recorded on the product when that one is configured.
    ''' </summary>
    Private Sub ButtonApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonApply.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.Application, GalnoRix.Intergration.Mode.Apply)
    End Sub

    Private Sub ButtonReview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReview.Click
        ExecuteCaseIntegration(GalnoRix.Intergration.eIntegrationType.Application, GalnoRix.Intergration.Mode.Review)
    End Sub

    ''' <summary>
    ''' Runs an integration from the case, saved first so the request holds what is on screen: a
    ''' quote of the type from the provider picked among those set up, or Apply/Review through
    ''' the integration that quoted the case (ApplicationData_Integration). A web link opens in
    ''' the browser; otherwise the request is built from the case and the client, the quotes and
    ''' documents it brings back are imported onto the client, and its error is shown.
    ''' </summary>
    Private Sub ExecuteCaseIntegration(ByVal type As GalnoRix.Intergration.eIntegrationType, ByVal mode As GalnoRix.Intergration.Mode)
        ' Saving first also makes ApplicationData_Integration, read below, the stored value.
        SaveData()

        Dim name As String
        If mode = GalnoRix.Intergration.Mode.Quote Then
            Dim picker As New IntegrationPicker(type)
            name = picker.GetProvider()
            ' The picker can return a type other than the one asked for, and its type is used from
            ' here on.
            type = picker.Type
        Else
            name = dbnonull(m_ProductRec("ApplicationData_Integration"))
            Dim quoted As GalnoRix.IntergrationSDK.IntegrationDetail = Nothing
            If GlobalFunctions.g_Integrations IsNot Nothing Then
                quoted = GlobalFunctions.g_Integrations.IntegrationDetails.Find(Function(d) d.IntegrationName = name)
            End If
            If quoted IsNot Nothing Then type = quoted.IntegrationType
        End If
        ' An empty name ends the call, as when no provider is picked or the product records no
        ' integration.
        If name = "" Then Exit Sub

        Dim integration As GalnoRix.IntergrationSDK.IntegrationDetail = crmLinks.Integrations.GetIntegration(name, type)
        If integration Is Nothing Then
            GlobalFunctions.MsgBox("Integration " & name & " is not configured in InsuranceConfig.xml", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        If integration.IntegrationMethod = GalnoRix.Intergration.eIntegrationMethod.Weblink Then
            crmLinks.Integrations.StartWebLink(name, type)
            Exit Sub
        End If

        Dim advisor As crmDBA.UserData.UsersRow = GlobalApp.User.db.Users.FindByUserRef(m_ProductRec.Advisor)
        ' When the product's advisor is not among the users, the current user stands in as
        ' advisor.
        If advisor Is Nothing Then advisor = GlobalApp.CurrentUser
        Dim caseIntegration As New crmLinks.Integrations(integration, m_ProductRec, GlobalApp.User, m_MortgageRec, m_InsuranceRec, GlobalApp.License.SiteRef, advisor, GlobalApp.GlobalVars)
        ' The request's property and the imported quotes' address: the case's property, for this
        ' run only.
        crmLinks.Integrations.PropertyDetails = If(m_MortgageRec IsNot Nothing, MortProperty, InsurePropertyDetails).GetPropertyDetails()
        Try
            Dim info As GalnoRix.Intergration.ClientInformation = caseIntegration.GetClientInfoFromProduct(GlobalApp.ClientData, Holder)
            info.mode = mode
            ' Exit Sub inside the Try still runs the Finally block, so the cursor and
            ' PropertyDetails are reset, but the document view is not refreshed.
            If Not GlobalApp.ValidateIntegration(GlobalApp.ClientData, info, type) Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            ' A failed run is logged only when the integration supplies an error text; a failure
            ' with an empty LastError passes silently.
            If Not caseIntegration.ExecuteFromProduct(GlobalApp.ClientData, info, integration) AndAlso caseIntegration.LastError <> "" Then
                GlobalFunctions.LogError(name & ": " & caseIntegration.LastError, False, True)
            End If
        Finally
            Cursor.Current = Cursors.Default
            crmLinks.Integrations.PropertyDetails = Nothing
        End Try
        ' The view is refreshed after a completed run, so any documents brought back appear on the
        ' case.
        DocView.RefreshDocs()
    End Sub

    ''' <summary>
    ''' Sources a mortgage for the client from the case as the fact find's sourcing button does: the
    ''' case is saved and the fact find snapshot taken before the sourcing program starts.
    ''' </summary>
    Private Sub BMortgageSourcing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BMortgageSourcing.Click
        ' When the setting requires a full fact find, sourcing is refused until the fact find is
        ' completed, and nothing is saved.
        If GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable = crmDBA.SystemInfo.UserSettings.eFFsourcingOption.FullFactFindComplete _
            AndAlso Not GlobalApp.ClientData.FactFindCompleted Then
            GlobalFunctions.MsgBox("Please complete the fact find before sourcing a mortgage", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        SaveData()
        GlobalFunctions.TakeFFsnapOnLaunchMortgageSourcing()

        Dim isQuoteOnly As Boolean
        ' Joint clients are sourced as a joint application, everyone else as the primary client
        ' alone.
        Dim applicantOption As crmLinks.SourcingApplicantOption = If(GlobalApp.ClientData.isJoint, crmLinks.SourcingApplicantOption.JointApplication, crmLinks.SourcingApplicantOption.PrimaryClientApplication)
        ' The sourcing route taken decides the MI event recorded. A scenario records MB with the
        ' broker site reference and a broker run records BrokerSourcing; any other result records
        ' none.
        Select Case crmLinks.MortgageSourcingIntegration.Execute(GlobalApp.ClientData, GlobalApp.Links, isQuoteOnly, applicantOption)
            Case crmLinks.SourcingIntegration.Scenario
                GlobalApp.AddMI(cMI.MiEventTypes.MB, crmLinks.MBLapplication.MTE.GetBrokerSiteRef())
            Case crmLinks.SourcingIntegration.Broker
                GlobalApp.AddMI(cMI.MiEventTypes.BrokerSourcing, "")
        End Select
        DocView.RefreshDocs()
    End Sub

    ''' <summary>
    ''' Applies through the insurer's quote engine with the quote (or part-complete application)
    ''' stored on the case, found when the case was opened (IsApplyAvailable).
    ''' </summary>
    Private Sub button_LandG_InsuanceApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_LandG_InsuanceApply.Click
        SaveData()
        ' Without the stored quote document, or if it cannot be loaded, the apply stops with a
        ' message after the save.
        Dim quote As DocumentsRow = GlobalApp.ClientData.GetDocRec(m_ProductID, "LG_QAT_QUOTE")
        If quote Is Nothing OrElse Not GlobalApp.ClientData.LoadDoc(quote, False) Then
            GlobalFunctions.MsgBox("The quote stored on this case could not be opened", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Dim lg As New crmLinks.LG2
        lg.Client = GlobalApp.ClientData
        lg.sysData = GlobalApp.User
        If m_MortgageRec IsNot Nothing Then
            ' CLng rounds halves to even, so 150000.5 becomes 150000 and 150001.5 becomes 150002.
            ' The term is capped at 255 so that CByte accepts it.
            lg.LoanAmountRequired = CLng(LoanAmount.GetDouble)
            lg.TermRequired = CByte(Math.Min(Term.GetInteger, Byte.MaxValue))
        End If
        ' Buildings/Contents applies in HIC mode and every other sub type in PC mode.
        Dim mode As crmLinks.LG2.Mode = If(SubType.Text = "Buildings/Contents", crmLinks.LG2.Mode.HIC, crmLinks.LG2.Mode.PC)
        Dim applySDF As DocumentsRow = GlobalApp.ClientData.GetDocRec(m_ProductID, "LG_QAT_APPLYSDF")
        Dim transmitted As Boolean
        ' The quote is passed as an XML path built from the temp folder and the document's DocRef,
        ' together with any stored part-complete application.
        lg.Apply(mode, m_ProductID, StatusList.Text, GlobalApp.DBsettings.TempFilePath & quote.DocRef & ".xml", "", applySDF, transmitted)
        DocView.RefreshDocs()
    End Sub

    ''' <summary>
    ''' Submits the case's eNBS data (Sesame): the mortgage or insurance submission form opens with
    ''' the case, read-only once submitted; saving it submits and marks the case (status code -1).
    ''' </summary>
    Private Sub btnSesame_eNBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSesame_eNBS.Click
        SaveData()
        ' Only mortgage and insurance have a submission form; any other type exits after the save.
        Dim frm As Form
        Select Case TypeList.Text
            Case "Mortgage"
                frm = New frmSesameMortgageDetails
            Case "Insurance"
                frm = New frmSesameInsuranceDetails
            Case Else
                Exit Sub
        End Select
        Using frm
            Dim detail As IDetailInterface(Of ClientProductsRow) = CType(frm, IDetailInterface(Of ClientProductsRow))
            ' A submitted case opens read-only and its result is ignored. Otherwise the form saves
            ' into the row only when closed with OK.
            If m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.Submitted Then
                CType(frm, Controller.ISubmiteNBS).ReadOnlyLoad(m_ProductRec)
                frm.ShowDialog(Me)
            Else
                detail.LoadData(m_ProductRec)
                If frm.ShowDialog(Me) = DialogResult.OK Then detail.SaveData(m_ProductRec)
            End If
        End Using
        ' The submission status is re-established after the dialog closes, whether it was saved,
        ' cancelled or opened read-only.
        Sesame_Establish_eNBS_SubmissionStatus()
    End Sub

#End Region

#End Region
End Class
