' Code behind a product detail form, plus a module of helpers it uses. The form part fills the
' insurance category list, reacts to control changes and checks the interest-only amount against
' the loan. DoFlagCheck decides whether a product needs a compliance check: it first records the
' high-risk flag through IsHighRisk, then tries a per-firm countdown, a high-risk rule and
' percentage sampling of earlier cases. Each rule that applies appends its reason to the form's
' compliance notes box. Other helpers pick a lender gateway document, report which insurance
' integrations are available and copy fact-find data into a mortgage details row, all through the
' shared GlobalApp.User settings and GlobalApp.ClientData.
Option Explicit On


Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid
Imports GalnoRix.Intergration
Imports System.ComponentModel
Imports GalnoRix.TheKey.Client.Interfaces
Imports crmDBA.DataAccess

Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the category combo from the lists for the given insurance sub type. The combo is
    ''' cleared first, so categories from an earlier sub type never remain. Only the five sub types
    ''' in the Select Case are mapped to a list group name.
    ''' </summary>
    Private Sub FillInsuranceProductCategories(ByRef CatComboBox As ComboBox, ByVal InsuranceSubType As String)
        Dim GroupName As String = String.Empty

        CatComboBox.Items.Clear()

        Select Case InsuranceSubType
            Case "Income Protection" : GroupName = "incomeprotectioncategory"
            Case "Critical Illness" : GroupName = "criticalillnesscategory"
            Case "Term Assurance" : GroupName = "termassurancecategory"
            Case "Combined Term / CIC" : GroupName = "combinedtermciccategory"
            Case "Whole of Life" : GroupName = "wholeoflifecategory"
        End Select

        With GlobalApp.User
            ' The group-name filter runs first, then only Active rows are kept, and the result is
            ' put in sequence order. Each row's ItemValue becomes one combo entry.
            For Each row As crmDBA.UserData.ListsRow In .GetListRowsInSequence(.GetListRowsByStatus(.GetListRowsByGroupName(GroupName), "Active"))
                CatComboBox.Items.Add((row.ItemValue))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Exposes _CorporateSpecificControl read-only, so callers can use the corporate control but
    ''' cannot replace it through this property.
    ''' </summary>
    Public ReadOnly Property CorporateSpecificControl() As CorporateProductDetail.ICorporateSpecificControl

        Get
            Return _CorporateSpecificControl
        End Get

    End Property

#Region " Dead Stuff "

    ''' <summary>
    ''' Sets ERC.ReadOnly only when the CD version is not CD_CUSTOM. ERC is editable when new
    ''' business is ticked or the status is anything but "Current". For example, with new business
    ''' unticked and status "Current", ReadOnly = Not (False Or False) = True. Locking rules are
    ''' then applied on top of that result.
    ''' </summary>
    Private Sub MakeERCReadOnly()
        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.CD_CUSTOM Then
            Me.ERC.ReadOnly = Not (NewBusiness.Checked Or StatusList.Text <> "Current")

            ' A read-only client forces ERC read-only only when product locking is off. With
            ' locking on, ERC becomes read-only only if this product is locked, and the returned
            ' owner is not used.
            If GlobalApp.ClientData.ClientReadOnly And Not Me.isProductLockingEnabled Then
                Me.ERC.ReadOnly = True
            ElseIf Me.isProductLockingEnabled Then
                Dim owner As String = String.Empty

                If GlobalApp.ClientData.isProductLocked(Me.m_ProductID, owner) = crmDBA.Client.LockedState.Locked Then
                    Me.ERC.ReadOnly = True
                End If
            End If
        End If
    End Sub

#End Region

#Region " Controls & Events "

    ''' <summary>
    ''' Keeps the whole row of the current cell selected as the user moves around. The row-count
    ''' guard stops selection from being attempted on an empty grid.
    ''' </summary>
    Private Sub CaseAccGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseAccGrid.CurrentCellChanged
        If CaseAccGrid.VisibleRowCount > 0 Then
            Me.CaseAccGrid.Select(CaseAccGrid.CurrentCell.RowNumber)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs only when the box is ticked on, and asks nothing if the product is already Submitted or
    ''' SubmittedExternally. Button2 makes "No" the default answer.
    ''' </summary>
    Private Sub CheckBoxSubmittedExternally_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSubmittedExternally.CheckedChanged
        If Not CheckBoxSubmittedExternally.Checked Then
            Exit Sub
        End If

        If m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.SubmittedExternally _
            Or m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.Submitted Then
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you want to mark this as submitted externally ?", "Submit Externally ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False) = DialogResult.Yes Then
            ' On Yes, the status is changed and both the checkbox and the eNBS button are
            ' disabled, so the change cannot be reversed from this form.
            m_ProductRec.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.SubmittedExternally
            CheckBoxSubmittedExternally.Enabled = False
            btnSesame_eNBS.Enabled = False
        Else
            ' Unticking here raises CheckedChanged again, but that second call leaves at the first
            ' check.
            CheckBoxSubmittedExternally.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Only acts when the sub type is whole of life, compared trimmed and case-insensitively. For
    ''' other sub types, the CI sum assured controls keep whatever visibility they had.
    ''' </summary>
    Private Sub CategoryComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryComboBox.SelectedIndexChanged
        If Me.SubType.Text.ToLower.Trim = "whole of life" Then
            Dim selectedCategory As String = CategoryComboBox.Text.ToLower.Trim

            ' Only the plain "whole of life" and "critical illness" categories hide the CI sum
            ' assured box and label. The combined category and any other text show them.
            Select Case selectedCategory
                Case "whole of life"
                    CiSumAssuredNumberBox.Visible = False
                    CiSumAssuredLabel.Visible = False
                Case "critical illness"
                    CiSumAssuredNumberBox.Visible = False
                    CiSumAssuredLabel.Visible = False
                Case "critical illness with whole of life"
                    CiSumAssuredNumberBox.Visible = True
                    CiSumAssuredLabel.Visible = True
                Case Else
                    CiSumAssuredNumberBox.Visible = True
                    CiSumAssuredLabel.Visible = True
            End Select
        End If
    End Sub

    Private Sub InterestOnlyAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InterestOnlyAmt.Validating
        ' Cancelling the Validating event keeps focus in the box until the amount passes the
        ' check.
        e.Cancel = Not InterrestOnlyAndOutstandingLoanCombinationIsValid()
    End Sub

    ''' <summary>
    ''' Checks only when a loan amount is set, some interest-only text is entered and the repayment
    ''' type is "Part and Part" (case-insensitive). Otherwise it returns True.
    ''' </summary>
    Private Function InterrestOnlyAndOutstandingLoanCombinationIsValid() As Boolean
        If LoanAmount.HasValue AndAlso InterestOnlyAmt.Text.Length > 0 AndAlso _
            String.Compare(RepaymentType.Text, "Part and Part", True) = 0 Then

            Dim interestOnlyAmount As Double
            ' If the text does not parse, TryParse leaves 0, so non-numeric input gets the
            ' "greater than 0" message.
            Double.TryParse(InterestOnlyAmt.Text, interestOnlyAmount)

            ' For example, with a loan of 100000, entering 100000 or 120000 is rejected here,
            ' while 60000 passes.
            If interestOnlyAmount >= LoanAmount.ValueAsDouble Then
                GlobalFunctions.MsgBox("The Interest Only Amount should not be equal to or exceed the loan amount", MsgBoxStyle.Exclamation, "The Key", False)
                Return False
            ElseIf interestOnlyAmount = 0.0 Then
                GlobalFunctions.MsgBox("The Interest Only Amount should be greater than 0", MsgBoxStyle.Exclamation, "The Key", False)
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub Provider_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Provider.ValueChanged
        Assert()
    End Sub

    ''' <summary>
    ''' Runs only when the TelbeRel setting is on. Old errors are cleared from ErrorProv first, then
    ''' the submitter validates a ProductInfo built from this form and its mortgage and product
    ''' rows. IsValid's return value is not used here.
    ''' </summary>
    Friend Sub Assert()
        If GlobalApp.User.UserSettings.isTelbeRel Then
            ErrorProv.Clear()
            Dim st As New CorporateProductDetail.TelbeRel.Submitter(New CorporateProductDetail.ProductInfo(Me, Me.m_MortgageRec, Me.m_ProductRec))
            st.IsValid()
        End If
    End Sub

    Private Delegate Sub MergeThreads(ByVal msg As String)

End Class


Friend Module ProductDetail_Func

#Region " Lender Gateway Functions "

    ''' <summary>
    ''' Returns the description of the chosen gateway document ("" if none matches) and passes its
    ''' DocRef back through docRef. docRef is written only when a match is found, so otherwise it
    ''' keeps the caller's value.
    ''' </summary>
    Public Function IsApplyAvailable(ByVal productID As String, ByRef docRef As String) As String
        Dim appDocDescription As String = String.Empty

        For Each d As crmDBA.ClientDataSet.DocumentsRow In GlobalApp.ClientData.GetDocsByProduct(productID, "", False, True).Tables(0).Rows

            ' An APPLYSDF document always wins over a quote. The first quote is kept, and a later
            ' APPLYSDF replaces any earlier match. For example, with rows QUOTE A, APPLYSDF B,
            ' QUOTE C, the result is APPLYSDF with docRef B, and C is skipped because a
            ' description is already set.
            Select Case d.Description
                Case "LG_QAT_QUOTE"
                    If appDocDescription = "" Then
                        docRef = d.DocRef
                        appDocDescription = d.Description
                    End If

                Case "LG_QAT_APPLYSDF"
                    docRef = d.DocRef
                    appDocDescription = d.Description
            End Select

        Next d

        Return appDocDescription
    End Function

#End Region

#Region " DoFlagCheck "

    ''' <summary>
    ''' Returns True when the case must be compliance checked and appends the reason to
    ''' pd.txtComplianceNotes. The rules are tried in order and the first one that applies returns.
    ''' </summary>
    Public Function DoFlagCheck(ByVal type As String, ByRef ProductRec As crmDBA.ClientDataSet.ClientProductsRow, ByVal pd As ProductDetail, ByVal OnApplication As Boolean) As Boolean

        Dim Firm As String = ProductRec.Advisor
        Dim FlagsSince As DateTime
        Dim ComplianceCheckStartDate As DateTime
        Dim sql As String
        Dim ds As DataSet

        ' The HighRisk flag is stored before any early return, so the check further down reads the
        ' updated value. IsHighRisk also appends its own notes.
        If IsHighRisk(pd) Then
            updateBoolean(ProductRec, "HighRisk", True)
        Else
            updateBoolean(ProductRec, "HighRisk", False)
        End If


        If Firm.Length > 0 Then

            ' A positive MortCheckNext forces checks on the firm's next cases. The count is
            ' reduced by one and written back to the users table before returning True. For
            ' example, 3 is stored as 2.
            If GlobalApp.User.GetUser(Firm).MortCheckNext > 0 Then
                Dim MortCheckNext As Long

                MortCheckNext = GlobalApp.User.GetUser(Firm).MortCheckNext
                MortCheckNext -= 1

                GlobalApp.ClientData.ExecSQL("update users set MortCheckNext=" & MortCheckNext & " where UserRef = " & dbS(Firm))

                pd.txtComplianceNotes.Text &= "All new cases must be checked"

                Return True
            End If
        End If

        If ProductRec.HighRisk And GlobalApp.User.GetValue("ComplianceCheckAllHighRisk", "") = "True" Then

            pd.txtComplianceNotes.Text &= "All High Risk cases must be checked"

            Return True
        End If

        ' Insurance is sampled only if ComplianceIncludeInsurance is "True", and Investment is
        ' never sampled. Both still pass through the countdown and high-risk rules above.
        If type = "Insurance" And Not GlobalApp.User.GetValue("ComplianceIncludeInsurance", "") = "True" Then Return False
        If type = "Investment" Then Return False

        ' The sampling window is the last three months. A valid ComplianceCheckStartDate can only
        ' move its start earlier, never later.
        FlagsSince = DateAndTime.Now.AddMonths(-3)
        If IsDate(GlobalApp.User.GetValue("ComplianceCheckStartDate", "")) Then

            ComplianceCheckStartDate = CType(GlobalApp.User.GetValue("ComplianceCheckStartDate", ""), Date)
            If FlagsSince > ComplianceCheckStartDate Then FlagsSince = ComplianceCheckStartDate

        End If

        If GlobalApp.User.GetUser(Firm).MortCheckPercent > 0 Then
            ' Both queries count the firm's new-business products dated after FlagsSince, using
            ' the column from GetComplianceCheckField. OnApplication requires an application date;
            ' otherwise a NewBusinessComplete value is required.
            If OnApplication Then
                sql = "SELECT ClientProducts.Compliance_Flagged FROM ClientProducts WHERE Advisor = " & dbS(Firm) & " AND (((ClientProducts." & GetComplianceCheckField() & ")>" & dbDf(FlagsSince, False) & ") AND ((ClientProducts.NewBusiness)<>0) AND ((ClientProducts.Application_Date) Is Not Null))"
            Else
                sql = "SELECT ClientProducts.Compliance_Flagged FROM ClientProducts WHERE Advisor = " & dbS(Firm) & " AND (((ClientProducts." & GetComplianceCheckField() & ")>" & dbDf(FlagsSince, False) & ") AND ((ClientProducts.NewBusiness)<>0) AND ((ClientProducts.NewBusinessComplete) Is Not Null))"
            End If

            ds = GlobalApp.ClientData.GetSQLData(sql, "")

            If ds Is Nothing Then Return False
            Dim ProductCount As Long = CType(ds.Tables(0).Rows.Count, Long)
            Dim FlaggedProductCount As Long = CType(ds.Tables(0).Select("Compliance_Flagged <> 0").Length, Long)
            ' With no earlier cases in the window, there is nothing to sample against, so the case
            ' is flagged.
            If ProductCount = 0 Then
                pd.txtComplianceNotes.Text &= "Random " & GlobalApp.User.GetUser(Firm).MortCheckPercent.ToString & "% of cases must be checked"
                Return True
            End If
            If FlaggedProductCount > 0 Then
                ' This turns the flagged count into a whole percentage. For example, 3 flagged out
                ' of 20 gives 100 / 20 * 3 = 15, which is flagged when MortCheckPercent is 20.
                ' With 5 flagged, the result is 25, which exceeds 20 and returns False. A zero
                ' count stays 0 and is always flagged.
                FlaggedProductCount = CType(100 / ProductCount * FlaggedProductCount, Long)
            End If
            If FlaggedProductCount <= GlobalApp.User.GetUser(Firm).MortCheckPercent Then
                pd.txtComplianceNotes.Text &= "Random " & GlobalApp.User.GetUser(Firm).MortCheckPercent.ToString & "% of cases must be checked"
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Collects one note line for each enabled rule that the form's current values meet. Only
    ''' Mortgage and Insurance types are examined. If any note was collected, it is appended to the
    ''' compliance notes and True is returned.
    ''' </summary>
    Private Function IsHighRisk(ByVal pd As ProductDetail) As Boolean
        Dim Notes As String = String.Empty
        Dim AppAge As Integer
        Dim Jt1Age As Integer

        Select Case pd.TypeList.Text
            Case "Mortgage"
                ' Val returns 0 for blank or non-numeric text, on either side of the comparison.
                If GlobalApp.User.GetValue("ComplianceMort1", "") = "True" And Val(pd.LTV.Text) > Val(GlobalApp.User.GetValue("ComplianceMort1LTV", "")) Then
                    Notes &= "LTV over " & GlobalApp.User.GetValue("ComplianceMort1LTV", "") & "%" & ControlChars.CrLf
                End If

                If Not GlobalApp.ClientData.db.Client(0).IsDOB_1Null Then
                    ' The age at the end of the term is the DateDiff year count plus the term. For
                    ' example, 40 plus a 30-year term gives 70, which is over 65 and adds a note.
                    ' DateDiff in years counts calendar-year boundaries, not birthdays.
                    AppAge = CInt((DateDiff(DateInterval.Year, GlobalApp.ClientData.db.Client(0).DOB_1, Now)) + Val(pd.Term.Text))
                    If GlobalApp.User.GetValue("ComplianceMort2", "") = "True" And AppAge > 65 Then
                        Notes &= "Term extends beyond normal retirement age (App 1)" & ControlChars.CrLf
                    End If
                End If

                ' The second applicant's age is checked only for joint clients with a second date
                ' of birth recorded.
                If GlobalApp.ClientData.isJoint And Not GlobalApp.ClientData.db.Client(0).IsDOB_2Null Then
                    Jt1Age = CInt((DateDiff(DateInterval.Year, GlobalApp.ClientData.db.Client(0).DOB_2, Now)) + Val(pd.Term.Text))
                    If GlobalApp.User.GetValue("ComplianceMort2", "") = "True" And Jt1Age > 65 Then
                        Notes &= "Term extends beyond normal retirement age (App 2)" & ControlChars.CrLf
                    End If
                End If

                ' The note is added when the holders list has more than two entries and any index
                ' other than 2 is selected, including no selection (-1).
                If GlobalApp.User.GetValue("ComplianceMort3", "") = "True" And pd.Holders.Items.Count > 2 AndAlso pd.Holders.SelectedIndex <> 2 Then
                    Notes &= "Single applicant case for married couples" & ControlChars.CrLf
                End If

                If GlobalApp.User.GetValue("ComplianceMort4", "") = "True" And pd.SelfCert.Checked Then
                    Notes &= "Self Cert" & ControlChars.CrLf
                End If

                If GlobalApp.User.GetValue("ComplianceMort5", "") = "True" And pd.SubType.Text = "Lifetime" Then
                    Notes &= "Equity release " & ControlChars.CrLf
                End If

                If GlobalApp.User.GetValue("ComplianceMort6", "") = "True" And pd.BTL.Checked Then
                    Notes &= "Buy To Let" & ControlChars.CrLf
                End If

                If GlobalApp.User.GetValue("ComplianceMort8", "") = "True" And pd.chkAdverse.Checked Then
                    Notes &= "Adverse Credit" & ControlChars.CrLf
                End If

                If GlobalApp.User.GetValue("ComplianceMort9", "") = "True" Then
                    ' The sum of the mortgage, term and client fee figures from the current sales
                    ' info is compared with the configured case value.
                    If GlobalApp.ClientData.CurrentSalesInfoRow.Mortgage + GlobalApp.ClientData.CurrentSalesInfoRow.Term + GlobalApp.ClientData.CurrentSalesInfoRow.ClientFee > Val(GlobalApp.User.GetValue("ComplianceMort9CaseValue", "")) Then
                        Notes &= "High commission case" & ControlChars.CrLf
                    End If
                End If

                If GlobalApp.User.GetValue("ComplianceMort10", "") = "True" Then
                    If pd.txtOffPanel.Text = "Yes" Then
                        Notes &= "Off Panel Lender selected" & ControlChars.CrLf
                    End If
                End If

                If GlobalApp.User.GetValue("ComplianceMort11", "") = "True" Then
                    If GlobalApp.ClientData.MortgageFactFindRow.Loan_Purpose = "Right To Buy" Then
                        Notes &= "Right To Buy" & ControlChars.CrLf
                    End If
                End If

            Case "Insurance"
                If GlobalApp.User.GetValue("ComplianceInsure1", "") = "True" Then
                    ' Any replaced-policy ID other than "None" counts as replacing an existing
                    ' policy.
                    If pd.InsReplacesPolicy.ProductID <> "None" Then
                        Notes &= "Pre-existing policies are being replaced" & ControlChars.CrLf
                    End If
                End If
        End Select

        If Notes <> "" Then
            pd.txtComplianceNotes.Text &= Notes
            Return True
        End If

        Return False
    End Function

#End Region

#Region " GetComplianceCheckField "

    ''' <summary>
    ''' The ClientProducts date column that places earlier cases in the sampling window, following
    ''' the ComplianceCheckWhen setting ("Application", "Completion" or empty).
    ''' </summary>
    Private Function GetComplianceCheckField() As String
        ' Any other value of the setting, including none, falls back to Created_Date.
        Select Case GlobalApp.User.GetValue("ComplianceCheckWhen", "")
            Case "Application"
                Return "Application_Date"
            Case "Completion"
                Return "NewBusinessComplete"
            Case Else
                Return "Created_Date"
        End Select
    End Function

#End Region

#Region " isBCavailable "

    ''' <summary>
    ''' The settings flag short-circuits the check; otherwise availability depends on an income
    ''' protection integration being registered.
    ''' </summary>
    Public Function isBCavailable() As Boolean

        If GlobalApp.User.GetValue("InsuranceLgHICAvailable", "") = "True" Then
            Return True
        End If

        Return IntegrationPicker.HasIntegrations(eIntegrationType.IncomeProtection)

    End Function

#End Region

#Region " isASUavailable "

    Public Function isASUavailable() As Boolean
        Return IntegrationPicker.HasIntegrations(eIntegrationType.Critical)
    End Function

#End Region

#Region " isTERMavailable "

    ''' <summary>
    ''' Either settings flag makes term available before the life integration check is made.
    ''' </summary>
    Public Function isTERMavailable() As Boolean

        If GlobalApp.User.GetValue("InsuranceLgAvailable", "") = "True" Then
            Return True
        End If

        If GlobalApp.User.GetValue("InsuranceExWebAvailable", "") = "True" Then
            Return True
        End If

        Return IntegrationPicker.HasIntegrations(eIntegrationType.Life)

    End Function

#End Region

#Region " GetFFmortgage "

    ''' <summary>
    ''' After a Yes answer, copies fact-find mortgage and property values into mortProduct. Numeric
    ''' fields are copied only when not null, while address and property-type strings are copied as
    ''' they are.
    ''' </summary>
    Public Sub GetFFmortgage(ByRef mortProduct As crmDBA.ClientDataSet.MortgageDetailsRow)

        If GlobalFunctions.MsgBox("Do you wish to insert mortgage requirements from the fact find", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            Dim ffMortgageRow As crmDBA.ClientDataSet.ffMortgageRow = GlobalApp.ClientData.MortgageFactFindRow
            Dim ffPropertyRow As crmDBA.ClientDataSet.ffPropertyRow = GlobalApp.ClientData.PropertyFactFindRow
            Try
                If Not ffMortgageRow.IsLoan_AmountNull Then updateString(mortProduct, "Loan_Amount", ffMortgageRow.Loan_Amount.ToString)
                If Not ffMortgageRow.IsPurchase_PriceNull Then updateString(mortProduct, "Valuation", ffMortgageRow.Purchase_Price.ToString)
                If Not ffMortgageRow.IsTermNull Then updateString(mortProduct, "Term", ffMortgageRow.Term.ToString)
                ' BTL and SelfCert are only ever set to True here, never cleared. SelfCert is set
                ' when either applicant cannot prove income.
                If ffMortgageRow.Loan_Purpose.Contains("Buy To Let") Then
                    updateBoolean(mortProduct, "BTL", True)
                End If
                If ffMortgageRow.Prove_Income_1 = "No" Or ffMortgageRow.Prove_Income_2 = "No" Then
                    updateBoolean(mortProduct, "SelfCert", True)
                End If
                ' Repayment_Method is always overwritten. It is "Interest only" only when the
                ' interest-only attitude is recorded and greater than the repayment attitude; in
                ' every other case it is "Repayment".
                If Not ffMortgageRow.IsAttitude_InterestOnlyNull AndAlso ffMortgageRow.Attitude_InterestOnly > ffMortgageRow.Attitude_Repayment Then
                    mortProduct.Repayment_Method = "Interest only"
                Else
                    mortProduct.Repayment_Method = "Repayment"
                End If
                updateString(mortProduct, "Address_Line1", ffPropertyRow.Address_Line1)
                updateString(mortProduct, "Address_Line2", ffPropertyRow.Address_Line2)
                updateString(mortProduct, "Address_Line3", ffPropertyRow.Address_Line3)
                updateString(mortProduct, "Address_Line4", ffPropertyRow.Address_Line4)
                updateString(mortProduct, "Address_PostCode", ffPropertyRow.Address_PostCode)
                If Not ffPropertyRow.IsYearHouseBuiltNull Then updateString(mortProduct, "YearHouseBuilt", ffPropertyRow.YearHouseBuilt.ToString)
                If Not ffPropertyRow.IsNumberOfBedroomsNull Then updateString(mortProduct, "NumberOfBedrooms", ffPropertyRow.NumberOfBedrooms.ToString)
                updateString(mortProduct, "Property_Type", ffPropertyRow.Property_Type)

            Catch ex As Exception
                AddMIerror(ex.ToString, "")
            End Try
        End If

    End Sub

#End Region

End Module
