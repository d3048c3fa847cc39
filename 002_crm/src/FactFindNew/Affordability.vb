' Shows and edits a client's affordability details: loan amount and term, net incomes, budget
' outgoings and an agreed budget figure. LoadData copies values from the mortgage fact-find row
' and the first Client2 row into the text boxes, then builds the calculator and controller.
' SaveData writes them back. Field bindings pass in through BindField to the controller, and the
' controller's FieldChange events are raised again as this view's own event. Before saving, the
' total expenditure figure is stored and compared with its original value, and a change history
' record is written when the reported value differs.
Namespace FactFindNew
Public Class Affordability
    Implements IFieldBinding

    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.FieldChange

    ''' <summary>
    ''' Created by LoadData or, lazily, by the Controller property; Nothing until one of those runs.
    ''' </summary>
    Private mController As AffordabilityController
    Private mCalculator As AffordabilityCalculator

    Private mClientData As crmDBA.Client
    ''' <summary>
    ''' Always row 0 of the Client2 table, so LoadData needs that table to hold at least one row.
    ''' </summary>
    Private mClient2Row As crmDBA.ClientDataSet.Client2Row
    Private mffMort As crmDBA.ClientDataSet.ffMortgageRow
    Private mReadOnly As Boolean = False

    Public Sub BindField(ByVal sender As Object, _
                          ByVal pobjFieldBinding As FieldBinding, _
                          ByVal pintApplicant As Integer, _
                          ByVal pobjValue As Object, _
                          ByVal pobjValueType As System.Type) _
                          Implements IFieldBinding.BindField

        ' Bindings that arrive before a controller exists are dropped without any error.
        If Not Me.mController Is Nothing Then
            Me.mController.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
        End If


    End Sub

    Private Sub FieldChangeHandler(ByVal sender As Object, _
                              ByVal pintApplicant As Integer, _
                              ByVal pobjFieldBinding As FieldBinding, _
                              ByVal pobjValue As Object, _
                              ByVal pobjValueType As System.Type)

        ' Re-raises the controller's event so that listeners on this view see it; LoadData
        ' attaches this handler.
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)

    End Sub


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Get the controller for this view
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Controller() As AffordabilityController
        Get
            If mController Is Nothing Then
                ' Uses whatever mClientData holds at this moment. Unlike LoadData, this path
                ' attaches no FieldChange handler.
                mCalculator = New AffordabilityCalculator(New EstimatedMortgageRepaymentCalculator, mClientData)
                mController = New AffordabilityController(Me, mCalculator, mClientData)
            End If
            Return mController
        End Get
    End Property

    Public ReadOnly Property IsComplete() As Boolean
        Get
            ' Runs validation on every read, so reading this property also updates the extender's
            ' validation state.
            MandatoryExtender1.ValidateAll()
            Return MandatoryExtender1.IsValid
        End Get
    End Property


    ''' <summary>
    ''' Gets and sets whether this view is read only
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            txtNetIncome1.Readonly = mReadOnly
            ' Before any data is loaded, the joint status is unknown, so the second income field
            ' follows the view's setting alone.
            If mClientData Is Nothing Then
                txtNetIncome2.Readonly = mReadOnly
            Else
                ' The second applicant's income is locked for a single client. For example, with
                ' mReadOnly False and isJoint False, the field becomes read-only.
                txtNetIncome2.Readonly = mReadOnly Or Not mClientData.isJoint
            End If
            txtLoanAmount.Readonly = mReadOnly
            txtLoanTerm.Readonly = mReadOnly
            txtUtilityCosts.Readonly = mReadOnly
            txtTravelCosts.Readonly = mReadOnly
            txtSubsistenceCosts.Readonly = mReadOnly
            txtOtherRegularCommitments.Readonly = mReadOnly
            txtAgreedBudgetFigure.Readonly = mReadOnly
        End Set
    End Property


    ''' <summary>
    ''' Load the supplied client data into this view
    ''' </summary>
    ''' <param name="ClientData"></param>
    ''' <remarks></remarks>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)
        mClientData = ClientData
        mClient2Row = mClientData.DB.Client2.Rows(0)
        mffMort = mClientData.MortgageFactFindRow

        mCalculator = New AffordabilityCalculator(New EstimatedMortgageRepaymentCalculator, mClientData)

        mController = New AffordabilityController(Me, mCalculator, ClientData)
        ' Passes controller field changes on to listeners of this view.
        AddHandler mController.FieldChange, AddressOf Me.FieldChangeHandler

        ' The tools group is hidden when the client data is in client mode.
        gbxTools.Visible = Not ClientData.ClientMode

        With mffMort
            ' A null database field is shown as an empty box rather than zero; the same pattern
            ' applies to each field below.
            If .IsLoan_AmountNull Then
                txtLoanAmount.Value = Nothing
            Else
                txtLoanAmount.Value = .Loan_Amount
            End If
            If .IsTermNull Then
                txtLoanTerm.Value = Nothing
            Else
                txtLoanTerm.Value = .Term
            End If
        End With
        With mClient2Row
            If .IsTotalNetIncomePerMonthNull Then
                txtNetIncome1.Value = Nothing
            Else
                txtNetIncome1.Value = .TotalNetIncomePerMonth
            End If
            If .IsTotalNetIncomePerMonth_2Null Then
                txtNetIncome2.Value = Nothing
            Else
                txtNetIncome2.Value = .TotalNetIncomePerMonth_2
            End If
            If .IsBudget_Utility_BillsNull Then
                txtUtilityCosts.Value = Nothing
            Else
                txtUtilityCosts.Value = .Budget_Utility_Bills
            End If
            If .IsBudget_Travel_MotorNull Then
                txtTravelCosts.Value = Nothing
            Else
                txtTravelCosts.Value = .Budget_Travel_Motor
            End If
            If .IsBudget_Food_ClothingNull Then
                txtSubsistenceCosts.Value = Nothing
            Else
                txtSubsistenceCosts.Value = .Budget_Food_Clothing
            End If
            If .IsBudget_OtherNull Then
                txtOtherRegularCommitments.Value = Nothing
            Else
                txtOtherRegularCommitments.Value = .Budget_Other
            End If
            If .IsBudget_NewMortgageNull Then
                txtAgreedBudgetFigure.Value = Nothing
            Else
                txtAgreedBudgetFigure.Value = .Budget_NewMortgage
            End If
        End With
    End Sub

    ''' <summary>
    ''' Monitors changes to Total Expenditure field
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub MonitorTotalExpenditure()
        Dim ldrSalesInfo As crmDBA.ClientDataSet.SalesInfoRow
        Dim mintOriginalValue As Int32
        Dim mintCurrentValue As Int32
        Dim mintNewValue As Int32?
        Dim mstrClientCode As String

        ' Without a current sales info row, nothing is stored, monitored or recorded.
        ldrSalesInfo = mClientData.CurrentSalesInfoRow
        If ldrSalesInfo Is Nothing Then
            Exit Sub
        End If

        If txtTotalExpenditure2.HasValue Then
            ' Stores the entered total; when the box is empty, the field is nulled, but only if it
            ' holds a value.
            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_TotalOutgoings", txtTotalExpenditure2.ValueAsText)
        Else
            If (mClient2Row.IsBudget_TotalOutgoingsNull = False) Then
                mClient2Row.SetBudget_TotalOutgoingsNull()
            End If
        End If

        ' The original value is fetched before monitoring records the current one, so it reflects
        ' the state before this save.
        mintOriginalValue = crm.GlobalApp.GetOriginalIncomeExpenditureValue(crmDBA.IncomeExpenditureTypes.Total_Expenditure, crmDBA.Applicant.Joint)
        mintCurrentValue = 0
        ' A null total counts as 0 here.
        If mClient2Row.IsBudget_TotalOutgoingsNull = False Then
            mintCurrentValue = mClient2Row.Budget_TotalOutgoings
        End If

        ' Only non-negative totals are passed to monitoring.
        If mintCurrentValue >= 0 Then
            crm.GlobalApp.MonitorIncomeExpenditure(crmDBA.IncomeExpenditureTypes.Total_Expenditure, crmDBA.Applicant.Joint, mintCurrentValue)
        End If

        mintNewValue = crm.GlobalApp.GetClientIncomeExpenditureValueToReport(crmDBA.IncomeExpenditureTypes.Total_Expenditure, crmDBA.Applicant.Joint)
        ' A history record needs both a reported value and an original above zero. For example, an
        ' original of 0 with a reported 1350 writes nothing.
        If mintNewValue.HasValue AndAlso mintOriginalValue > 0 Then
            ' The history entry is tagged Joint for joint clients, otherwise App1, while the
            ' monitoring calls always use Joint.
            If mClientData.isJoint = True Then
                mstrClientCode = crmDBA.Applicant.Joint.ToString
            Else
                mstrClientCode = crmDBA.Applicant.App1.ToString
            End If
            mClientData.CreateFactFindChangeHistory(ldrSalesInfo.UID, "Financials", gbxTotalExpenditure.Text, mintOriginalValue.ToString, mintNewValue.Value.ToString, mstrClientCode)
            ' Resets the reported value after logging it, so the same change is not recorded again
            ' on a later save.
            crm.GlobalApp.ResetClientIncomeExpenditureValueToReport(crmDBA.IncomeExpenditureTypes.Total_Expenditure, crmDBA.Applicant.Joint, mClientData)
        End If

    End Sub

    ''' <summary>
    ''' Save the data in this view
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveData()

        ' Runs before the other writes, so total expenditure is stored and its history is logged
        ' even when the rows below are Nothing.
        MonitorTotalExpenditure()

        If Not mffMort Is Nothing Then
            crmDBA.DataAccess.updateNumeric(mffMort, "Loan_Amount", txtLoanAmount.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mffMort, "Term", txtLoanTerm.ValueAsText)
            ' The estimated repayment is saved from its box, although LoadData never fills that
            ' box from the row.
            crmDBA.DataAccess.updateNumeric(mffMort, "Est_Monthly_Repayment", txtMortgageRepayment.ValueAsText)

        End If
        If Not mClient2Row Is Nothing Then
            crmDBA.DataAccess.updateNumeric(mClient2Row, "TotalNetIncomePerMonth", txtNetIncome1.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mClient2Row, "TotalNetIncomePerMonth_2", txtNetIncome2.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_Utility_Bills", txtUtilityCosts.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_Travel_Motor", txtTravelCosts.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_Food_Clothing", txtSubsistenceCosts.ValueAsText)

            ' The existing protection figure goes through SetDataValue as text, with an empty
            ' string meaning no value, instead of into a numeric column.
            If txtExistingProtection.Value.HasValue Then
                mClientData.SetDataValue("Affordability_Existing_Protection", CStr(txtExistingProtection.Value))
            Else
                mClientData.SetDataValue("Affordability_Existing_Protection", String.Empty)
            End If

            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_Other", txtOtherRegularCommitments.ValueAsText)
            crmDBA.DataAccess.updateNumeric(mClient2Row, "Budget_NewMortgage", txtAgreedBudgetFigure.ValueAsText)


        End If

    End Sub


    ''' <summary>
    ''' Start the lender calculator
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnkLenderAffordabilityCalculator_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLenderAffordabilityCalculator.LinkClicked
        Dim ex As Exception

        Try
            ' The address comes from a user setting, with an empty string as the default. Any
            ' failure to start it is caught and shown in a message box rather than raised.
            System.Diagnostics.Process.Start(crm.GlobalApp.User.GetValue("LenderAffordabilityCalculatorLinkURL", ""))
        Catch ex
            crmDBA.DataAccess.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key")
        End Try

    End Sub

    ''' <summary>
    ''' Start the Windows calculator
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculator.Click
        System.Diagnostics.Process.Start("calc.exe")
    End Sub

    Private Sub txtLoanTerm_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtLoanTerm.Leave
        ' Validates the term as soon as focus leaves the term box, instead of waiting for the
        ' save.
        mController.ValidateTerm()
    End Sub

End Class
End Namespace
