Imports crmDBA
Imports crmDBA.ClientDataSet
Imports crmDBA.SystemInfo.UserSettings

Namespace FactFindNew

''' <summary>
''' The Financials page of the fact find: each applicant's income, credit history and proof of
''' income, the monthly commitments and outgoings, and the budget left for the new mortgage. The
''' details behind the buttons are kept by the Income Details, Credit History, Commitments and
''' Budget Planner screens.
''' </summary>
Public Class Financials
    Implements IFieldBinding

    ''' <summary>
    ''' Nothing until LoadData; IsComplete, SaveData, CreditHistoryValid and the option handlers
    ''' check for this before using it.
    ''' </summary>
    Protected m_ClientData As Client
    ''' <summary>
    ''' Always the first Client2 row, so LoadData expects that table to have at least one row.
    ''' </summary>
    Protected m_Client2 As Client2Row
    ''' <summary>
    ''' The mortgage fact-find row; only the proof-of-income answers are read from and saved to it.
    ''' </summary>
    Protected m_ffMort As ffMortgageRow

    ''' <summary>
    ''' Empty until the host sets FactFindType; PanelMort.Visible, and through it the mandatory
    ''' rules, follow from this value.
    ''' </summary>
    Private m_FactFindType As String = String.Empty
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' True while values are put on screen, so the change handlers do not report them back.
    ''' </summary>
    Private mBinding As Boolean = False
    ''' <summary>
    ''' A variant that runs its own set-up after loading passes True, so LoadData leaves it out.
    ''' </summary>
    Private m_blnInherited As Boolean

    ''' <summary>
    ''' FieldChange shares this page's net monthly income with other pages; the other events tell
    ''' the host to revalidate, that the budget planner is opening, or that a current mortgage was
    ''' created.
    ''' </summary>
    Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange
    Public Event FactFindControlValidating()
    Public Event BudgetPlannerStarted()
    Public Event CurrentMortCreated()

#Region " Constructors "

    Public Sub New()
        ' The plain constructor builds the base page, so LoadData runs the base set-up itself.
        Me.New(False)
    End Sub

    Public Sub New(ByVal pblnInherited As Boolean)
        MyBase.New()
        InitializeComponent()
        ' Must be set before LoadData, which reads it to decide whether to run the set-up methods.
        m_blnInherited = pblnInherited
    End Sub

#End Region

#Region " Properties "

    Public Property FactFindType() As String
        Get
            Return m_FactFindType
        End Get
        Set(ByVal Value As String)
            ' A Nothing value is ignored, keeping the previous type and panel visibility.
            If Value Is Nothing Then Exit Property
            m_FactFindType = Value
            ' The mortgage questions (proof of income and credit history) are asked only for a
            ' mortgage or secured loan case.
            PanelMort.Visible = FormValidate.IsMortgage(m_FactFindType) OrElse FormValidate.IsSecuredLoan(m_FactFindType)
            ' Mandatory status reads PanelMort.Visible and m_ClientData.isJoint, so it is
            ' recomputed after the visibility change, but only once a client is loaded.
            If m_ClientData IsNot Nothing Then InitializeMandatoryStatus()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The detail buttons stay usable; their screens open read-only.
            ScreenUtils.SetReadOnly(mReadOnly, Me, btnIncome, btnAdverse, btnCommits, btnPlanner)
        End Set
    End Property

    ''' <summary>
    ''' False while no client is loaded.
    ''' </summary>
    Public Overridable ReadOnly Property IsComplete() As Boolean
        Get
            If m_ClientData Is Nothing Then Return False
            ' Both checks are needed. Example: applicant 1 answers yes to credit issues, every
            ' mandatory field is filled and no Credit History answer exists, so IsValid is True
            ' but CreditHistoryValid is False and the page is not complete.
            mandatoryExtenderFinancials.ValidateAll()
            Return mandatoryExtenderFinancials.IsValid And CreditHistoryValid()
        End Get
    End Property

    Private ReadOnly Property IsScreenReadOnly() As Boolean
        Get
            ' Reads m_ClientData, so it needs LoadData to have run; any one of the three flags
            ' opens the detail screens read-only.
            Return mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        End Get
    End Property

#End Region

#Region " Load and save "

    Public Overridable Overloads Sub LoadData(ByRef pobjClientData As Client)
        m_ClientData = pobjClientData
        ' Throws if the Client2 table has no rows.
        m_Client2 = CType(m_ClientData.DB.Client2.Rows(0), Client2Row)
        m_ffMort = m_ClientData.MortgageFactFindRow()

        ' While mBinding is True, BindField and the net-income Leave handler do nothing, so the
        ' values loaded here are not sent out as FieldChange.
        mBinding = True
        ' A null column becomes a Nothing value, which leaves the box empty instead of showing
        ' zero.
        numGrossIncome1.Value = If(m_Client2.IsTotalIncomePANull, Nothing, CType(m_Client2.TotalIncomePA, Double?))
        numGrossIncome2.Value = If(m_Client2.IsTotalIncomePA_2Null, Nothing, CType(m_Client2.TotalIncomePA_2, Double?))
        numTotalNetIncome1.Value = If(m_Client2.IsTotalNetIncomePerMonthNull, Nothing, CType(m_Client2.TotalNetIncomePerMonth, Double?))
        numTotalNetIncome2.Value = If(m_Client2.IsTotalNetIncomePerMonth_2Null, Nothing, CType(m_Client2.TotalNetIncomePerMonth_2, Double?))
        numMonthlyOutgoings.Value = If(m_Client2.IsBudget_TotalOutgoingsNull, Nothing, CType(m_Client2.Budget_TotalOutgoings, Double?))
        numBudgetAvail.Value = If(m_Client2.IsBudget_NewMortgageNull, Nothing, CType(m_Client2.Budget_NewMortgage, Double?))
        ' The commitment totals are computed from the commitment rows each time; SaveData never
        ' writes them back.
        numCommits1.Value = m_ClientData.CalcCommits(1)
        numCommits2.Value = m_ClientData.CalcCommits(2)

        ' A null answer leaves the option control as it was; no value is cleared.
        If Not m_Client2.IsPrev_Credit_issues_1Null Then optAdverse1.SetValue(m_Client2.Prev_Credit_issues_1)
        If Not m_Client2.IsPrev_Credit_issues_2Null Then optAdverse2.SetValue(m_Client2.Prev_Credit_issues_2)
        ' The proof-of-income columns are read by name from the untyped Item, so DBNull is tested
        ' before CStr.
        If Not IsDBNull(m_ffMort.Item("Prove_Income_1")) Then optProveIncome1.SetValue(CStr(m_ffMort.Item("Prove_Income_1")))
        If Not IsDBNull(m_ffMort.Item("Prove_Income_2")) Then optProveIncome2.SetValue(CStr(m_ffMort.Item("Prove_Income_2")))
        mBinding = False

        ' The second applicant's answers can only be given for a joint client.
        Dim blnJoint As Boolean = m_ClientData.isJoint
        numGrossIncome2.Enabled = blnJoint
        numTotalNetIncome2.Enabled = blnJoint
        numCommits2.Enabled = blnJoint
        optAdverse2.Enabled = blnJoint
        optProveIncome2.Enabled = blnJoint

        ' A variant that passed True skips both calls, and InitializeFinancialsControl runs before
        ' InitializeMandatoryStatus. AdverseChanged still runs for every page.
        If Not m_blnInherited Then
            InitializeFinancialsControl()
            InitializeMandatoryStatus()
        End If
        AdverseChanged()
        If m_ClientData.ClientReadOnly Then Me.ReadOnly = True
    End Sub

    ''' <summary>
    ''' The fact-find type only matters to a variant; the base loads the same page for every type.
    ''' </summary>
    Public Overridable Overloads Sub LoadData(ByRef pobjClientData As Client, ByVal pobjLanvalorFactFindType As Lanvalor.FactFindType)
        ' The fact-find type argument is ignored here; the base page loads the same way for every
        ' type.
        LoadData(pobjClientData)
    End Sub

    Public Overridable Sub SaveData()
        ' With no client loaded there is nothing to save, so SaveData can be called safely before
        ' LoadData.
        If m_ClientData Is Nothing Then Exit Sub
        ' Each box's text goes into its Client2 column; the proof-of-income answers at the end go
        ' to the mortgage fact-find row instead.
        DataAccess.updateNumeric(m_Client2, "TotalIncomePA", numGrossIncome1.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "TotalIncomePA_2", numGrossIncome2.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "TotalNetIncomePerMonth", numTotalNetIncome1.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "TotalNetIncomePerMonth_2", numTotalNetIncome2.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_TotalOutgoings", numMonthlyOutgoings.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_NewMortgage", numBudgetAvail.ValueAsText)
        optAdverse1.SaveValue(m_Client2, "Prev_Credit_issues_1")
        optAdverse2.SaveValue(m_Client2, "Prev_Credit_issues_2")
        optProveIncome1.SaveValue(m_ffMort, "Prove_Income_1")
        optProveIncome2.SaveValue(m_ffMort, "Prove_Income_2")
    End Sub

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        ' This is also the echo guard: numTotalNetIncome_Leave sets mBinding before raising
        ' FieldChange, so a value the host sends straight back is ignored.
        If mBinding Then Exit Sub
        ' Net monthly income is the only field this page takes from other pages.
        If pobjFieldBinding <> FieldBinding.NetMonthlyIncome Then Exit Sub
        mBinding = True
        ' Text that is not a number, Nothing included, clears the box. Example: "1500" shows 1500,
        ' while "abc" leaves the box empty.
        Dim objValue As Double? = If(IsNumeric(pobjValue), CDbl(pobjValue), Nothing)
        ' Any other applicant number, such as FFControl.Mortgage (0), changes no box.
        If pintApplicant = 1 Then numTotalNetIncome1.Value = objValue
        If pintApplicant = 2 Then numTotalNetIncome2.Value = objValue
        mBinding = False
    End Sub

#End Region

#Region " Set-up "

    ''' <summary>
    ''' The bank questions belong to a variant; the base page hides them.
    ''' </summary>
    Protected Overridable Sub InitializeFinancialsControl()
        lblBank.Visible = False
        cboApp1Bank.Visible = False
        cboApp2Bank.Visible = False
        lblBankOther.Visible = False
        txtApp1BankOther.Visible = False
        txtApp2BankOther.Visible = False
    End Sub

    ''' <summary>
    ''' Each applicant's income is required; the mortgage questions are required while they are
    ''' shown. The second applicant counts only for a joint client.
    ''' </summary>
    Protected Overridable Sub InitializeMandatoryStatus()
        ' Each control is registered for this single version, read from the current user's
        ' settings.
        Dim oVersion As eCDversion = GlobalApp.User.UserSettings.GetCDversion
        Dim blnJoint As Boolean = m_ClientData.isJoint
        ' Follows FactFindType, so the mortgage questions become mandatory only while their panel
        ' is shown.
        Dim blnMort As Boolean = PanelMort.Visible

        SetMandatoryStatus(numGrossIncome1, Me, True, oVersion)
        SetMandatoryStatus(numTotalNetIncome1, GroupBox1, True, oVersion)
        SetMandatoryStatus(optAdverse1, PanelMort, blnMort, oVersion)
        SetMandatoryStatus(optProveIncome1, PanelMort, blnMort, oVersion)

        ' Example: a single client on a mortgage case gets applicant 1's four fields mandatory and
        ' none of applicant 2's.
        SetMandatoryStatus(numGrossIncome2, Me, blnJoint, oVersion)
        SetMandatoryStatus(numTotalNetIncome2, GroupBox1, blnJoint, oVersion)
        SetMandatoryStatus(optAdverse2, PanelMort, blnMort And blnJoint, oVersion)
        SetMandatoryStatus(optProveIncome2, PanelMort, blnMort And blnJoint, oVersion)
    End Sub

    Protected Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean, ByVal oVersion As eCDversion)
        ' Every control gets the same icon style and version; only its container and mandatory
        ' flag differ.
        mandatoryExtenderFinancials.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderFinancials.SetClients(pobjControl, New eCDversion() {oVersion})
        mandatoryExtenderFinancials.SetContainer(pobjControl, pobjContainer)
        mandatoryExtenderFinancials.SetMandatory(pobjControl, pblnMandatory)
    End Sub

#End Region

#Region " Validation "

    ''' <summary>
    ''' An applicant who reports credit problems must give their details: at least one answer of
    ''' the Credit History screen for that applicant.
    ''' </summary>
    Protected Overridable Function CreditHistoryValid() As Boolean
        If m_ClientData Is Nothing Then Return False
        ' Applicant 2's answer counts only for a joint client, so a leftover yes on a single
        ' client does not block completion.
        If optAdverse1.GetValue AndAlso Not HasCreditHistory(1) Then Return False
        If m_ClientData.isJoint AndAlso optAdverse2.GetValue AndAlso Not HasCreditHistory(2) Then Return False
        Return True
    End Function

    Private Function HasCreditHistory(ByVal pintApplicant As Integer) As Boolean
        ' Column names are built from a prefix and the applicant number, for example "Prev_CCJ_2".
        ' Any non-empty value counts, a stored "No" included, because only emptiness is tested.
        For Each strColumn As String In New String() {"Prev_Mortgage_Refused_", "Prev_CCJ_", "Prev_Bankrupt_", "Prev_Arrears_"}
            Dim objValue As Object = m_Client2.Item(strColumn & pintApplicant.ToString)
            If Not IsDBNull(objValue) AndAlso CStr(objValue) <> String.Empty Then Return True
        Next
        Return False
    End Function

    Protected Sub mandatoryExtenderFinancials_ControlValidating() Handles mandatoryExtenderFinancials.ControlValidating
        ' Passes the extender's validation on to the host under the page's own event.
        RaiseEvent FactFindControlValidating()
    End Sub

#End Region

#Region " Handlers "

    Private Sub AdverseChanged()
        ' The button is needed only when some applicant reports credit issues; for a single
        ' client, applicant 2's answer is ignored.
        btnAdverse.Enabled = optAdverse1.GetValue Or (m_ClientData.isJoint AndAlso optAdverse2.GetValue)
    End Sub

    Private Sub optAdverse_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optAdverse1.ValueChanged, optAdverse2.ValueChanged
        ' Before LoadData there is no client to test against, so a value change is ignored.
        If m_ClientData Is Nothing Then Exit Sub
        AdverseChanged()
        RaiseEvent FactFindControlValidating()
    End Sub

    Private Sub numTotalNetIncome_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTotalNetIncome1.Leave, numTotalNetIncome2.Leave
        ' Setting mBinding around the raise stops BindField from taking back a value the host
        ' echoes during the event.
        If mBinding Then Exit Sub
        mBinding = True
        ' Any sender other than numTotalNetIncome1 is treated as applicant 2, which also holds
        ' when the handler is called directly.
        Dim intApplicant As Integer = If(sender Is numTotalNetIncome1, 1, 2)
        RaiseEvent FieldChange(Me, intApplicant, FieldBinding.NetMonthlyIncome, CType(sender, NumberBox).ValueAsText, System.Type.GetType("System.Double"))
        mBinding = False
    End Sub

    Private Sub btnIncome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncome.Click
        Using objIncome As New IncomeDetails
            objIncome.LoadData(m_ClientData)
            objIncome.ReadOnly = IsScreenReadOnly
            ' Exit Sub inside Using still disposes the dialog, and a cancelled income screen
            ' leaves the page unchanged.
            If objIncome.ShowDialog() <> DialogResult.OK Then Exit Sub
        End Using
        ' The totals the income screen worked out are shown here.
        numGrossIncome1.Value = If(m_Client2.IsTotalIncomePANull, Nothing, CType(m_Client2.TotalIncomePA, Double?))
        numGrossIncome2.Value = If(m_Client2.IsTotalIncomePA_2Null, Nothing, CType(m_Client2.TotalIncomePA_2, Double?))
        numTotalNetIncome1.Value = If(m_Client2.IsTotalNetIncomePerMonthNull, Nothing, CType(m_Client2.TotalNetIncomePerMonth, Double?))
        numTotalNetIncome2.Value = If(m_Client2.IsTotalNetIncomePerMonth_2Null, Nothing, CType(m_Client2.TotalNetIncomePerMonth_2, Double?))
        ' The Leave handler is called directly so that other pages get the new net incomes as if
        ' the user had left each box; applicant 2's value is sent even for a single client.
        numTotalNetIncome_Leave(numTotalNetIncome1, Nothing)
        numTotalNetIncome_Leave(numTotalNetIncome2, Nothing)
        RaiseEvent FactFindControlValidating()
    End Sub

    Private Sub btnAdverse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdverse.Click
        ' The credit history screen saves into the client data itself; the page only revalidates
        ' afterwards.
        Using objAdverse As New Adverse(m_ClientData, IsScreenReadOnly)
            objAdverse.ShowDialog()
        End Using
        RaiseEvent FactFindControlValidating()
    End Sub

    Protected Overridable Sub btnCommits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCommits.Click
        Using objCommitments As New Commitments(m_ClientData)
            ' The totals are read back however the dialog closed, because each commitment is saved
            ' to the table as soon as its own screen closes with OK.
            objCommitments.ShowDialog()
            numCommits1.Value = objCommitments.GetApp1Commits()
            numCommits2.Value = objCommitments.GetApp2Commits()
        End Using
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' The planner saves as it closes. A current mortgage it had to create is reported so that the
    ''' Current Mortgage page can list it.
    ''' </summary>
    Private Sub btnPlanner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlanner.Click
        ' Raised before the planner opens, so the host hears of it first.
        RaiseEvent BudgetPlannerStarted()
        Using objBudget As New Budget(m_ClientData, IsScreenReadOnly)
            objBudget.ShowDialog()
            If objBudget.CurrentMortCreated Then RaiseEvent CurrentMortCreated()
        End Using
        ' Only the outgoings total is read back from Client2 after the planner has saved.
        numMonthlyOutgoings.Value = If(m_Client2.IsBudget_TotalOutgoingsNull, Nothing, CType(m_Client2.Budget_TotalOutgoings, Double?))
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Empty in the base page, whose bank controls are hidden; a variant that shows them overrides
    ''' these handlers.
    ''' </summary>
    Protected Overridable Sub cboApp1Bank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboApp1Bank.SelectedIndexChanged
    End Sub

    Protected Overridable Sub cboApp2Bank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboApp2Bank.SelectedIndexChanged
    End Sub

#End Region

End Class
End Namespace
