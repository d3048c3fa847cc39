' A user control that collects income protection answers for one or two applicants and shows,
' hides, enables or disables the follow-up inputs as each answer changes. The constructor wires
' one handler per question, and each handler recomputes the state of both applicant columns from
' scratch. The handlers combine the control's own read-only flag with the client's two read-only
' flags, so a follow-up input never becomes editable on a read-only screen. ClientData must be
' assigned before the control loads and before the handlers can do anything, because the load
' routine and every handler return early while it is Nothing.
Imports crm.FactFindNew.Sky.Life
Imports crmCommon.Links
Imports GalnoRix.Intergration

Namespace FactFindNew.Insurance.Sesame
Public Class IncomeProtection

#Region "Member variables"

    ''' <summary>
    ''' Screen-level read-only flag kept by the ReadOnly property. Every handler ORs it with the
    ''' client's flags whenever it recalculates which controls are enabled.
    ''' </summary>
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' Client record behind the screen. While it is Nothing, every handler and the load routine
    ''' return without touching any control.
    ''' </summary>
    Private m_ClientData As crmDBA.Client

#End Region
    ''' <summary>
    ''' ctor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Each pair of per-applicant controls shares one handler. The handler ignores the sender
        ' and re-evaluates both applicants, so either control changing refreshes both columns.
        AddHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler
        AddHandler optWorkIncome1.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler
        AddHandler optWorkIncome2.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler
        AddHandler cboBasis1.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
        AddHandler cboBasis2.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
        AddHandler optGura1.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
        AddHandler optGura2.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
    End Sub
#Region "Screen stuff"

#Region "Who is the protection for?"
    ''' <summary>
    ''' Handle the chnage to protected person selection
    ''' </summary>
    Private Sub ProtectForComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' No client means there are no read-only flags to consult, so the layout is left as it is.
        If m_ClientData Is Nothing Then Return
        With Me
            ' Read-only if any of the three sources says so. For example, an editable screen on a
            ' read-only sale still yields True.
            Dim blnReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly

            ' Matches the exact display text. Any other text, including an empty selection, falls
            ' through and leaves both group boxes where they were.
            Select Case .cboProtectFor.Text
                Case "1st App"
                    .gbxApplicant2.Visible = False
                    .gbxApplicant2.Enabled = False
                    ' A single visible applicant is moved to x=329, so either applicant's box
                    ' occupies the same slot when shown alone.
                    .gbxApplicant1.Location = New System.Drawing.Point(329, 3)
                    .gbxApplicant1.Visible = True
                    .gbxApplicant1.Enabled = Not blnReadOnly
                    .gbxApplicant1.Text = "Applicant 1"
                Case "2nd App"
                    .gbxApplicant1.Visible = False
                    .gbxApplicant1.Enabled = False
                    .gbxApplicant2.Location = New System.Drawing.Point(329, 3)
                    .gbxApplicant2.Visible = True
                    .gbxApplicant2.Enabled = Not blnReadOnly
                    .gbxApplicant2.Text = "Applicant 2"
                Case "Joint"
                    .gbxApplicant2.Visible = False
                    .gbxApplicant2.Enabled = False
                    ' Joint cover reuses applicant 1's box under a joint caption, placed at x=325
                    ' rather than 329, while applicant 2's box stays hidden.
                    .gbxApplicant1.Location = New System.Drawing.Point(325, 3)
                    .gbxApplicant1.Visible = True
                    .gbxApplicant1.Enabled = Not blnReadOnly
                    .gbxApplicant1.Text = "Joint Applicants"
                Case "Both"
                    .gbxApplicant1.Location = New System.Drawing.Point(329, 3)
                    .gbxApplicant1.Visible = True
                    .gbxApplicant1.Enabled = Not blnReadOnly
                    .gbxApplicant1.Text = "Applicant 1"
                    ' With both applicants, box 2 sits beside box 1, at x=533 against 329.
                    .gbxApplicant2.Location = New System.Drawing.Point(533, 3)
                    .gbxApplicant2.Visible = True
                    .gbxApplicant2.Enabled = Not blnReadOnly
                    .gbxApplicant2.Text = "Applicant 2"
            End Select
        End With
    End Sub
#End Region

#Region "If you are unable to work will you be receiving any income?"
    ''' <summary>
    ''' Handle value changed
    ''' </summary>
    Private Sub WorkIncomeOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        If m_ClientData Is Nothing Then Return
        With Me
            Dim blnReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly

            ' An applicant counts as answering Yes only when the value is True and the state is
            ' not DBNull, so an unanswered option counts as No. The shared labels show when either
            ' applicant answered Yes. For example, applicant 1 Yes and applicant 2 unanswered show
            ' the labels and applicant 1's inputs but hide applicant 2's.
            .lblIncome.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                        (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .lblIncome.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                            (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            ' Read-only can only switch Enabled off; it never touches Visible. A read-only screen
            ' therefore still displays the follow-up answers, just locked.
            If .lblIncome.Enabled Then .lblIncome.Enabled = Not blnReadOnly

            .lblIncomeLength.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                        (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .lblIncomeLength.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                        (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .lblIncomeLength.Enabled Then .lblIncomeLength.Enabled = Not blnReadOnly

            .lblIncomeSource.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                            (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .lblIncomeSource.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value) OrElse _
                                            (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .lblIncomeSource.Enabled Then .lblIncomeSource.Enabled = Not blnReadOnly

            ' Per-applicant inputs depend only on that applicant's own answer, unlike the shared
            ' labels above, which need either one.
            .numIncome1.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            .numIncome1.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            If .numIncome1.Enabled Then .numIncome1.Enabled = Not blnReadOnly

            .numIncomeLength1.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            .numIncomeLength1.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            If .numIncomeLength1.Enabled Then .numIncomeLength1.Enabled = Not blnReadOnly

            .lblMonths1.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            .lblMonths1.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            If .lblMonths1.Enabled Then .lblMonths1.Enabled = Not blnReadOnly

            .txtIncomeSource1.Visible = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            .txtIncomeSource1.Enabled = (.optWorkIncome1.GetValue And Not .optWorkIncome1.GetState Is System.DBNull.Value)
            If .txtIncomeSource1.Enabled Then .txtIncomeSource1.Enabled = Not blnReadOnly

            ' The same rule for applicant 2's inputs, driven solely by optWorkIncome2.
            .numIncome2.Visible = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .numIncome2.Enabled = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .numIncome2.Enabled Then .numIncome2.Enabled = Not blnReadOnly

            .numIncomeLength2.Visible = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .numIncomeLength2.Enabled = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .numIncomeLength2.Enabled Then .numIncomeLength2.Enabled = Not blnReadOnly

            .lblMonths2.Visible = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .lblMonths2.Enabled = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .lblMonths2.Enabled Then .lblMonths2.Enabled = Not blnReadOnly

            .txtIncomeSource2.Visible = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            .txtIncomeSource2.Enabled = (.optWorkIncome2.GetValue And Not .optWorkIncome2.GetState Is System.DBNull.Value)
            If .txtIncomeSource2.Enabled Then .txtIncomeSource2.Enabled = Not blnReadOnly

        End With

    End Sub
#End Region

#Region "What basis of cover?"
    ''' <summary>
    ''' Handle the change to the basis of cover
    ''' </summary>
    Private Sub BasisComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
        If m_ClientData Is Nothing Then Return
        With Me
            Dim blnReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly

            ' The shared label appears if either applicant's basis text is exactly "Increasing".
            ' Any other text hides it.
            .lblIncrease.Visible = (.cboBasis1.Text = "Increasing") OrElse (.cboBasis2.Text = "Increasing")
            .lblIncrease.Enabled = (.cboBasis1.Text = "Increasing") OrElse (.cboBasis2.Text = "Increasing")
            If .lblIncrease.Enabled Then .lblIncrease.Enabled = Not blnReadOnly

            ' Each increase combo follows only its own applicant's basis. For example, basis 1
            ' "Increasing" with basis 2 "Level" shows cboIncrease1 and hides cboIncrease2.
            .cboIncrease1.Visible = (.cboBasis1.Text = "Increasing")
            .cboIncrease1.Enabled = (.cboBasis1.Text = "Increasing")
            If .cboIncrease1.Enabled Then .cboIncrease1.Enabled = Not blnReadOnly

            .cboIncrease2.Visible = (.cboBasis2.Text = "Increasing")
            .cboIncrease2.Enabled = (.cboBasis2.Text = "Increasing")
            If .cboIncrease2.Enabled Then .cboIncrease2.Enabled = Not blnReadOnly

        End With

    End Sub
#End Region

#Region "Do you want the certainty of knowing the cost of cover will not change throughout the term?"
    ''' <summary>
    ''' Handle the value changed event
    ''' </summary>
    Private Sub GuraOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        If m_ClientData Is Nothing Then Return
        With Me
            Dim blnReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly

            ' The logic is inverted compared with the income question. The premium-increase
            ' controls appear only when the answer is an explicit No: the value is False and the
            ' state is not DBNull. An unanswered option hides them.
            .lblPremiumIncrease.Visible = (Not .optGura1.GetValue And Not .optGura1.GetState Is System.DBNull.Value) OrElse _
                                            (Not .optGura2.GetValue And Not .optGura2.GetState Is System.DBNull.Value)
            .lblPremiumIncrease.Enabled = (Not .optGura1.GetValue And Not .optGura1.GetState Is System.DBNull.Value) OrElse _
                                            (Not .optGura2.GetValue And Not .optGura2.GetState Is System.DBNull.Value)
            If .lblPremiumIncrease.Enabled Then .lblPremiumIncrease.Enabled = Not blnReadOnly

            ' Applicant 1's premium-increase option depends only on optGura1 and is enabled only
            ' when that answer is No and the screen is not read-only.
            .optPremiumIncrease1.Visible = (Not .optGura1.GetValue And Not .optGura1.GetState Is System.DBNull.Value)
            .optPremiumIncrease1.Enabled = (Not .optGura1.GetValue And Not .optGura1.GetState Is System.DBNull.Value)
            If .optPremiumIncrease1.Enabled Then .optPremiumIncrease1.Enabled = Not blnReadOnly

            .optPremiumIncrease2.Visible = (Not .optGura2.GetValue And Not .optGura2.GetState Is System.DBNull.Value)
            .optPremiumIncrease2.Enabled = (Not .optGura2.GetValue And Not .optGura2.GetState Is System.DBNull.Value)
            If .optPremiumIncrease2.Enabled Then .optPremiumIncrease2.Enabled = Not blnReadOnly

        End With

    End Sub
#End Region

#End Region

#Region "Properties expose on the current user control"

    ''' <summary>
    ''' Set the read only state of the screen - also store the state for if/when the
    ''' underlying data state changes.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored before it is applied, so later handler runs see the new value
            ' when they recompute Enabled states.
            mReadOnly = Value
            'not much to do - too many bindings to change - use ScreenUtils to set ReadOnlyState
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    ''' <summary>
    ''' Property
    ''' </summary>
    Public Property ClientData() As crmDBA.Client
        Get
            Return m_ClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            ' Assigning the client does not re-run any handler. Control states catch up only on
            ' the next change event, and Load uses whatever value is set at that moment.
            m_ClientData = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Handle user control being loaded
    ''' </summary>
    Private Sub IncomeProtection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If ClientData is assigned after the control has loaded, the sales info assignments and
        ' quote button visibility below are never applied.
        If m_ClientData Is Nothing Then Return

        ' All four material-facts and hazardous-pursuits option controls receive the same current
        ' sales info UID, whichever applicant they belong to.
        optMoreMaterialFacts1.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        optMoreHazadousPursuits1.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

        optMoreMaterialFacts2.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        optMoreHazadousPursuits2.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

        ' The button is visible only when the local flag and the controller check are both True.
        ' VB's And is not short-circuiting, so the controller is consulted even when the flag is
        ' False, and it is called again for the second button.
        ButtonQuote1.Visible = ( _
              _ShowIntegrationButtons _
        And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.IncomeProtection, m_ClientData) _
            )
        ButtonQuote2.Visible = ( _
                      _ShowIntegrationButtons _
                And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.IncomeProtection, m_ClientData) _
                    )
    End Sub


    'Integration stuff--------------------------------------------------------------------------------------------
    Dim _ShowIntegrationButtons As Boolean = True
    ''' <summary>
    ''' Only Load reads this value, so changing it after the control has loaded does not change
    ''' either quote button's visibility.
    ''' </summary>
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

End Class
End Namespace
