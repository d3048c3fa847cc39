' A Windows Forms user control for a new mortgage fact-find section that takes loan amount and
' term values through the IFieldBinding interface. It registers its mandatory fields with a
' mandatory extender, each with its container, and sets the property-details fields through the
' embedded MortProperty control. It hides a fixed group of equity-savings, cost-of-moving and
' buying-reason controls, and it exposes a read-only switch that is applied to every child
' control.
Imports crm.FactFindNew.Lanvalor
Imports crm.Intergration

Namespace FactFindNew
Partial Public Class NewMortgage
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding

#Region " Controls "

#End Region

#Region " Members "
    ''' <summary>
    ''' Set only by the Boolean constructor; the parameterless constructor leaves it False.
    ''' </summary>
    Private m_bCalledFromBase As Boolean = False
#End Region

#Region " Events "

#Region "--- New Events ---"
    Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements crm.FactFindNew.IFieldBinding.FieldChange
#End Region

#Region "Binding code"
    ''' <summary>
    ''' A value that cannot convert raises InvalidCastException, which clears the control; other
    ''' conversion failures, such as an OverflowException from CInt, are not caught here.
    ''' </summary>
    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        ' Only the loan amount and the term are taken from the binding; every other field
        ' value is ignored.
        Select Case pobjFieldBinding
            Case FieldBinding.LoanAmount
                Try
                    numLoanAmount.Value = CDbl(pobjValue)
                Catch ex As InvalidCastException
                    numLoanAmount.Value = Nothing
                End Try
            Case FieldBinding.LoanTerm
                Try
                    ' CInt rounds halves to the nearest even number, so a bound term of 24.5 gives
                    ' 24 and 25.5 gives 26.
                    numTerm.Value = CInt(pobjValue)
                Catch ex As InvalidCastException
                    numTerm.Value = Nothing
                End Try
        End Select
    End Sub
#End Region

#Region " ControlValidating "
#End Region

#End Region

#Region " Constructors "

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal bCalledFromBase As Boolean)
        ' Chaining to the parameterless constructor runs InitializeComponent before the flag is
        ' stored.
        Me.New()
        m_bCalledFromBase = bCalledFromBase
    End Sub

#End Region

#Region " Methods "

    Protected Overridable Sub InitializeMandatoryStatus()

        SetMandatoryStatus(cboLoanType, TabPage1, True)
        SetMandatoryStatus(numHouseAmount, TabPage1, True)
        SetMandatoryStatus(numLoanAmount, TabPage1, True)
        SetMandatoryStatus(numTerm, TabPage1, True)
        SetMandatoryStatus(optAddBorrow, TabPage1, True)
        SetMandatoryStatus(txtAddAmount, pnlAddBorrow, True)
        SetMandatoryStatus(txtAddReason, pnlAddBorrow, True)
        SetMandatoryStatus(numDeposit, TabPage1, True)

        ' The deposit source is judged once, on the deposit value at the time this runs: a deposit
        ' of 0 or no value leaves it optional, and 5000 makes it mandatory. A later change to the
        ' deposit does not update it unless this method runs again.
        If numDeposit.HasValue AndAlso numDeposit.ValueAsDouble > 0 Then
            SetMandatoryStatus(txtDepsitSource, TabPage1, True)
        Else
            SetMandatoryStatus(txtDepsitSource, TabPage1, False)
        End If

        SetMandatoryStatus(txtValuation, PanelValuation, True)
        SetMandatoryStatus(txtSecLoanReason, pnlSecuredLoan, True)

        'Property Details Control
        MortProperty.pAddress.IsRequired = True
        ' Property-details fields go through MortProperty's own SetMandatoryStatus rather than
        ' this control's extender.
        MortProperty.SetMandatoryStatus(MortProperty.YearBuilt, True, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        MortProperty.SetMandatoryStatus(MortProperty.Bedrooms, True, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        MortProperty.SetMandatoryStatus(MortProperty.PropType, True, crmDBA.SystemInfo.UserSettings.eCDversion.All)

        SetMandatoryStatus(cboTenure, TabProperty, True)
        SetMandatoryStatus(txtLease, PanelLease, True)

        SetMandatoryStatus(OptPropNonStd, TabProperty, True)
        SetMandatoryStatus(optSharedOwner, TabProperty, True)
        SetMandatoryStatus(optOnlyProp, TabProperty, True)

        SetMandatoryStatus(optMainRes, PanelMoreProp, True)
        SetMandatoryStatus(optOthMort, PanelMoreProp, True)
        SetMandatoryStatus(optClearOthMort, PanelMoreProp, True)
        SetMandatoryStatus(optMainRes, PanelMoreProp, True)

        '' Pink Mortgage Controls ''
        SetMandatoryStatus(txtExpectedIncome, pnlPink, True)
        ' When isPink is False, the tenant field's mandatory state is left as it was, not set to
        ' False.
        If GlobalApp.User.UserSettings.isPink Then
            SetMandatoryStatus(txtTenant, pnlPink, True)
        End If

        SetMandatoryStatus(txtFlatFloor, pnlPink, True)
        SetMandatoryStatus(txtStoreys, pnlPink, True)
        SetMandatoryStatus(optExLA, pnlPink, True)
        SetMandatoryStatus(optNewBuild, pnlPink, True)
        SetMandatoryStatus(optAboveCP, pnlPink, True)
        SetMandatoryStatus(txtBusType, pnlPink, True)

    End Sub

    ''' <summary>
    ''' Each flagged control gets the right-hand icon alert style and applies to all client versions;
    ''' the container is passed through to the extender with the control.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As System.Windows.Forms.Control, ByVal pobjContainer As System.Windows.Forms.Control, ByVal pblnMandatory As Boolean)

        ' A False call still sets the style, clients and container, so the control stays
        ' registered and only its mandatory flag is switched off, as the optional deposit-source
        ' case needs.
        mandatoryExtenderNewMortgage.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderNewMortgage.SetClients(pobjControl, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        mandatoryExtenderNewMortgage.SetContainer(pobjControl, pobjContainer)
        mandatoryExtenderNewMortgage.SetMandatory(pobjControl, pblnMandatory)

    End Sub

    ''' <summary>
    ''' The controls are disabled as well as hidden, so making one visible again still leaves it
    ''' closed to input until it is also enabled.
    ''' </summary>
    Private Sub InitializeNewMortgageControl()
        lblEquitySavings.Visible = False
        lblEquitySavings.Enabled = False

        txtEquitySavingsAvailable.Visible = False
        txtEquitySavingsAvailable.Enabled = False

        btnCostOfMovingAnalysis.Enabled = False
        btnCostOfMovingAnalysis.Visible = False

        txtCostOfMoving.Enabled = False
        txtCostOfMoving.Visible = False

        lblCostOfMoving.Enabled = False
        lblCostOfMoving.Visible = False

        lbl40PercentQuestion.Enabled = False
        lbl40PercentQuestion.Visible = False

        opt40PercentQuestion.Enabled = False
        opt40PercentQuestion.Visible = False

        lblMainReasonForBuying.Enabled = False
        lblMainReasonForBuying.Visible = False

        txtMainReasonForBuying.Enabled = False
        txtMainReasonForBuying.Visible = False
    End Sub

    Public Overridable Sub LoadData(ByRef ClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As Lanvalor.FactFindType)

    End Sub

#End Region

#Region " Fields "
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValueAttribute(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The field is assigned before the call below, so the getter passes the new value on.
            ' The whole control is reapplied on every set, even when the value is unchanged.
            mReadOnly = Value
            ScreenUtils.SetReadOnly([ReadOnly], Me)
        End Set
    End Property

    Private _ShowIntegrationButtons As Boolean = True
    ''' <summary>
    ''' A plain stored flag defaulting to True; setting it changes no control in this class.
    ''' </summary>
    Protected Friend Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

#End Region

End Class
End Namespace
