' Shows and edits a client's mortgage preferences and attitude-to-risk answers as a WinForms user
' control inside a fact find. LoadData copies values from the client's mortgage fact-find row and
' its sales-related values into option, text and numeric boxes, binds some text boxes straight to
' row columns, and removes or relabels tab pages according to the user's CD version setting.
' SaveData writes the controls back to the same row and keys, with the same per-version split. The
' loan amount also arrives through BindField, which shows or hides the attitude tab and
' recalculates the repayment and interest-only amounts through ShowRepaymentValues. LoadData must
' run first: it runs only once per instance, and SaveData, isComplete and the button logic all
' read the row and client it stores.
Imports crm.Shared
Imports crm.FactFindNew
Imports crm.FactFindNew.Lanvalor
Imports crmDBA.DataAccess
Imports crm.Common
Imports crm.Common.DataAccess
Imports crm.GlobalVariables
Imports crmDBA

Public Class MortPrefs : Inherits UserControl : Implements IFieldBinding
    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.FieldChange
    ''' <summary>
    ''' Guard checked at the start of BindField; while it is True, an incoming call does no tab or
    ''' value work.
    ''' </summary>
    Private mBindingInProgress As Boolean
    ''' <summary>
    ''' The two prompt parts are joined before one String.Format call in the Leave handlers, with
    ''' {0} as the loan amount in N0 format and {1} as the field name. For a loan of 150000 the
    ''' first line reads "...less than 150,000", with culture-dependent separators.
    ''' </summary>
    Private sRiskPromptMessage As String = "Please enter a value greater than 0 and less than {0}" & vbCrLf & vbCrLf
    Private sRiskPromptMessage1 As String = "Do you want the system to calculate the {1} field automatically?"

    ''' <summary>
    ''' True when the latest BindField loan amount differs from the stored one; ShowRepaymentValues
    ''' then clears the part-risk split instead of restoring the remembered interest-only part.
    ''' </summary>
    Dim mbLoanAmountChanged As Boolean = False
    Private _ClientData As Client
    ''' <summary>
    ''' The client's mortgage fact-find row, which is the target of every SetValue, SaveValue and
    ''' direct DataBinding here; it stays Nothing until LoadData runs, which is why SaveData exits
    ''' early.
    ''' </summary>
    Dim m_ffmortgage As ClientDataSet.ffMortgageRow
    ''' <summary>
    ''' Blocks a second LoadData; running it again would add the same DataBindings a second time,
    ''' and WinForms rejects a duplicate binding to the same property.
    ''' </summary>
    Dim m_loaded As Boolean
    ''' <summary>
    ''' Time the interest-only questionnaire document was produced; the default DateTime value
    ''' (Nothing) means there is none.
    ''' </summary>
    Dim _dtIOMortQuest As DateTime
    ''' <summary>
    ''' Records whether a questionnaire date already existed at load; SaveData writes the date only
    ''' when it did not.
    ''' </summary>
    Dim _blnHasIOMortQuestOnLoad As Boolean
    Public Event FactFindControlValidating()
    ''' <summary>
    ''' Loan amount taken from the row in LoadData or from BindField; it is the base for every
    ''' repayment and interest-only split and the upper limit in the part-risk prompts.
    ''' </summary>
    Private _LoanAmount As Double
    ''' <summary>
    ''' Interest-only amount remembered between ShowRepaymentValues calls so an unchanged loan can
    ''' restore the part split.
    ''' </summary>
    Private _IOPart As Double
    Private mReadOnly As Boolean = False

    ''' <summary>
    ''' Acts only on the LoanAmount binding and ignores every other one. A numeric value above zero
    ''' becomes the new loan amount, brings back the attitude tab when the full explanation answer
    ''' is "Yes", and refreshes the repayment values. Any other value removes the tab. The tab
    ''' labels are renumbered in both cases.
    ''' </summary>
    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        If Not mBindingInProgress Then
            mBindingInProgress = True
            Select Case pobjFieldBinding
                Case FieldBinding.LoanAmount
                    ' Example: "120000" is numeric and above 0, so it is accepted; "abc" or "0"
                    ' takes the ElseIf branch and removes the attitude tab if it is present.
                    If IsNumeric(pobjValue) And Val(pobjValue) > 0 Then
                        ' The comparison comes before the overwrite so the changed flag reflects
                        ' the old value. With 100000 stored and 120000 arriving, the flag becomes
                        ' True and the part-risk boxes are cleared.
                        If CDbl(pobjValue) <> _LoanAmount Then
                            mbLoanAmountChanged = True
                        Else
                            mbLoanAmountChanged = False
                        End If
                        _LoanAmount = CDbl(pobjValue)

                        ' The IndexOf check stops the page being added twice; Add puts it last, so
                        ' SetTabLabels below must renumber.
                        If TabControl1.TabPages.IndexOf(TabLanvalorAttitude) = -1 AndAlso MortgagePreferencesRateTypes.optFullExplanation.GetValueString = "Yes" Then
                            TabControl1.TabPages.Add(TabLanvalorAttitude)
                        End If
                        ShowRepaymentValues()
                    ElseIf TabControl1.TabPages.IndexOf(TabLanvalorAttitude) > -1 Then
                        TabControl1.TabPages.Remove(TabLanvalorAttitude)
                    End If
                    SetTabLabels()
            End Select
        End If
        mBindingInProgress = False
    End Sub

    ''' <summary>
    ''' Numbers the pages in their current order as "n of count"; with three pages they read "1 of
    ''' 3", "2 of 3" and "3 of 3". It must be called after every Add or Remove, because the labels
    ''' do not follow the collection by themselves.
    ''' </summary>
    Private Sub SetTabLabels()
        Dim i As Integer = 1
        Dim lTabPage As TabPage
        For Each lTabPage In TabControl1.TabPages
            lTabPage.Text = i & " of " & TabControl1.TabPages.Count
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Read in LoadData and InitializeMandatoryStatus, so it must be set before LoadData for its
    ''' effects to apply. TransferOfEquity forces the full explanation answer to Yes, and
    ''' Cancellation makes the pay-off and move questions optional.
    ''' </summary>
    Public Property LanvalorFactFindType() As FactFindType

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _blnHasIOMortQuestOnLoad = False
    End Sub
    ''' <summary>
    ''' Each set passes the flag and this control to ScreenUtils.SetReadOnly, so the state is pushed
    ''' to the child controls at once rather than checked later.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property
    ''' <summary>
    ''' Steps run in a fixed order: pages are pruned by version, fields are filled from the row and
    ''' sales values, version-specific parts are applied, mandatory status is set, and finally the
    ''' attitude tab is dropped when no loan amount is known.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)
        If m_loaded Then
            'Don't reload cos of the Junk tab.
            Exit Sub
        End If
        _ClientData = ClientData
        m_ffmortgage = _ClientData.MortgageFactFindRow
        ' Only Ralbemex2003 keeps TabPage3. Every other setting removes it.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Ralbemex2003 Then
            ' The page labels are hard-coded here because SetTabLabels is not called on this path.
            TabPage1.Text = "1 of 3"
            TabPage2.Text = "2 of 3"
            AttidudeToRisk.Visible = False
            lblExplanatory3.Location = New Point(8, 457)

        Else
            'Hide tab page 3

            TabControl1.TabPages.Remove(TabPage3)
        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then
            TabPage1.Text = "1 of 3"
            TabPage2.Text = "2 of 3"
            ' The button and its caption are shown only outside client mode; the comparison yields
            ' the Boolean directly.
            btnRepayMortgage.Visible = _ClientData.ClientMode = False
            lblRepayingYourMortgageText.Visible = _ClientData.ClientMode = False
        Else
            ' The attitude tab exists only for Alranix_Ltd. It is removed again below if no loan
            ' amount is known.
            TabControl1.TabPages.Remove(TabLanvalorAttitude)
        End If

        ' When the column is null the loan amount stays 0, which removes the attitude tab at the
        ' end of LoadData.
        If Not m_ffmortgage.IsLoan_AmountNull Then
            _LoanAmount = m_ffmortgage.Loan_Amount
        End If

        ' The option buttons of the nested rate-types control get values through SetValue and are
        ' written back in SaveData, while their text boxes are bound straight to row columns, so
        ' typed text reaches the row without SaveData.
        With MortgagePreferencesRateTypes

            'Mortgage Preferences
            .optPrefs1.SetValue(m_ffmortgage.Pref_UpperLimitOnCosts)
            .optPrefs2.SetValue(m_ffmortgage.Pref_FixCosts)
            .optPrefs3.SetValue(m_ffmortgage.Pref_Cashback)
            .txtPrefs1.DataBindings.Add("Text", m_ffmortgage, "Pref_UpperLimitOnCostsText")
            .txtPrefs2.DataBindings.Add("Text", m_ffmortgage, "Pref_FixCostsText")
            .txtPrefs3.DataBindings.Add("Text", m_ffmortgage, "Pref_CashbackText")

            .optPrefs4.SetValue(m_ffmortgage.Pref_No_ERC)
            .optPrefs5.SetValue(m_ffmortgage.Pref_No_ERC_TieIn)
            .optPrefs6.SetValue(m_ffmortgage.Pref_No_HLC)
            .optPrefs7.SetValue(m_ffmortgage.Pref_Speed)
            .optPrefs8.SetValue(m_ffmortgage.Pref_AddFees)
            .optPrefs9.SetValue(m_ffmortgage.Pref_VaryPayment)
            .optPrefs10.SetValue(m_ffmortgage.Pref_LinkSavings)
            .optPrefs11.SetValue(m_ffmortgage.Pref_No_ERC_OnOverPay)
            .txtPrefs4.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERCText")
            .txtPrefs5.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERC_TieInText")
            .txtPrefs6.DataBindings.Add("Text", m_ffmortgage, "Pref_No_HLCText")
            .txtPrefs7.DataBindings.Add("Text", m_ffmortgage, "Pref_SpeedText")
            .txtPrefs8.DataBindings.Add("Text", m_ffmortgage, "Pref_AddFeeText")
            .txtPrefs9.DataBindings.Add("Text", m_ffmortgage, "Pref_VaryPaymentText")
            .txtPrefs10.DataBindings.Add("Text", m_ffmortgage, "Pref_LinkSavingsText")
            .txtPrefs11.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERC_OnOverPayText")

            'Saved as string
            .InitailBenefitPeriod = ClientData.GetSalesRelatedValue("Pref_InitailBenefitPeriod")
            .ERCoptions = ClientData.GetSalesRelatedValue("Pref_ERCoptions")
            .optFullExplanation.SetValue(ClientData.GetSalesRelatedValue("Pref_FullExplanation"))
            ' InitialiseControl on the nested control runs only when no full explanation answer
            ' has been stored.
            If .optFullExplanation.GetValueString = "" Then
                .InitialiseControl()
            End If

        End With


        With Me
            .optExpenditureChange.SetValue(m_ffmortgage.Pref_ExpendChange)
            .optIncomeChange.SetValue(m_ffmortgage.Pref_IncomeChange)
            .optInvestment.SetValue(m_ffmortgage.Attitude_NoRepaymentMethod)
            .optMove.SetValue(m_ffmortgage.Pref_MoveHome)
            .optPayOffMortgage.SetValue(m_ffmortgage.Pref_PayOff)
            .optRateMove.SetValue(m_ffmortgage.Pref_ConcernedAboutRatesMovements)

            ' The income and expenditure texts are copied rather than bound, because SaveData
            ' stores each one only while its option is True and otherwise nulls the column.
            If Not m_ffmortgage.IsPref_ExpendChangeTextNull Then
                .txtExpenditureChange.Text = m_ffmortgage.Pref_ExpendChangeText
            End If

            If Not m_ffmortgage.IsPref_IncomeChangeTextNull Then
                .txtIncomeChange.Text = m_ffmortgage.Pref_IncomeChangeText
            End If

            ' These three are bound directly, so their text reaches the row whatever the matching
            ' option says.
            .txtMove.DataBindings.Add("Text", m_ffmortgage, "Pref_MoveHomeText")
            .txtPayOffMortgage.DataBindings.Add("Text", m_ffmortgage, "Pref_PayOffText")
            .txtRateMove.DataBindings.Add("Text", m_ffmortgage, "Pref_ConcernedAboutRatesMovementsText")


            ' numIO and numRepay are percentages that add up to 100. When both columns are stored,
            ' the repayment block runs second and wins: stored 30 and 60 give numRepay 60 and
            ' numIO 40.
            If Not m_ffmortgage.IsAttitude_InterestOnlyNull Then
                .numIO.Text = m_ffmortgage.Attitude_InterestOnly
                .numRepay.Text = 100 - Val(.numIO.Text)
            End If

            If Not m_ffmortgage.IsAttitude_RepaymentNull Then
                .numRepay.Text = m_ffmortgage.Attitude_Repayment
                .numIO.Text = 100 - Val(.numRepay.Text)
            End If

            ' Runs after numIO and optInvestment are filled, because DisplayButton reads both.
            btnIOmortQuest.Visible = DisplayButton()

            If Not m_ffmortgage.IsInterestOnly_AmountNull Then

                ' Preloads the remembered interest-only part so ShowRepaymentValues can restore
                ' the split while the loan amount is unchanged.
                _IOPart = m_ffmortgage.InterestOnly_Amount

            End If

            ' An unknown or empty value leaves all three buttons unchecked. RiskType then returns
            ' empty, which isComplete treats as missing while the attitude tab is shown. Setting
            ' Checked raises the shared CheckedChanged handler, so ShowRepaymentValues already
            ' runs here using the loan amount and part read above.
            Select Case ClientData.GetSalesRelatedValue("Pref_RiskType")
                Case "RiskGuaranteed"
                    .rbRiskGuaranteed.Checked = True
                Case "RiskPart"
                    .rbRiskPart.Checked = True
                Case "RiskAll"
                    .rbRiskAll.Checked = True
                Case Else
                    'no value specified
            End Select

        End With

        ' Set before the remaining version-specific sections, so any nested call to LoadData from
        ' them would return at once.
        m_loaded = True

        ' ValraVan_Ltd keeps the minimum-payment answer in sales values. Everyone else uses the
        ' Pref_Discount columns, and SaveData follows the same split.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.ValraVan_Ltd Then

            MortgagePreferencesRateTypes.txtMinPayment.Text = _ClientData.GetSalesRelatedValue("Imp_Minimising")
            MortgagePreferencesRateTypes.optMinPayment.SetValue(_ClientData.GetSalesRelatedValue("Imp_Minimising_YesNo"))
            lblExplanatory.Visible = True
            lblExplanatory2.Visible = True
            lblExplanatory3.Visible = True
        Else
            ' On this path the minimum payment question is relabelled and reused for the discount
            ' columns.
            MortgagePreferencesRateTypes.lblMinPayment.Text = "A discount on your mortgage repayments in the early years"
            MortgagePreferencesRateTypes.txtMinPayment.DataBindings.Add("Text", m_ffmortgage, "Pref_DiscountText")
            MortgagePreferencesRateTypes.optMinPayment.SetValue(m_ffmortgage.Pref_Discount)

        End If


        'Attitude fields have to be displayed.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Ralbemex2003 Then
            ' TryParse leaves False for a missing or unreadable value. The two boxes'
            ' CheckedChanged handlers force each other to the opposite state, so the second
            ' assignment decides the pair: stored "True" and "True" end with the no-review box
            ' checked and the other unchecked.
            Dim blnUseCobaltAdvisor, blnNoCobaltReview As Boolean
            Boolean.TryParse(_ClientData.GetSalesRelatedValue("UseCobaltAdvisor"), blnUseCobaltAdvisor)
            chkUseCobaltAdvisor.Checked = blnUseCobaltAdvisor
            Boolean.TryParse(_ClientData.GetSalesRelatedValue("NoCobaltReview"), blnNoCobaltReview)
            chkNoCobaltReview.Checked = blnNoCobaltReview
            ' A value that matches no case leaves all four buttons unchecked; the strings must
            ' match those SaveData writes, spelling included.
            Select Case _ClientData.GetSalesRelatedValue("App1Attitude")
                Case "Cautious"
                    App1Cautious.Checked = True
                Case "Balanced"
                    App1Balanced.Checked = True
                Case "Adventurious"
                    App1Adventurious.Checked = True
                Case "AdventuriousInterestOnly"
                    App1AdventuriousInterestOnly.Checked = True
            End Select

            Select Case _ClientData.GetSalesRelatedValue("App2Attitude")
                Case "Cautious"
                    App2Cautious.Checked = True
                Case "Balanced"
                    App2Balanced.Checked = True
                Case "Adventurious"
                    App2Adventurious.Checked = True
                Case "AdventuriousInterestOnly"
                    App2AdventuriousInterestOnly.Checked = True
            End Select


        End If

        _dtIOMortQuest = _ClientData.GetSalesRelatedDate("IOMortQuest_DateTime")
        ' Nothing for a DateTime is its default value, so a stored date marks the questionnaire as
        ' already recorded at load.
        _blnHasIOMortQuestOnLoad = Not _dtIOMortQuest.Equals(Nothing)

        ' The future rate move answer is cleared here as well as hidden, so the next SaveData
        ' writes the empty answer for it.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then
            With MortgagePreferencesRateTypes
                .Panel3.Visible = False
                .Panel3.Enabled = False
            End With

            AttidudeToRisk.Visible = False
            LabelFutureRateMove.Visible = False
            optRateMove.SetValue("")
            optRateMove.Visible = False
            optRateMove.Enabled = False
            MortgagePreferencesRateTypes.PanelAlranixFullOptions.Visible = True

            ' For a transfer of equity the full explanation answer is fixed at Yes and locked.
            If (LanvalorFactFindType = FactFindType.TransferOfEquity) Then
                MortgagePreferencesRateTypes.optFullExplanation.SetValue(True)
                MortgagePreferencesRateTypes.optFullExplanation.Enabled = False
            End If
        End If

        ' Called after all values are in place so the mandatory extender starts from the loaded
        ' state.
        InitializeMandatoryStatus()

        'Make sure that the tab is removed if it is needed 
        If _LoanAmount = 0 And TabControl1.TabPages.IndexOf(TabLanvalorAttitude) > -1 Then
            TabControl1.TabPages.Remove(TabLanvalorAttitude)
            SetTabLabels()
        End If

    End Sub

    ''' <summary>
    ''' Writes the option, percentage and amount controls back into the row and the sales-related
    ''' values; bound text boxes have already updated the row. It does nothing before LoadData, and
    ''' each version branch mirrors the one that loaded the same fields.
    ''' </summary>
    Public Sub SaveData()
        Dim ConcatAppAttitude, ConcatApp2Attitude As String

        If m_ffmortgage Is Nothing Then Exit Sub

        With MortgagePreferencesRateTypes

            .optPrefs1.SaveValue(m_ffmortgage, "Pref_UpperLimitOnCosts")
            .optPrefs2.SaveValue(m_ffmortgage, "Pref_FixCosts")
            .optPrefs3.SaveValue(m_ffmortgage, "Pref_Cashback")

            .optPrefs4.SaveValue(m_ffmortgage, "Pref_No_ERC")
            .optPrefs5.SaveValue(m_ffmortgage, "Pref_No_ERC_TieIn")
            .optPrefs6.SaveValue(m_ffmortgage, "Pref_No_HLC")
            .optPrefs7.SaveValue(m_ffmortgage, "Pref_Speed")
            .optPrefs8.SaveValue(m_ffmortgage, "Pref_AddFees")
            .optPrefs9.SaveValue(m_ffmortgage, "Pref_VaryPayment")
            .optPrefs10.SaveValue(m_ffmortgage, "Pref_LinkSavings")
            .optPrefs11.SaveValue(m_ffmortgage, "Pref_No_ERC_OnOverPay")

            'Saved as string
            _ClientData.SetSalesRelatedValue("Pref_InitailBenefitPeriod", .InitailBenefitPeriod)
            _ClientData.SetSalesRelatedValue("Pref_ERCoptions", .ERCoptions)
            _ClientData.SetSalesRelatedValue("Pref_FullExplanation", .optFullExplanation.GetValueString)

        End With

        With Me
            .optExpenditureChange.SaveValue(m_ffmortgage, "Pref_ExpendChange")
            ' The detail text is kept only while the option is True; otherwise the column is
            ' nulled so old text does not stay behind a No answer.
            If .optExpenditureChange.GetValue = True Then
                updateString(m_ffmortgage, "Pref_ExpendChangeText", .txtExpenditureChange.Text)
            Else
                If Not m_ffmortgage.IsPref_ExpendChangeTextNull Then
                    m_ffmortgage.SetPref_ExpendChangeTextNull()
                End If
            End If

            .optIncomeChange.SaveValue(m_ffmortgage, "Pref_IncomeChange")
            If .optIncomeChange.GetValue = True Then
                updateString(m_ffmortgage, "Pref_IncomeChangeText", .txtIncomeChange.Text)
            Else
                If Not m_ffmortgage.IsPref_IncomeChangeTextNull Then
                    m_ffmortgage.SetPref_IncomeChangeTextNull()
                End If
            End If

            .optInvestment.SaveValue(m_ffmortgage, "Attitude_NoRepaymentMethod")
            .optMove.SaveValue(m_ffmortgage, "Pref_MoveHome")
            .optPayOffMortgage.SaveValue(m_ffmortgage, "Pref_PayOff")
            .optRateMove.SaveValue(m_ffmortgage, "Pref_ConcernedAboutRatesMovements")
        End With

        ' For every version except the one that keeps the attitude tab, the two percentages are
        ' saved together and only when both are numeric. For example, "25" and "75" store 25 and
        ' 75, while an empty numIO clears both columns through updateNumeric with an empty string.
        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then
            If IsNumeric(numIO.Text) And IsNumeric(numRepay.Text) Then
                updateNumeric(m_ffmortgage, "Attitude_InterestOnly", numIO.Text)
                updateNumeric(m_ffmortgage, "Attitude_Repayment", numRepay.Text)
            Else
                If Not m_ffmortgage.IsAttitude_InterestOnlyNull Then
                    updateNumeric(m_ffmortgage, "Attitude_InterestOnly", String.Empty)
                End If

                If Not m_ffmortgage.IsAttitude_RepaymentNull Then
                    updateNumeric(m_ffmortgage, "Attitude_Repayment", String.Empty)
                End If
            End If
        End If

        'Attitude to risk
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then
            ' On this path Attitude_Repayment and InterestOnly_Amount hold amounts, not
            ' percentages. The interest-only amount comes from the part box, else from NumTotal4,
            ' which holds the whole loan under all-risk, else it is nulled. For a 200000 loan
            ' under part risk with 50000 interest-only, the columns get 50000 and 150000.
            _ClientData.SetSalesRelatedValue("Pref_RiskType", RiskType)

            If numIOPart.HasValue Then
                updateNumeric(m_ffmortgage, "InterestOnly_Amount", numIOPart.Text)
            ElseIf NumTotal4.HasValue Then
                updateNumeric(m_ffmortgage, "InterestOnly_Amount", NumTotal4.Value)
            Else
                If Not m_ffmortgage.IsInterestOnly_AmountNull Then
                    m_ffmortgage.SetInterestOnly_AmountNull()
                End If
            End If

            ' The repayment amount prefers the guaranteed box and then the part box, so only the
            ' box that ShowRepaymentValues filled for the chosen risk type supplies a value.
            If numRepaymentLoan.HasValue Then
                updateNumeric(m_ffmortgage, "Attitude_Repayment", numRepaymentLoan.Value)
            ElseIf NumRepayPart.HasValue Then
                updateNumeric(m_ffmortgage, "Attitude_Repayment", NumRepayPart.Value)
            Else
                If Not m_ffmortgage.IsAttitude_RepaymentNull Then
                    m_ffmortgage.SetAttitude_RepaymentNull()
                End If
            End If

        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.ValraVan_Ltd Then
            ' Same split as in LoadData: one version keeps the minimum payment answer in sales
            ' values, and every other one uses the Pref_Discount column.
            _ClientData.SetSalesRelatedValue("Imp_Minimising", MortgagePreferencesRateTypes.txtMinPayment.Text)
            _ClientData.SetSalesRelatedValue("Imp_Minimising_YesNo", MortgagePreferencesRateTypes.optMinPayment.GetValueString)
        Else
            MortgagePreferencesRateTypes.optMinPayment.SaveValue(m_ffmortgage, "Pref_Discount")

        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Ralbemex2003 Then
            _ClientData.SetSalesRelatedValue("UseCobaltAdvisor", chkUseCobaltAdvisor.Checked.ToString)
            _ClientData.SetSalesRelatedValue("NoCobaltReview", chkNoCobaltReview.Checked.ToString)
            ' Select Case True takes the first checked button in order; when none is checked,
            ' Nothing is stored for that applicant.
            ConcatAppAttitude = Nothing
            Select Case True
                Case App1Cautious.Checked
                    ConcatAppAttitude = "Cautious"
                Case App1Balanced.Checked
                    ConcatAppAttitude = "Balanced"
                Case App1Adventurious.Checked
                    ConcatAppAttitude = "Adventurious"
                Case App1AdventuriousInterestOnly.Checked
                    ConcatAppAttitude = "AdventuriousInterestOnly"
            End Select
            _ClientData.SetSalesRelatedValue("App1Attitude", ConcatAppAttitude)
            ConcatApp2Attitude = Nothing
            Select Case True
                Case App2Cautious.Checked
                    ConcatApp2Attitude = "Cautious"
                Case App2Balanced.Checked
                    ConcatApp2Attitude = "Balanced"
                Case App2Adventurious.Checked
                    ConcatApp2Attitude = "Adventurious"
                Case App2AdventuriousInterestOnly.Checked
                    ConcatApp2Attitude = "AdventuriousInterestOnly"
            End Select
            _ClientData.SetSalesRelatedValue("App2Attitude", ConcatApp2Attitude)
        End If

        ' The date is written only when none existed at load and a questionnaire was produced in
        ' this session, so this method leaves an already stored date unchanged.
        If Not _blnHasIOMortQuestOnLoad Then
            If Not _dtIOMortQuest.Equals(Nothing) Then
                _ClientData.SetSalesRelatedValue("IOMortQuest_DateTime", _dtIOMortQuest.ToString)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps the checked button to the same strings LoadData matches, or to an empty string when
    ''' none is checked.
    ''' </summary>
    Private Function RiskType() As String

        If rbRiskGuaranteed.Checked Then
            RiskType = "RiskGuaranteed"
        ElseIf rbRiskPart.Checked Then
            RiskType = "RiskPart"
        ElseIf rbRiskAll.Checked Then
            RiskType = "RiskAll"
        Else
            RiskType = String.Empty
        End If

    End Function

    ''' <summary>
    ''' Sets mandatory status by version. One version makes the income and expenditure options
    ''' optional and the full explanation answer mandatory inside its panel, and Cancellation also
    ''' makes pay-off and move optional. Another version makes the percentage boxes and the
    ''' investment option mandatory inside AttidudeToRisk. Other versions change nothing here.
    ''' </summary>
    Protected Sub InitializeMandatoryStatus()

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then
            SetMandatoryStatus(optIncomeChange, Me, False)
            SetMandatoryStatus(optExpenditureChange, Me, False)
            SetMandatoryStatus(MortgagePreferencesRateTypes.optFullExplanation, MortgagePreferencesRateTypes.PanelAlranixFullOptions, True)
            If (LanvalorFactFindType = FactFindType.Cancellation) Then
                SetMandatoryStatus(optPayOffMortgage, TabPage2, False)
                SetMandatoryStatus(optMove, TabPage2, False)
            End If
        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.ValraVan_Ltd Then

            'Set as mandatory to display the animation
            SetMandatoryStatus(numIO, AttidudeToRisk, True)
            SetMandatoryStatus(numRepay, AttidudeToRisk, True)
            SetMandatoryStatus(optInvestment, AttidudeToRisk, True)


        End If

    End Sub

    ''' <summary>
    ''' Returns whether the page passes validation, but it also has side effects: it can show a
    ''' warning, open the questionnaire document, and add or remove the external alert beside the
    ''' repayment label.
    ''' </summary>
    Public Function isComplete() As Boolean

        ' And does not short-circuit, so RiskType is always evaluated; the flag is True only when
        ' the attitude tab is shown and no risk button is checked.
        Dim blnIncomplete As Boolean = _
        TabControl1.TabPages.Contains(TabLanvalorAttitude) And RiskType = String.Empty

        ' The questionnaire prompt appears only when the button is shown, the client is editable
        ' and not in client mode, no date is recorded, and the isSesame setting is off. The click
        ' handler is then called directly, and isComplete carries on whatever the document
        ' outcome.
        If DisplayButton() And btnIOmortQuest.Visible = True And _ClientData.ClientReadOnly = False And _ClientData.ClientMode = False Then
            If _dtIOMortQuest.Equals(Nothing) AndAlso Not GlobalApp.User.UserSettings.isSesame Then
                MessageBox.Show("Please complete interest-only mortgage questionnaire", "Interest-Only Mortgage Questionnaire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                btnIOmortQuest_Click(btnIOmortQuest, New EventArgs)
            End If
        End If

        ' Used for the attitude-tab version when the full explanation answer is "Yes". A missing
        ' risk type puts an alert on the attitude group, and the result is False when the nested
        ' rate types are incomplete, or when the risk type is missing and the setup values leave
        ' it mandatory.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd AndAlso MortgagePreferencesRateTypes.optFullExplanation.GetValueString = "Yes" Then

            'TAFF article : Information displayed as a block with the border set to Red
            If blnIncomplete Then

                mandatoryExtenderPreferences.AddExternalAlert(lblRepayingYourMortgage, GroupBoxAttitude, MandatoryExtender.AlertStyle.IconRight)
            Else
                mandatoryExtenderPreferences.RemoveExternalAlert(lblRepayingYourMortgage, GroupBoxAttitude, MandatoryExtender.AlertStyle.IconRight)
            End If

            mandatoryExtenderPreferences.ValidateAll()

            If MortgagePreferencesRateTypes.isComplete = False OrElse blnIncomplete Then
                If blnIncomplete Then
                    Dim lblnManStatus As Boolean? = mandatoryExtenderPreferences.GetMandatoryStatusFromSetupValues(lblRepayingYourMortgage.Name, GroupBoxAttitude.Name)

                    ' A setup status of Nothing makes the first operand True, so a missing setup
                    ' value counts as mandatory; only an explicit False lets a missing risk type
                    ' fall through to IsValid.
                    If lblnManStatus Is Nothing Or lblnManStatus = True Then
                        'Show warning
                        Return False
                    End If
                Else
                    'Show warning
                    Return False
                End If
            End If

            Return mandatoryExtenderPreferences.IsValid()
        End If

        ' Firms other than Alranix_Ltd with full explanation, and Alranix_Ltd without it, reach
        ' this path.
        mandatoryExtenderPreferences.ValidateAll()
        If MortgagePreferencesRateTypes.isComplete = False Then
            Return False
        End If

        Return mandatoryExtenderPreferences.IsValid()

    End Function

    ''' <summary>
    ''' Reads the questionnaire template and stores it in the button's Tag for the click handler.
    ''' The button shows only when a template is set and DisplayButton agrees, and the host is
    ''' notified for every version except Generic.
    ''' </summary>
    Private Sub CheckIODocument()

        Dim strQuestionTemplate As String
        Dim blnDisplayButton As Boolean = DisplayButton()
        strQuestionTemplate = GlobalApp.User.GetValue("IOMQuestionTemplate", "")
        btnIOmortQuest.Tag = strQuestionTemplate

        If strQuestionTemplate <> String.Empty And blnDisplayButton Then
            btnIOmortQuest.Visible = True

            If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Generic Then
                RaiseEvent FactFindControlValidating()
            End If
        Else
            btnIOmortQuest.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' True only outside client mode with a template configured and either the investment option
    ''' True or an interest-only percentage above 0. With numIO "20" and a template, the button
    ''' shows. It reads _ClientData, so LoadData must have run.
    ''' </summary>
    Private Function DisplayButton() As Boolean

        Dim piTemplate As String = GlobalApp.User.GetValue("IOMQuestionTemplate", "")
        Return _ClientData.ClientMode = False And _
        piTemplate <> String.Empty And (optInvestment.GetValue = True Or Val(numIO.Text) > 0)

    End Function

    ''' <summary>
    ''' Sets up one control in the extender: the icon alert style, all CD versions as clients, the
    ''' container used for its alert, and the mandatory flag.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control,
    ByVal pobjContainer As Control,
    ByVal pblnMandatory As Boolean)
        mandatoryExtenderPreferences.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderPreferences.SetClients(pobjControl, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        mandatoryExtenderPreferences.SetContainer(pobjControl, pobjContainer)
        mandatoryExtenderPreferences.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    ''' <summary>
    ''' Caps the interest-only percentage at 100 and sets repayment to the remainder: 130 becomes
    ''' 100 with repayment 0, and 35 gives 65. The change can alter DisplayButton, so the button is
    ''' checked again.
    ''' </summary>
    Private Sub numIO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numIO.Leave

        If numIO.HasValue Then
            If numIO.Value > 100 Then
                numIO.Value = 100
            End If
            numRepay.Text = 100 - Val(numIO.Text)

            CheckIODocument()

        End If

    End Sub

    ''' <summary>
    ''' Mirrors numIO_Leave: the repayment percentage is capped at 100 and the interest-only box
    ''' gets the remainder.
    ''' </summary>
    Private Sub numRepay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRepay.Leave
        If numRepay.HasValue Then

            If numRepay.Value > 100 Then
                numRepay.Value = 100
            End If

            numIO.Text = 100 - Val(numRepay.Text)

            CheckIODocument()

        End If
    End Sub

    ''' <summary>
    ''' The income detail text box and its label show only while the answer is True; the handlers
    ''' below do the same for their own questions.
    ''' </summary>
    Private Sub optIncomeChange_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optIncomeChange.ValueChanged
        If value = True Then
            txtIncomeChange.Visible = True
            lblIncomeChange.Visible = True
        Else
            txtIncomeChange.Visible = False
            lblIncomeChange.Visible = False
        End If
    End Sub

    Private Sub optExpenditureChange_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optExpenditureChange.ValueChanged
        If value = True Then
            txtExpenditureChange.Visible = True
            lblExpenditureChange.Visible = True
        Else
            txtExpenditureChange.Visible = False
            lblExpenditureChange.Visible = False
        End If
    End Sub

    Private Sub optPayOffMortgage_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPayOffMortgage.ValueChanged
        If value = True Then
            txtPayOffMortgage.Visible = True
            lblPayOffMortgage.Visible = True
        Else
            txtPayOffMortgage.Visible = False
            lblPayOffMortgage.Visible = False
        End If
    End Sub

    Private Sub optMove_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optMove.ValueChanged
        If value = True Then
            txtMove.Visible = True
            lblMove.Visible = True
        Else
            txtMove.Visible = False
            lblMove.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other visibility handlers, this one also checks the questionnaire button again.
    ''' </summary>
    Private Sub optRateMove_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optRateMove.ValueChanged

        If value = True Then
            txtRateMove.Visible = True
            lblRateMove.Visible = True
        Else
            txtRateMove.Visible = False
            lblRateMove.Visible = False
        End If
        CheckIODocument()
    End Sub

    ''' <summary>
    ''' Tag holds the template set by CheckIODocument. The date is recorded only when
    ''' CreateDocFromRef returns True, so a False result leaves the questionnaire unrecorded for
    ''' isComplete and SaveData.
    ''' </summary>
    Private Sub btnIOmortQuest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIOmortQuest.Click

        If btnIOmortQuest.Tag <> String.Empty Then
            If GlobalApp.CreateDocFromRef(btnIOmortQuest.Tag) = True Then _dtIOMortQuest = DateTime.Now
        End If

    End Sub

    ''' <summary>
    ''' The investment answer is one input of DisplayButton, so any change checks the button again.
    ''' </summary>
    Private Sub optInvestment_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optInvestment.ValueChanged
        CheckIODocument()
    End Sub

    ''' <summary>
    ''' Keeps the two boxes opposite; each change fires the other handler, and the chain stops once
    ''' the value already matches.
    ''' </summary>
    Private Sub chkNoCobaltReview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoCobaltReview.CheckedChanged
        chkUseCobaltAdvisor.Checked = Not (chkNoCobaltReview.Checked)
    End Sub

    Private Sub chkUseCobaltAdvisor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseCobaltAdvisor.CheckedChanged
        chkNoCobaltReview.Checked = Not (chkUseCobaltAdvisor.Checked)
    End Sub

    ''' <summary>
    ''' Works only under part risk. A repayment part strictly between 0 and the loan amount sets the
    ''' interest-only part to the rest: a 200000 loan with 150000 repayment gives 50000. Any other
    ''' entered value brings a warning, with OK and Cancel offered when an interest-only part
    ''' exists. Cancel clears the repayment box; otherwise repayment is recalculated from the
    ''' interest-only part, so 250000 against 50000 resets to 150000.
    ''' </summary>
    Private Sub NumRepayPart_Leave(sender As Object, e As System.EventArgs) Handles NumRepayPart.Leave

        Dim lResult As DialogResult
        Dim lPromptMessage As String = sRiskPromptMessage
        Dim lButtons As MessageBoxButtons = MessageBoxButtons.OK
        Dim lValueToReset As Double? = Nothing

        If rbRiskPart.Checked = True Then
            'Auto calc repayment  loan amount - repayment part
            If NumRepayPart.HasValue AndAlso NumRepayPart.ValueAsDouble > 0 _
            AndAlso NumRepayPart.ValueAsDouble < _LoanAmount Then
                _IOPart = _LoanAmount - NumRepayPart.ValueAsDouble
                numIOPart.Value = _IOPart
            Else
                'Display a message if necessary
                If Me.Visible = True And NumRepayPart.HasValue Then

                    If numIOPart.HasValue Then 'Ask whether or not to reset the interest only amount
                        lPromptMessage = String.Concat(lPromptMessage, sRiskPromptMessage1)
                        lButtons = MessageBoxButtons.OKCancel
                    End If

                    lResult = MessageBox.Show(String.Format(lPromptMessage, _LoanAmount.ToString("N0"), "Repayment"), "Attitude to risk - Repayment", lButtons, MessageBoxIcon.Warning)
                    If _ClientData.ClientMode = False Then NumRepayPart.Focus()

                End If
                'Reset the repayment value to default
                If lResult = Windows.Forms.DialogResult.Cancel Then
                    NumRepayPart.Value = lValueToReset
                ElseIf numIOPart.HasValue Then
                    NumRepayPart.Value = _LoanAmount - numIOPart.ValueAsDouble
                End If

            End If
            ' Revalidates so the mandatory icons reflect the adjusted part values.
            mandatoryExtenderPreferences.ValidateAll()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors NumRepayPart_Leave with the roles swapped: an interest-only part of 50000 on a
    ''' 200000 loan sets repayment to 150000, and an invalid entry is cleared on Cancel or
    ''' recalculated from the repayment part.
    ''' </summary>
    Private Sub numIOPart_Leave(sender As Object, e As System.EventArgs) Handles numIOPart.Leave

        Dim lResult As DialogResult
        Dim lPromptMessage As String = sRiskPromptMessage
        Dim lButtons As MessageBoxButtons = MessageBoxButtons.OK
        Dim lValueToReset As Double? = Nothing

        If rbRiskPart.Checked = True Then
            'Auto calc repayment  loan amount - interest only part
            If numIOPart.HasValue AndAlso numIOPart.ValueAsDouble > 0 _
                AndAlso numIOPart.ValueAsDouble < _LoanAmount Then
                _IOPart = numIOPart.ValueAsDouble
                NumRepayPart.Value = _LoanAmount - _IOPart
            Else
                'Display a message if necessary
                If Me.Visible = True And numIOPart.HasValue Then

                    If NumRepayPart.HasValue Then 'Ask whether or not to reset the repayment amount
                        lPromptMessage = String.Concat(lPromptMessage, sRiskPromptMessage1)
                        lButtons = MessageBoxButtons.OKCancel
                    End If

                    lResult = MessageBox.Show(String.Format(lPromptMessage, _LoanAmount.ToString("N0"), "Interest only"), "Attitude to risk - Interest only", lButtons, MessageBoxIcon.Warning)
                    If _ClientData.ClientMode = False Then numIOPart.Focus()

                End If
                'Reset the interest only value to default
                If lResult = Windows.Forms.DialogResult.Cancel Then
                    numIOPart.Value = lValueToReset
                ElseIf NumRepayPart.HasValue Then
                    numIOPart.Value = _LoanAmount - NumRepayPart.ValueAsDouble

                End If
            End If
            mandatoryExtenderPreferences.ValidateAll()
        End If
    End Sub

    ''' <summary>
    ''' Passes the extender's validation event on to the host through this control's own event.
    ''' </summary>
    Private Sub mandatoryExtenderPreferences_ControlValidating() Handles mandatoryExtenderPreferences.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Each tab change revalidates both extenders and calls the nested isComplete; its return value
    ''' is not used.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        mandatoryExtenderPreferences.ValidateAll()

        MortgagePreferencesRateTypes.MandatoryExtender.ValidateAll()

        MortgagePreferencesRateTypes.isComplete()
    End Sub

    Private Sub MortgagePreferencesRateTypes_FactFindControlValidating() Handles MortgagePreferencesRateTypes.FactFindControlValidating
        'Raise factfindcontrolvalidating event so that the minimum pref 07 field is updated
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Clears every amount box and then fills those for the checked risk type. Guaranteed puts the
    ''' whole loan in the repayment box and total 1. Part restores the remembered split unless the
    ''' loan changed. All puts the loan in totals 3 and 4. With no type checked, lblnAddTab is
    ''' False.
    ''' </summary>
    Private Sub ShowRepaymentValues()

        Dim lblnAddTab As Boolean = True
        Dim lblnCheck As Boolean
        ' Copies _IOPart before the part box is cleared and refilled below.
        Dim ldblIOPart As Double = _IOPart

        numRepaymentLoan.Value = Nothing
        NumRepayPart.Value = Nothing
        numIOPart.Value = Nothing
        NumTotal1.Value = Nothing
        NumTotal2.Value = Nothing
        NumTotal3.Value = Nothing
        NumTotal4.Value = Nothing

        Select Case True

            Case rbRiskGuaranteed.Checked = True
                numRepaymentLoan.Value = _LoanAmount
                NumTotal1.Value = _LoanAmount

            Case rbRiskPart.Checked = True

                If mbLoanAmountChanged Then
                    numIOPart.Value = Nothing
                    NumRepayPart.Value = Nothing
                Else
                    ' A remembered part of 0 counts as no entry. For a 200000 loan and a 50000
                    ' part, repayment becomes 150000; a part of 200000 leaves repayment 0, below
                    ' 1, so both boxes are cleared.
                    numIOPart.Value = ldblIOPart
                    If numIOPart.ValueAsDouble = 0 Then
                        numIOPart.Value = Nothing
                    End If

                    If numIOPart.HasValue Then
                        NumRepayPart.Value = _LoanAmount - numIOPart.ValueAsDouble
                    End If

                    If NumRepayPart.ValueAsDouble < 1 Or numIOPart.ValueAsDouble < 1 Then
                        NumRepayPart.Value = Nothing
                        numIOPart.Value = Nothing
                    End If

                End If

                NumTotal2.Value = _LoanAmount

                ' The part boxes are mandatory only for Alranix_Ltd and only while part risk is
                ' chosen. In every other case lblnCheck stays False.
                lblnCheck = GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd

            Case rbRiskAll.Checked = True
                NumTotal3.Value = _LoanAmount
                NumTotal4.Value = _LoanAmount

            Case Else
                lblnAddTab = False
        End Select

        '11091 : Ensure the mandatory status is not set when the tab has not been added
        If _LoanAmount > 0 And TabControl1.TabPages.IndexOf(TabLanvalorAttitude) > -1 Then

            SetMandatoryStatus(NumRepayPart, GroupBoxAttitude, lblnCheck)
            SetMandatoryStatus(numIOPart, GroupBoxAttitude, lblnCheck)

            'Hide validation
            If lblnAddTab Then
                mandatoryExtenderPreferences.RemoveExternalAlert(lblRepayingYourMortgage, _
                                                                 GroupBoxAttitude, _
                                                                 MandatoryExtender.AlertStyle.IconRight)
            End If
        End If
        ' Called directly so the host is told the values changed.
        mandatoryExtenderPreferences_ControlValidating()

    End Sub

    ''' <summary>
    ''' Used only for the attitude-tab version. The attitude tab and TabPage2 are removed and then
    ''' added back according to the answer, so both end at the end of the collection in that order;
    ''' the Try discards any error from the removal or the message. A "No" answer shows an
    ''' information message whose wording depends on client mode.
    ''' </summary>
    Private Sub MortgagePreferencesRateTypes_FullExplanationValueChanged() Handles MortgagePreferencesRateTypes.FullExplanationValueChanged
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Alranix_Ltd Then

            ' Alranix_Ltd only. The income panel follows the full explanation answer.
            PanelIncomeChange.Visible = MortgagePreferencesRateTypes.optFullExplanation.GetValue
            Try
                'Business as usual has tab controls to remove. 
                TabControl1.TabPages.Remove(TabLanvalorAttitude)
                TabControl1.TabPages.Remove(TabPage2)

                'Show warning
                If MortgagePreferencesRateTypes.optFullExplanation.GetValueString = "No" And MortgagePreferencesRateTypes.optFullExplanation.Visible Then
                    If _ClientData.ClientMode Then
                        MsgBox("You will be provided a full explanation of and advised on the most suitable mortgage, prior to making a full mortgage application.", MsgBoxStyle.Information, "The Key")
                    Else
                        MsgBox("Please advise your customer that we will provide a full explanation of and advise on the most suitable mortgage for them prior to them making a full mortgage application.", MsgBoxStyle.Information, "The Key")
                    End If
                End If

            Catch ex As Exception
                'Discard error
            End Try
            If MortgagePreferencesRateTypes.optFullExplanation.GetValue Then

                TabControl1.TabPages.Add(TabPage2)

                ' The attitude tab comes back only with a known loan amount, matching the rule in
                ' BindField and LoadData.
                If _LoanAmount > 0 Then
                    TabControl1.TabPages.Add(TabLanvalorAttitude)
                    ShowRepaymentValues()
                End If
            End If
            SetTabLabels()

            RaiseEvent FactFindControlValidating()
        End If
    End Sub

    ''' <summary>
    ''' Builds the repayment document from the template in the user's settings, or shows a message
    ''' when none is configured.
    ''' </summary>
    Private Sub btnRepayMortgage_Click(sender As Object, e As System.EventArgs) Handles btnRepayMortgage.Click
        Dim strTemplate As String = GlobalApp.User.GetValue("RepayMortgageTemplate", "")

        If strTemplate <> String.Empty Then
            GlobalApp.CreateDocFromRef(strTemplate)
        Else
            MsgBox("No Template selected", MsgBoxStyle.Information, "The Key")
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three risk buttons. In a radio group, a switch fires this once for the button
    ''' losing the check and once for the one gaining it, so ShowRepaymentValues runs twice. The
    ''' risk warning shows only for a visible part-risk or all-risk button that is now checked, with
    ''' wording chosen by client mode.
    ''' </summary>
    Private Sub rbRiskGuaranteed_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbRiskGuaranteed.CheckedChanged, rbRiskPart.CheckedChanged, rbRiskAll.CheckedChanged

        ShowRepaymentValues()

        If (sender Is rbRiskPart) Or sender Is rbRiskAll Then
            'Assumption the radio button should be visible
            If (CType(sender, RadioButton).Visible = True) And (CType(sender, RadioButton).Checked = True) Then
                If _ClientData.ClientMode Then
                    MsgBox("You will be advised on the risks of an interest only mortgage. Please note that you are responsible for repaying the mortgage at the end of the term", MsgBoxStyle.Information, "Attitude to risk")
                Else
                    MsgBox("Please advise your customer of the risks of an interest only mortgage, ensuring they understand that they are responsible for repaying the mortgage at the end of the term", MsgBoxStyle.Information, "Attitude to risk")

                End If

            End If

        End If

    End Sub
End Class
