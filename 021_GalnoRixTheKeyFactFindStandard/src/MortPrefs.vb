''' <summary>
''' Provides the mortgage-preferences page of a fact-find, moving answers between the client's
''' ffMortgage row and its controls. LoadData runs once per instance: it fills option controls with
''' SetValue, binds most free-text boxes straight to row columns, and reads some values from
''' sales-related storage. SaveData writes option values, unbound texts and the two percentages
''' back, leaving bound texts to their bindings. The interest-only and repayment percentages are
''' kept summing to 100. An interest-only questionnaire button appears when the client is not in
''' client mode and interest-only applies; opening its document records a time that is persisted
''' only if none existed at load.
''' </summary>
Public Class MortPrefs
    Inherits System.Windows.Forms.UserControl
    Implements crm.FactFindNew.IFieldBinding
    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pbytFieldBinding As crm.FactFindNew.FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.FieldChange
    ''' <summary>
    ''' Re-entry guard for BindField: while one call is running, a nested call does nothing but
    ''' clear this flag on its way out.
    ''' </summary>
    Private mBindingInProgress As Boolean
    ''' <summary>
    ''' Only the LoanAmount binding is acted on; any other binding passes through without effect.
    ''' </summary>
    Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.BindField
        If mBindingInProgress = False Then
            mBindingInProgress = True
            Select Case pobjFieldBinding
                Case crm.FactFindNew.FieldBinding.LoanAmount
                    ' Accepts only positive numbers, so "0", "-5" or "abc" leave _LoanAmount as it
                    ' was; `And` does not short-circuit, but Val of non-numeric text is just 0.
                    If IsNumeric(pobjValue) And Val(pobjValue) > 0 Then
                        ' Flags a real change: with 150000 stored, "150000" gives False and
                        ' "160000" gives True.
                        If CDbl(pobjValue) <> _LoanAmount Then
                            mbLoanAmountChanged = True
                        Else
                            mbLoanAmountChanged = False
                        End If
                        _LoanAmount = pobjValue
                    End If
                    ' Tab captions are rebuilt on every LoanAmount binding, whether or not the
                    ' value was accepted.
                    SetTabLabels()
            End Select
        End If
        ' Runs whether or not the body ran, so the flag is cleared after every call.
        mBindingInProgress = False
    End Sub

    ''' <summary>
    ''' Composite format templates: the first uses placeholder {0} and the second {1}, so formatting
    ''' the second needs at least two arguments.
    ''' </summary>
    Private sRiskPromptMessage As String = "Please enter a value greater than 0 and less than {0}" & vbCrLf & vbCrLf
    Private sRiskPromptMessage1 As String = "Do you want the system to calculate the {1} field automatically?"
    ''' <summary>
    ''' Set by BindField to True only when an accepted loan amount differs from the one already
    ''' held.
    ''' </summary>
    Private mbLoanAmountChanged As Boolean = False

    Public Event FactFindControlValidating()

    Private _ClientData As crmDBA.Client
    ''' <summary>
    ''' Row that every load and save reads or writes; it stays Nothing until LoadData runs, and
    ''' SaveData exits when it is Nothing.
    ''' </summary>
    Private m_ffmortgage As crmDBA.ClientDataSet.ffMortgageRow
    ' remember if this apps data has already been loaded
    Private m_loaded As Boolean
    ''' <summary>
    ''' Time the questionnaire document was loaded from storage or created here; Nothing
    ''' (DateTime.MinValue) means there is none.
    ''' </summary>
    Private _dtIOMortQuest As DateTime

    ''' <summary>
    ''' Snapshot taken at the end of LoadData; SaveData writes the questionnaire time only while
    ''' this is False.
    ''' </summary>
    Private _blnHasIOMortQuestOnLoad As Boolean


    Public Sub New()
        MyBase.New()
        '=========================================================================
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '=========================================================================
        ' Do any initialisation after InitialiseComponent() call.

        _blnHasIOMortQuestOnLoad = False
    End Sub
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
   Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Each assignment reapplies the read-only state through ScreenUtils to this control.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    ''' <summary>
    ''' After the first successful call m_loaded blocks any reload, so later calls keep the first
    ''' ClientData.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)

        If m_loaded Then Exit Sub

        ' dont load again until told to
        '-------------------------------------
        _ClientData = ClientData
        With Me
            ' get structure for table
            '-------------------------------------
            m_ffmortgage = _ClientData.MortgageFactFindRow

            ' A null column leaves whatever amount BindField may already have set.
            If m_ffmortgage.IsLoan_AmountNull = False Then
                _LoanAmount = m_ffmortgage.Loan_Amount
            End If
            ' Options are copied in once and saved back in SaveData, while the txtPrefs boxes are
            ' data-bound, so their edits reach the row directly and SaveData does not write them.
            With .MortgagePreferencesRateTypes
                ' optional true / false settings
                '-------------------------------------
                .optPrefs1.SetValue(m_ffmortgage.Pref_UpperLimitOnCosts)
                .optPrefs2.SetValue(m_ffmortgage.Pref_FixCosts)
                .optPrefs3.SetValue(m_ffmortgage.Pref_Cashback)
                'extra text for optional true / false settings
                .txtPrefs1.DataBindings.Add("Text", m_ffmortgage, "Pref_UpperLimitOnCostsText")
                .txtPrefs2.DataBindings.Add("Text", m_ffmortgage, "Pref_FixCostsText")
                .txtPrefs3.DataBindings.Add("Text", m_ffmortgage, "Pref_CashbackText")
                'more heading true / false settings
                .optPrefs4.SetValue(m_ffmortgage.Pref_No_ERC)
                .optPrefs5.SetValue(m_ffmortgage.Pref_No_ERC_TieIn)
                .optPrefs6.SetValue(m_ffmortgage.Pref_No_HLC)
                .optPrefs7.SetValue(m_ffmortgage.Pref_Speed)
                .optPrefs8.SetValue(m_ffmortgage.Pref_AddFees)
                .optPrefs9.SetValue(m_ffmortgage.Pref_VaryPayment)
                .optPrefs10.SetValue(m_ffmortgage.Pref_LinkSavings)
                .optPrefs11.SetValue(m_ffmortgage.Pref_No_ERC_OnOverPay)

                'extra text for more heading true / false settings
                .txtPrefs4.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERCText")
                .txtPrefs5.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERC_TieInText")
                .txtPrefs6.DataBindings.Add("Text", m_ffmortgage, "Pref_No_HLCText")
                .txtPrefs7.DataBindings.Add("Text", m_ffmortgage, "Pref_SpeedText")
                .txtPrefs8.DataBindings.Add("Text", m_ffmortgage, "Pref_AddFeeText")
                .txtPrefs9.DataBindings.Add("Text", m_ffmortgage, "Pref_VaryPaymentText")
                .txtPrefs10.DataBindings.Add("Text", m_ffmortgage, "Pref_LinkSavingsText")
                .txtPrefs11.DataBindings.Add("Text", m_ffmortgage, "Pref_No_ERC_OnOverPayText")

                'Extra field outside checkbox list
                .InitailBenefitPeriod = ClientData.GetSalesRelatedValue("Pref_InitailBenefitPeriod")

                'combobox - ensure from same table in Datasdet
                .ERCoptions = ClientData.GetSalesRelatedValue("Pref_ERCoptions")

            End With

            ' other true / false settings
            '-------------------------------------
            .optExpenditureChange.SetValue(m_ffmortgage.Pref_ExpendChange)
            .optIncomeChange.SetValue(m_ffmortgage.Pref_IncomeChange)
            .optInvestment.SetValue(m_ffmortgage.Attitude_NoRepaymentMethod)
            .optMove.SetValue(m_ffmortgage.Pref_MoveHome)
            .optPayOffMortgage.SetValue(m_ffmortgage.Pref_PayOff)
            .optRateMove.SetValue(m_ffmortgage.Pref_ConcernedAboutRatesMovements)

            ' text data
            '-------------------------------------
            If m_ffmortgage.IsPref_ExpendChangeTextNull = False Then .txtExpenditureChange.Text = m_ffmortgage.Pref_ExpendChangeText
            If m_ffmortgage.IsPref_IncomeChangeTextNull = False Then .txtIncomeChange.Text = m_ffmortgage.Pref_IncomeChangeText

            ' Bound columns: edits reach the row without SaveData, and the boxes show or hide with
            ' their option handlers.
            .txtMove.DataBindings.Add("Text", m_ffmortgage, "Pref_MoveHomeText")
            .txtPayOffMortgage.DataBindings.Add("Text", m_ffmortgage, "Pref_PayOffText")
            .txtRateMove.DataBindings.Add("Text", m_ffmortgage, "Pref_ConcernedAboutRatesMovementsText")

            'numeric (additional) questions
            '------------------------------------------------------------------------------------------
            'loading reversed for this one as kept originally as 100 - IO (instead of repay)
            If m_ffmortgage.IsAttitude_InterestOnlyNull = False Then
                .numIO.Text = m_ffmortgage.Attitude_InterestOnly
                'HACK HERE TO MAKE SURE REALLY FIXES IT
                .numRepay.Text = 100 - Val(.numIO.Text)
            End If

            If m_ffmortgage.IsAttitude_RepaymentNull = False Then
                .numRepay.Text = m_ffmortgage.Attitude_Repayment
                'HACK HERE TO MAKE SURE REALLY FIXES IT
                .numIO.Text = 100 - Val(.numRepay.Text)
            End If

            ' interest only mortquest document
            '------------------------------------------------------------------------------------------
            btnIOmortQuest.Visible = DisplayButton()
            If m_ffmortgage.IsInterestOnly_AmountNull = False Then
                _IOPart = m_ffmortgage.InterestOnly_Amount
            End If
        End With


        ' Set before the rate-tab setup below, so from here any further LoadData call returns
        ' immediately.
        m_loaded = True


        ' init rate tab options
        Me.MortgagePreferencesRateTypes.lblMinPayment.Text = "A discount on your mortgage repayments in the early years"
        Me.MortgagePreferencesRateTypes.txtMinPayment.DataBindings.Add("Text", m_ffmortgage, "Pref_DiscountText")
        Me.MortgagePreferencesRateTypes.optMinPayment.SetValue(m_ffmortgage.Pref_Discount)
        ' A missing date arrives as Nothing, which the comparisons in this class treat as "no
        ' questionnaire".
        _dtIOMortQuest = _ClientData.GetSalesRelatedDate("IOMortQuest_DateTime")

        _blnHasIOMortQuestOnLoad = _dtIOMortQuest <> Nothing

        InitializeMandatoryStatus()
    End Sub
    ''' <summary>
    ''' Writes only what has no data binding; the bound text boxes have already updated the row.
    ''' </summary>
    Public Sub SaveData()
        ' if no row then ignore save
        If m_ffmortgage Is Nothing Then
            Exit Sub
        End If

        With Me.MortgagePreferencesRateTypes
            ' optional true / false settings
            .optPrefs1.SaveValue(m_ffmortgage, "Pref_UpperLimitOnCosts")
            .optPrefs2.SaveValue(m_ffmortgage, "Pref_FixCosts")
            .optPrefs3.SaveValue(m_ffmortgage, "Pref_Cashback")
            'more heading true / false settings
            .optPrefs4.SaveValue(m_ffmortgage, "Pref_No_ERC")
            .optPrefs5.SaveValue(m_ffmortgage, "Pref_No_ERC_TieIn")
            .optPrefs6.SaveValue(m_ffmortgage, "Pref_No_HLC")
            .optPrefs7.SaveValue(m_ffmortgage, "Pref_Speed")
            .optPrefs8.SaveValue(m_ffmortgage, "Pref_AddFees")
            .optPrefs9.SaveValue(m_ffmortgage, "Pref_VaryPayment")
            .optPrefs10.SaveValue(m_ffmortgage, "Pref_LinkSavings")
            .optPrefs11.SaveValue(m_ffmortgage, "Pref_No_ERC_OnOverPay")

            _ClientData.SetSalesRelatedValue("Pref_InitailBenefitPeriod", .InitailBenefitPeriod)
            _ClientData.SetSalesRelatedValue("Pref_ERCoptions", .ERCoptions)
        End With


        ' other true / false settings
        '-------------------------------------
        optExpenditureChange.SaveValue(m_ffmortgage, "Pref_ExpendChange")
        ' Detail text is kept only while its option is True; otherwise any stored text is nulled.
        If optExpenditureChange.GetValue = True Then
            crmDBA.DataAccess.updateString(m_ffmortgage, "Pref_ExpendChangeText", txtExpenditureChange.Text)
        Else
            If Not m_ffmortgage.IsPref_ExpendChangeTextNull Then m_ffmortgage.SetPref_ExpendChangeTextNull()
        End If
        optIncomeChange.SaveValue(m_ffmortgage, "Pref_IncomeChange")
        If optIncomeChange.GetValue = True Then
            crmDBA.DataAccess.updateString(m_ffmortgage, "Pref_IncomeChangeText", txtIncomeChange.Text)
        Else
            If Not m_ffmortgage.IsPref_IncomeChangeTextNull Then m_ffmortgage.SetPref_IncomeChangeTextNull()
        End If

        optInvestment.SaveValue(m_ffmortgage, "Attitude_NoRepaymentMethod")
        optMove.SaveValue(m_ffmortgage, "Pref_MoveHome")
        optPayOffMortgage.SaveValue(m_ffmortgage, "Pref_PayOff")
        optRateMove.SaveValue(m_ffmortgage, "Pref_ConcernedAboutRatesMovements")

        'numeric (additional) questions
        '------------------------------------------------------------------------------------------
        If IsNumeric(numIO.Text) And IsNumeric(numRepay.Text) Then
            crmDBA.DataAccess.updateNumeric(m_ffmortgage, "Attitude_InterestOnly", numIO.Text)
            crmDBA.DataAccess.updateNumeric(m_ffmortgage, "Attitude_Repayment", numRepay.Text)
        Else
            If m_ffmortgage.IsAttitude_InterestOnlyNull = False Then crmDBA.DataAccess.updateNumeric(m_ffmortgage, "Attitude_InterestOnly", String.Empty)
            If m_ffmortgage.IsAttitude_RepaymentNull = False Then crmDBA.DataAccess.updateNumeric(m_ffmortgage, "Attitude_Repayment", String.Empty)
        End If

        Me.MortgagePreferencesRateTypes.optMinPayment.SaveValue(m_ffmortgage, "Pref_Discount")
        ' The time is written only when none existed at load and a document was created this
        ' session, so a stored time is never overwritten.
        If _blnHasIOMortQuestOnLoad = False Then
            If _dtIOMortQuest <> Nothing Then
                ' Saved with the current culture's ToString format.
                _ClientData.SetSalesRelatedValue("IOMortQuest_DateTime", _dtIOMortQuest.ToString)
            End If
        Else
            'Do nothing as setting already exists
        End If

    End Sub

    '------------------------------------------------------------------------------------------
    ' folowing are fields to manages state in all apps
    '------------------------------------------------------------------------------------------

    ' mandatory datar
    '------------------------------------------------------------------------------------------
    Protected Sub InitializeMandatoryStatus()

    End Sub

    '------------------------------------------------------------------------------------------
    ' item validation routines
    '------------------------------------------------------------------------------------------
    Public Function isComplete() As Boolean
        'Displays the button to open the interest only questionnaire if any of the boxes has been ticked
        If DisplayButton() And btnIOmortQuest.Visible = True And _ClientData.ClientReadOnly = False And _ClientData.ClientMode = False Then
            If _dtIOMortQuest = Nothing Then
                MessageBox.Show("Please complete interest-only mortgage questionnaire", "Interest-Only Mortgage Questionnaire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Reuses the click handler, which records a time only if the document is created;
                ' the result returned below does not depend on that time.
                btnIOmortQuest_Click(btnIOmortQuest, New System.EventArgs)
            End If
        End If

        ' Runs before either return so alert icons are refreshed even when the rate tab fails.
        mandatoryExtenderPreferences.ValidateAll()

        If Not Me.MortgagePreferencesRateTypes.isComplete Then
            ' The rate-types tab must be complete before this page's own mandatory state is
            ' considered.
            Return False
        End If
        Return mandatoryExtenderPreferences.IsValid()

    End Function
    ''' <summary>
    ''' Stores the user's questionnaire template in the button's Tag for the click handler and shows
    ''' the button only when a template exists and DisplayButton agrees.
    ''' </summary>
    Private Sub CheckIODocument()
        Dim blnDisplay As Boolean = DisplayButton()
        Dim strTemplate As String = crm.GlobalApp.User.GetValue("IOMQuestionTemplate", "")
        btnIOmortQuest.Tag = strTemplate

        If strTemplate <> "" And blnDisplay Then
            btnIOmortQuest.Visible = True
            ' Raised only when the button is shown, letting the host recheck completeness.
            RaiseEvent FactFindControlValidating()
        Else
            btnIOmortQuest.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' For example IO "25" gives True, while IO "0" with the investment option unticked gives
    ''' False; client mode always gives False.
    ''' </summary>
    Private Function DisplayButton() As Boolean
        'Displays the IOMortQuest button if the fact-find is not in client mode
        'and if any of the boxes in Question 6 has been ticked or a value input >0 in the numIO textbox
        Return _ClientData.ClientMode = False And (optInvestment.GetValue = True Or Val(numIO.Text) > 0)
    End Function

    ''' <summary>
    ''' Registers a control with the mandatory extender: right-hand icon, Standard client version
    ''' only, the given container and flag.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, _
        ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)

        mandatoryExtenderPreferences.SetAlertStyle(pobjControl, crm.MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderPreferences.SetClients(pobjControl, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        mandatoryExtenderPreferences.SetContainer(pobjControl, pobjContainer)
        mandatoryExtenderPreferences.SetMandatory(pobjControl, pblnMandatory)

    End Sub

    ' event handlers
    '------------------------------------------------------------------------------------------
    Private Sub numIO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numIO.Leave
        ' Only the upper bound is enforced here: 130 becomes 100 and repayment 0; 35 gives
        ' repayment 65.
        If Me.numIO.HasValue Then
            If Me.numIO.Value > 100 Then numIO.Value = 100
            'Stop numIO going >100
            'HACK HERE TO MAKE SURE REALLY THE LOADING FIXES IT

            numRepay.Text = 100 - Val(numIO.Text)

            ' IO text changes the DisplayButton result, so button visibility is re-evaluated.
            CheckIODocument()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of numIO_Leave: repayment 80 gives IO 20 and may show or hide the questionnaire
    ''' button.
    ''' </summary>
    Private Sub numRepay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRepay.Leave
        If Me.numRepay.HasValue Then
            If Me.numRepay.Value > 100 Then numRepay.Value = 100
            'Stop numRepay going >100
            'HACK HERE TO MAKE SURE REALLY THE LOADING FIXES IT

            numIO.Text = 100 - Val(numRepay.Text)

            CheckIODocument()
        End If
    End Sub
    ''' <summary>
    ''' Detail text and label are visible only while the option is True; the same pattern follows
    ''' for the other options.
    ''' </summary>
    Private Sub optIncomeChange_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optIncomeChange.ValueChanged
        If value = True Then
            Me.txtIncomeChange.Visible = True
            Me.lblIncomeChange.Visible = True
        Else
            Me.txtIncomeChange.Visible = False
            Me.lblIncomeChange.Visible = False
        End If
    End Sub
    Private Sub optExpenditureChange_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optExpenditureChange.ValueChanged
        If value = True Then
            Me.txtExpenditureChange.Visible = True
            Me.lblExpenditureChange.Visible = True
        Else
            Me.txtExpenditureChange.Visible = False
            Me.lblExpenditureChange.Visible = False
        End If
    End Sub
    Private Sub optPayOffMortgage_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optPayOffMortgage.ValueChanged
        If value = True Then
            Me.txtPayOffMortgage.Visible = True
            Me.lblPayOffMortgage.Visible = True
        Else
            Me.txtPayOffMortgage.Visible = False
            Me.lblPayOffMortgage.Visible = False
        End If
    End Sub
    Private Sub optMove_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optMove.ValueChanged
        If value = True Then
            Me.txtMove.Visible = True
            Me.lblMove.Visible = True
        Else
            Me.txtMove.Visible = False
            Me.lblMove.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Besides toggling its detail text, also re-evaluates the questionnaire button and may raise
    ''' FactFindControlValidating.
    ''' </summary>
    Private Sub optRateMove_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optRateMove.ValueChanged
        If value = True Then
            Me.txtRateMove.Visible = True
            Me.lblRateMove.Visible = True
        Else
            Me.txtRateMove.Visible = False
            Me.lblRateMove.Visible = False
        End If
        CheckIODocument()
    End Sub

    ''' <summary>
    ''' With an unset or empty Tag nothing happens; the time is set only when document creation
    ''' reports success.
    ''' </summary>
    Private Sub btnIOmortQuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIOmortQuest.Click
        'Document referral
        If btnIOmortQuest.Tag <> String.Empty Then
            If crm.GlobalApp.CreateDocFromRef(btnIOmortQuest.Tag) Then
                _dtIOMortQuest = Date.Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking or clearing the investment option changes DisplayButton, so the button is rechecked.
    ''' </summary>
    Private Sub optInvestment_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles optInvestment.ValueChanged
        CheckIODocument()
    End Sub


    '------------------------------------------------------------------------------------------
    ' member variables
    '------------------------------------------------------------------------------------------
    Private _LoanAmount As Double
    ''' <summary>
    ''' Loaded from InterestOnly_Amount when not null.
    ''' </summary>
    Private _IOPart As Double

    ''' <summary>
    ''' Forwards this page's mandatory-validation events to the host through one shared event.
    ''' </summary>
    Private Sub mandatoryExtenderPreferences_ControlValidating() Handles mandatoryExtenderPreferences.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' isComplete's result is discarded; it is called only for its validation side effects.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        'when there are major changes such as moving between tabs, just check that all Mandatory stuff is valid.
        'Dont want to update the completeness values like in Clients Select because that is causing inconsistencies
        mandatoryExtenderPreferences.ValidateAll()
        Me.MortgagePreferencesRateTypes.MandatoryExtender.ValidateAll()
        Me.MortgagePreferencesRateTypes.isComplete()
    End Sub


    ''' <summary>
    ''' Rate-tab validation is passed on through the same FactFindControlValidating event.
    ''' </summary>
    Private Sub MortgagePreferencesRateTypes_FactFindControlValidating() Handles MortgagePreferencesRateTypes.FactFindControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub


    ''' <summary>
    ''' Replaces every tab caption with its position: with three pages they read "1 of 3", "2 of 3",
    ''' "3 of 3".
    ''' </summary>
    Private Sub SetTabLabels()
        Dim I As Integer = 1
        For Each TabPage As TabPage In TabControl1.TabPages
            TabPage.Text = I & " of " & TabControl1.TabPages.Count
            I = I + 1
        Next
    End Sub

    Private Sub MortgagePreferencesRateTypes_FullExplanationValueChanged() Handles MortgagePreferencesRateTypes.FullExplanationValueChanged
    End Sub

    ''' <summary>
    ''' Opens the repayment template from user settings; the result of document creation is not
    ''' acted on, and an empty setting shows a notice instead.
    ''' </summary>
    Private Sub btnRepayMortgage_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim templateUsed As String
        templateUsed = crm.GlobalApp.User.GetValue("RepayMortgageTemplate", "")
        If templateUsed <> "" Then
            'Document referral
            If crm.GlobalApp.CreateDocFromRef(templateUsed) Then
            End If
        Else
            crmDBA.DataAccess.MsgBox("No Template selected", MsgBoxStyle.Information, "The Key")

        End If
    End Sub


End Class
