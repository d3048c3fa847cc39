' Keeps an affordability form and an AffordabilityCalculator in step, and exchanges shared
' fact-find fields with the rest of the application. User edits flow from the form's text boxes
' through ValueChanged or ValueChangedOnLeave into calculator properties, and some of them are
' raised outward as FieldChange. Values arriving from elsewhere come in through BindField and are
' written into the boxes. The calculator's change events flow back to fill the summary boxes. The
' mBindingInProgress flag, set while FieldChange is raised, makes BindField ignore values echoed
' back in that time; construct, then LoadData, and Dispose to detach the form handlers.
Option Explicit On

Imports crm.MortgageCalculator
Imports crm.NumericTextBox
Imports crm.NumericTextBox.NumericTextBox
Imports crmDBA.ClientDataSet
Imports crmDBA.SystemInfo
Namespace FactFindNew
    ''' <summary>
    ''' Mandatory-field rules are decided once in the constructor from the client's initial position
    ''' and joint status; LoadData does not revisit them.
    ''' </summary>
    Public Class AffordabilityController
        Implements IDisposable, IFieldBinding

        ''' <summary>
        ''' Raised for user edits to net income, loan term and loan amount, carrying the applicant
        ''' number and the box's text.
        ''' </summary>
        Public Event FieldChange(ByVal objControl As Object, ByVal intApplicant As Integer, ByVal objFieldBinding As FieldBinding, ByVal objValue As Object, ByVal objValueType As System.Type) Implements IFieldBinding.FieldChange
        ''' <summary>
        ''' First Client2 row, read only in the constructor to find the initial client position.
        ''' </summary>
        Private m_Client2Row As Client2Row
        ''' <summary>
        ''' True while this controller raises FieldChange; BindField checks it so a listener writing
        ''' the same value back cannot loop.
        ''' </summary>
        Private mBindingInProgress As Boolean
        ''' <summary>
        ''' Pushes a value from another part of the fact find into the matching box; a non-numeric
        ''' value, Nothing included, clears the box. Net income is routed by applicant, so an
        ''' applicant other than 1 or 2 is dropped. Bindings not listed are ignored.
        ''' </summary>
        Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, _
           ByVal pobjValue As Object, ByVal pobjValueType As System.Type) _
        Implements IFieldBinding.BindField
            If mBindingInProgress Then Exit Sub
            With mAffordabilityControl
                Select Case pobjFieldBinding
                    Case FieldBinding.NetMonthlyIncome
                        Select Case pintApplicant
                            Case 1
                                If IsNumeric(pobjValue) Then
                                    .txtNetIncome1.Value = CDbl(pobjValue)
                                Else
                                    .txtNetIncome1.Value = Nothing
                                End If
                            Case 2
                                If IsNumeric(pobjValue) Then
                                    .txtNetIncome2.Value = CDbl(pobjValue)
                                Else
                                    .txtNetIncome2.Value = Nothing
                                End If
                        End Select

                    Case FieldBinding.LoanAmount
                        If IsNumeric(pobjValue) Then
                            .txtLoanAmount.Value = CDbl(pobjValue)
                        Else
                            .txtLoanAmount.Value = Nothing
                        End If
                        ' The loan amount box reaches the calculator only on Leave, so a value set
                        ' from code would not arrive; calling the handler directly feeds the
                        ' calculator and re-raises FieldChange when the box is visible.
                        Call ValueChangedOnLeave(.txtLoanAmount, Nothing)

                    Case FieldBinding.LoanTerm
                        If IsNumeric(pobjValue) Then
                            .txtLoanTerm.Value = CDbl(pobjValue)
                        Else
                            .txtLoanTerm.Value = Nothing
                        End If
                        Exit Sub
                    Case FieldBinding.ExistingProtection

                        ' The incoming value is ignored; the figure is recomputed by the
                        ' calculator instead.
                        .txtExistingProtection.Value = mAffordabilityCalculator.CalculateExistingProtection
                    Case FieldBinding.ExistingCommitments
                        If IsNumeric(pobjValue) Then
                            .txtExistingCommitments.Value = CDbl(pobjValue)
                        Else
                            .txtExistingCommitments.Value = Nothing
                        End If
                End Select
            End With
        End Sub
        Public Event FactFindControlValidating()
        Private WithEvents mAffordabilityControl As Affordability
        ''' <summary>
        ''' WithEvents lets the calculator's change handlers below refresh the summary boxes.
        ''' </summary>
        Private WithEvents mAffordabilityCalculator As AffordabilityCalculator

        Public Sub New(ByVal AffordabilityControl As Affordability, ByVal AffordabilityCalculator As AffordabilityCalculator, ByVal MyClientData As crmDBA.Client)

            ' Stays False when there is no client data or no recorded initial position, which
            ' leaves every mandatory rule below in force.
            Dim BuyToLet As Boolean = False
            mAffordabilityControl = AffordabilityControl
            mAffordabilityCalculator = AffordabilityCalculator
            _ClientData = MyClientData
            If Not _ClientData Is Nothing Then
                ' Assumes the Client2 table holds at least one row whenever client data is
                ' supplied.
                m_Client2Row = _ClientData.DB.Client2.Rows(0)
                If Not m_Client2Row.IsInitialClientPositionNull Then BuyToLet = crmDBA.LanvalorData.ClientPositionIsBuyToLet(m_Client2Row.InitialClientPosition)
            End If

            With mAffordabilityControl
                If Not _ClientData Is Nothing Then
                    .ReadOnly = _ClientData.ClientReadOnly
                End If
                ' Handlers are attached before the initial values below are assigned, so if those
                ' assignments raise TextChanged the values pass through ValueChanged into the
                ' calculator.
                AddHandler .MandatoryExtender1.ControlValidating, AddressOf ExtenderValidating
                AddHandler .txtNetIncome1.TextChanged, AddressOf ValueChanged
                AddHandler .txtNetIncome2.TextChanged, AddressOf ValueChanged
                AddHandler .txtLoanAmount.Leave, AddressOf ValueChangedOnLeave
                AddHandler .txtLoanTerm.TextChanged, AddressOf ValueChanged
                AddHandler .txtExistingProtection.TextChanged, AddressOf ValueChanged
                AddHandler .txtExistingCommitments.TextChanged, AddressOf ValueChanged
                AddHandler .txtUtilityCosts.TextChanged, AddressOf ValueChanged
                AddHandler .txtTravelCosts.TextChanged, AddressOf ValueChanged
                AddHandler .txtSubsistenceCosts.TextChanged, AddressOf ValueChanged
                AddHandler .txtOtherRegularCommitments.TextChanged, AddressOf ValueChanged

                .txtExistingProtection.Value = mAffordabilityCalculator.CalculateExistingProtection
                ' Sum of the commitments calculated for applicants 1 and 2.
                If Not _ClientData Is Nothing Then .txtExistingCommitments.Value = _ClientData.CalcCommits(1) + _ClientData.CalcCommits(2)
                ' The review box is registered against the whole form, while the other fields are
                ' grouped under their own group box.
                Call MakeControlMandatory(.chkReview, Me.AffordabilityControl)

                Call MakeControlMandatory(.txtLoanAmount, Me.AffordabilityControl.gbxNewMortgage)
                Call MakeControlMandatory(.txtLoanTerm, Me.AffordabilityControl.gbxNewMortgage)

                ' Buy-to-let cases skip the income, expenditure and budget checks, leaving only
                ' the review box, loan amount and term mandatory. The second applicant's income is
                ' required only for a joint case.
                If BuyToLet = False Then
                    Call MakeControlMandatory(.txtNetIncome1, Me.AffordabilityControl.gbxNetMonthlyIncome)
                    If Not _ClientData Is Nothing Then If _ClientData.isJoint Then Call MakeControlMandatory(.txtNetIncome2, Me.AffordabilityControl.gbxNetMonthlyIncome)

                    Call MakeControlMandatory(.txtUtilityCosts, Me.AffordabilityControl.gbxMonthlyExpenditure)
                    Call MakeControlMandatory(.txtTravelCosts, Me.AffordabilityControl.gbxMonthlyExpenditure)
                    Call MakeControlMandatory(.txtSubsistenceCosts, Me.AffordabilityControl.gbxMonthlyExpenditure)
                    Call MakeControlMandatory(.txtOtherRegularCommitments, Me.AffordabilityControl.gbxMonthlyExpenditure)

                    Call MakeControlMandatory(.txtAgreedBudgetFigure, Me.AffordabilityControl.gbxMonthlySummary)
                End If
            End With


        End Sub
        ''' <summary>
        ''' Registers ctl with the mandatory extender, grouped under oParent, for Lanvalor clients
        ''' only.
        ''' </summary>
        Private Sub MakeControlMandatory(ByVal ctl As Control, ByVal oParent As Control)
            With mAffordabilityControl.MandatoryExtender1
                .SetAlertStyle(ctl, MandatoryExtender.AlertStyle.IconRight)
                .SetClients(ctl, UserSettings.eCDversion.Lanvalor)
                .SetContainer(ctl, oParent)
                .SetMandatory(ctl, True)
            End With
        End Sub
        Public ReadOnly Property AffordabilityControl() As Affordability
            Get
                Return mAffordabilityControl
            End Get
        End Property

        ''' <summary>
        ''' Replaced by LoadData; the mandatory setup in the constructor used the instance passed at
        ''' construction.
        ''' </summary>
        Dim _ClientData As crmDBA.Client


        ''' <summary>
        ''' Requires a client that is not Nothing, since its fact-find values are read directly. The
        ''' review box is reset to unchecked and offered only when the fact find is complete but not
        ''' yet reviewed; otherwise it is hidden and disabled.
        ''' </summary>
        Public Sub LoadData(ByRef ClientData As crmDBA.Client)
            mAffordabilityControl.LoadData(ClientData)
            _ClientData = ClientData
            With mAffordabilityControl.chkReview
                .Checked = False
                If _ClientData.FactFindComplete IsNot Nothing And _ClientData.FactFindReviewed Is Nothing Then
                    .Visible = True
                    .Enabled = True


                Else
                    .Visible = False
                    .Enabled = False
                End If
            End With


            ' Loading does not fire Leave, so the loan amount is pushed to the calculator here;
            ' without this the calculator would keep its previous loan amount.
            ValueChangedOnLeave(mAffordabilityControl.txtLoanAmount, Nothing)

        End Sub
        Public Sub SaveData()
            mAffordabilityControl.SaveData()
        End Sub

        ''' <summary>
        ''' Relays the mandatory extender's validation as this controller's own event.
        ''' </summary>
        Private Sub ExtenderValidating()
            RaiseEvent FactFindControlValidating()
        End Sub
        ''' <summary>
        ''' Only the loan amount box is handled; any other sender leaves the calculator alone.
        ''' FieldChange is raised only while the box is visible, so a hidden box still updates the
        ''' calculator without being shared.
        ''' </summary>
        Private Sub ValueChangedOnLeave(ByVal sender As Object, ByVal e As EventArgs)
            mBindingInProgress = True

            With mAffordabilityControl
                Select Case sender Is .txtLoanAmount
                    Case True
                        mAffordabilityCalculator.LoanAmount = Coalesce(.txtLoanAmount.Value, 0)
                        If .txtLoanAmount.Visible Then
                            RaiseEvent FieldChange(mAffordabilityControl, 1, FieldBinding.LoanAmount, .txtLoanAmount.Text, Type.GetType("Double"))
                        End If

                End Select
            End With

            mBindingInProgress = False
        End Sub

        ''' <summary>
        ''' Select Case True takes the first case whose box is the sender. Each value reaches the
        ''' calculator through Coalesce with 0. Only the two net incomes and the term are raised as
        ''' FieldChange, the term always for applicant 1; the protection, commitment and expenditure
        ''' boxes update the calculator only.
        ''' </summary>
        Private Sub ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
            mBindingInProgress = True

            With mAffordabilityControl
                Select Case True
                    Case sender Is .txtNetIncome1
                        mAffordabilityCalculator.Client1NetIncome = Coalesce(.txtNetIncome1.Value, 0)
                        RaiseEvent FieldChange(mAffordabilityControl, 1, FieldBinding.NetMonthlyIncome, .txtNetIncome1.Text, Type.GetType("Double"))
                    Case sender Is .txtNetIncome2
                        mAffordabilityCalculator.Client2NetIncome = Coalesce(.txtNetIncome2.Value, 0)
                        RaiseEvent FieldChange(mAffordabilityControl, 2, FieldBinding.NetMonthlyIncome, .txtNetIncome2.Text, Type.GetType("Double"))
                    Case sender Is .txtLoanTerm
                        mAffordabilityCalculator.Term = Coalesce(.txtLoanTerm.Value, 0)
                        RaiseEvent FieldChange(mAffordabilityControl, 1, FieldBinding.LoanTerm, .txtLoanTerm.Text, Type.GetType("Integer"))
                    Case sender Is .txtExistingProtection
                        mAffordabilityCalculator.ExistingProtectionCosts = Coalesce(.txtExistingProtection.Value, 0)
                    Case sender Is .txtExistingCommitments
                        mAffordabilityCalculator.ExistingCommitments = Coalesce(.txtExistingCommitments.Value, 0)
                    Case sender Is .txtUtilityCosts
                        mAffordabilityCalculator.UtilityCosts = Coalesce(.txtUtilityCosts.Value, 0)
                    Case sender Is .txtTravelCosts
                        mAffordabilityCalculator.TravelCosts = Coalesce(.txtTravelCosts.Value, 0)
                    Case sender Is .txtSubsistenceCosts
                        mAffordabilityCalculator.SubsistenceCosts = Coalesce(.txtSubsistenceCosts.Value, 0)
                    Case sender Is .txtOtherRegularCommitments
                        mAffordabilityCalculator.OtherRegularCommitments = Coalesce(.txtOtherRegularCommitments.Value, 0)

                End Select
            End With

            mBindingInProgress = False
        End Sub

        Private Sub mAffordabilityCalculator_OnClientsTotalNetIncomeChanged() Handles mAffordabilityCalculator.OnClientsTotalNetIncomeChanged
            ' The same total fills both income boxes on the form.
            mAffordabilityControl.txtTotalNetIncome.Value = mAffordabilityCalculator.ClientsTotalNetIncome
            mAffordabilityControl.txtTotalNetIncome2.Value = mAffordabilityCalculator.ClientsTotalNetIncome
        End Sub

        Private Sub mAffordabilityCalculator_OnMortgageRepaymentChanged() Handles mAffordabilityCalculator.OnMortgageRepaymentChanged
            mAffordabilityControl.txtMortgageRepayment.Value = mAffordabilityCalculator.MortgageRepayment
        End Sub

        Private Sub mAffordabilityCalculator_OnNetDisposableIncomeChanged() Handles mAffordabilityCalculator.OnNetDisposableIncomeChanged
            mAffordabilityControl.txtNetDisposableIncome.Value = mAffordabilityCalculator.NetDisposableIncome
        End Sub

        Private Sub mAffordabilityCalculator_OnTotalExpenditureChanged() Handles mAffordabilityCalculator.OnTotalExpenditureChanged
            ' The first box excludes the mortgage repayment and the second includes it: with a
            ' total of 1500 and a repayment of 600 they show 900 and 1500.
            mAffordabilityControl.txtTotalExpenditure.Value = mAffordabilityCalculator.TotalExpenditure - mAffordabilityCalculator.MortgageRepayment
            mAffordabilityControl.txtTotalExpenditure2.Value = mAffordabilityCalculator.TotalExpenditure
        End Sub

        ''' <summary>
        ''' Checks whether the current term runs past the retirement age for the first applicant,
        ''' then for the second only if the first produced no message, so at most one warning is
        ''' shown. Nothing happens without client data, and an applicant with no date of birth is
        ''' skipped; the dates come from row 0 of the Client table.
        ''' </summary>
        Public Sub ValidateTerm()

            Dim sExtendingPast65 As String = String.Empty
            If Not _ClientData Is Nothing Then
                Dim pobjClientRow As crmDBA.ClientDataSet.ClientRow = _ClientData.DB.Client(0)

                If Not pobjClientRow.IsDOB_1Null Then sExtendingPast65 = FactFindNew.Lanvalor.Validations.RetirementAgeValidation(pobjClientRow.DOB_1, mAffordabilityCalculator.Term)

                If Not pobjClientRow.IsDOB_2Null And sExtendingPast65 = String.Empty Then sExtendingPast65 = FactFindNew.Lanvalor.Validations.RetirementAgeValidation(pobjClientRow.DOB_2, mAffordabilityCalculator.Term)

                ' A non-empty message from either check triggers the warning, titled with the
                ' retirement age.
                If sExtendingPast65 <> String.Empty Then _
                    MessageBox.Show(sExtendingPast65, "Mortgage term ends after " & FactFindNew.Lanvalor.Validations.iRetirementAge.ToString & "th birthday", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Sub
#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls
        ''' <summary>
        ''' Detaches exactly the eleven form handlers attached in the constructor, so any handler
        ''' added there needs a matching RemoveHandler here. Calculator events wired through
        ''' WithEvents are not touched. Once disposedValue is set, later calls do nothing.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing And mAffordabilityControl Is Nothing = False Then
                    With mAffordabilityControl
                        RemoveHandler .MandatoryExtender1.ControlValidating, AddressOf ExtenderValidating
                        RemoveHandler .txtNetIncome1.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtNetIncome2.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtLoanAmount.Leave, AddressOf ValueChangedOnLeave
                        RemoveHandler .txtLoanTerm.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtExistingProtection.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtExistingCommitments.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtUtilityCosts.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtTravelCosts.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtSubsistenceCosts.TextChanged, AddressOf ValueChanged
                        RemoveHandler .txtOtherRegularCommitments.TextChanged, AddressOf ValueChanged
                    End With
                End If
            End If
            ' Set even when called with disposing False, so a later Dispose(True) will not detach
            ' the handlers.
            Me.disposedValue = True     ' remember it
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Place TidyUp code in Dispose( disposing As Boolean ) Above.
            Dispose(True)
            ' Dispose(True) has already run, so the finalizer need not run for this instance.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
End Namespace
