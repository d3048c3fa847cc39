' Shows a client's monthly outgoings budget, keeps a running total and disposable income up to
' date, and writes the figures back to the client record. When the form loads, LoadData fills the
' numeric controls from Client2 columns, named data values and commitment totals, and works out
' rent and mortgage figures. Every amount's TextChanged handler calls CalcTotal. Closing calls
' SaveData, which needs the Client2 row that LoadData assigns, so LoadData must run first.
' RecalculateBudget runs both steps without waiting for form events. With Option Strict Off, the
' loosely typed results of GetCommits and GetDataValue can go straight into Text, Value and
' SelectedItem.
Option Strict Off

Imports crmDBA.ClientDataSet

Partial Public Class Budget

    ''' <summary>
    ''' Client record passed to the constructor; every read and write in this form goes through it
    ''' or its DB.
    ''' </summary>
    Private m_ClientData As crmDBA.Client
    ''' <summary>
    ''' First Client2 row of the client's data set. It is assigned only in LoadData, and SaveData
    ''' writes into it.
    ''' </summary>
    Private m_Client2 As Client2Row

    ''' <summary>
    ''' Only stores the client here; no data is read until the Load event runs LoadData.
    ''' </summary>
    Public Sub New(ByVal ClientData As crmDBA.Client)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.m_ClientData = ClientData

    End Sub


    ''' <summary>
    ''' Keeps the read-only request so ScreenToReadOnly can lock the screen during LoadData.
    ''' </summary>
    Public Sub New(ByVal ClientData As crmDBA.Client, ByVal IsScreenReadOnly As Boolean)
        Me.New(ClientData)
        Me._IsScreenReadOnly = IsScreenReadOnly
    End Sub

    Private Sub LoadData()
        Me.m_Client2 = Me.m_ClientData.DB.Client2(0)

        ' Commitment totals are looked up by their agreement label, but they are saved into the
        ' Budget_HP and Budget_Other_Loan columns.
        Me.numBudget1.Text = Me.m_ClientData.GetCommits("HP Agreement")
        Me.numBudget2.Text = Me.m_ClientData.GetCommits("Loan Agreement")
        Me.numBudget3.Value = Me.m_ClientData.GetCommits("Credit/Store Card")
        Me.numBudget4.Value = Me.m_ClientData.GetCommits("Child Maintenance")

        ' Maintenance type is kept as a named data value, not as a Client2 column.
        Me.txtBudget4A.SelectedItem = Me.m_ClientData.GetDataValue("Budget_Maintenance_Type")

        ' Each Client2 column is copied only when it is not null, so a null column leaves the
        ' control's current value unchanged.
        If Not Me.m_Client2.IsBudget_Utility_BillsNull Then _
            Me.numBudget5.Value = Me.m_Client2.Budget_Utility_Bills

        If Not Me.m_Client2.IsBudget_Council_TaxNull Then _
            Me.numBudget6.Value = Me.m_Client2.Budget_Council_Tax

        If Not Me.m_Client2.IsBudget_Telephone_MobileNull Then _
            Me.numBudget7.Value = Me.m_Client2.Budget_Telephone_Mobile

        If Not Me.m_Client2.IsBudget_Food_ClothingNull Then _
            Me.numBudget8.Value = Me.m_Client2.Budget_Food_Clothing

        If Not Me.m_Client2.IsBudget_Travel_MotorNull Then _
            Me.numBudget9.Value = Me.m_Client2.Budget_Travel_Motor

        If Not Me.m_Client2.IsBudget_Contributions_PensionsNull Then _
            Me.numBudget10.Value = Me.m_Client2.Budget_Contributions_Pensions

        If Not Me.m_Client2.IsBudget_Educational_FeesNull Then _
            Me.numBudget11.Value = Me.m_Client2.Budget_Educational_Fees

        If Not Me.m_Client2.IsBudget_OtherNull Then _
            Me.numBudget12.Value = Me.m_Client2.Budget_Other

        Me.numBudget13.Text = Me.m_ClientData.GetDataValue("Budget_Leisure")

        Dim MonthlyRent As Double
        Dim Rent1 As Double
        Dim Rent2 As Double
        ' Runs only when at least one rent amount is set; otherwise numRent stays editable and
        ' keeps what the user typed. Any frequency other than "Week" is taken as already monthly,
        ' so 100 a week plus 500 of the other kind gives 433.33 + 500 = 933.33.
        If Not Me.m_Client2.IsRentAmount_1Null Or Not Me.m_Client2.IsRentAmount_2Null Then
            Rent1 = 0 : Rent2 = 0
            If Not Me.m_Client2.IsRentAmount_1Null Then _
                Rent1 = Me.m_Client2.RentAmount_1
            ' Weekly rent becomes monthly as 52 weeks over 12 months.
            ' Example: 100 a week gives 5200 / 12 = 433.33.
            If Rent1 > 0 AndAlso Not Me.m_Client2.IsRentFeq_1Null AndAlso Me.m_Client2.RentFeq_1 = "Week" Then _
                Rent1 = Rent1 * 52 / 12
            If Not Me.m_Client2.IsRentAmount_2Null Then _
                Rent2 = Me.m_Client2.RentAmount_2
            If Rent2 > 0 AndAlso Not Me.m_Client2.IsRentFeq_2Null AndAlso Me.m_Client2.RentFeq_2 = "Week" Then _
                Rent2 = Rent2 * 52 / 12

            Me.numRent.Value = Rent1 + Rent2
            ' Locked because the figure comes from the rent records.
            Me.numRent.Enabled = False
        End If

        ' Adds up the payments of all current mortgages and skips null payments, so two mortgages
        ' of 400 and 350 give 750.
        Dim MortRepayment As Double = 0
        Dim i As Integer
        For i = 0 To Me.m_ClientData.GetCurrentMort.Length - 1
            If Not Me.m_ClientData.GetCurrentMort(i).IsPaymentNull Then
                MortRepayment += Me.m_ClientData.GetCurrentMort(i).Payment
            End If
        Next

        ' A zero sum leaves numMortgage editable. SaveData relies on that Enabled state to decide
        ' whether to store a typed figure on a mortgage row.
        If MortRepayment > 0 Then
            Me.numMortgage.Value = MortRepayment
            Me.numMortgage.Enabled = False
        End If

        Me.numTobacco.Text = Me.m_ClientData.GetDataValue("Budget_Alcohol_Tobacco")
        Me.numHouseGoods.Text = Me.m_ClientData.GetDataValue("Budget_HouseGoods")
        Me.numHomeInsurance.Text = Me.m_ClientData.GetDataValue("Budget_HomeInsurance")
        Me.numMedicines.Text = Me.m_ClientData.GetDataValue("Budget_Medicines")
        Me.numSavings.Text = Me.m_ClientData.GetDataValue("Budget_Savings")

        ' Runs before the explicit disables below, so those two fields are disabled whatever the
        ' read-only state.
        Me.ScreenToReadOnly()

        Me.numBudget2.Enabled = False
        Me.numBudget3.Enabled = False

        ' Lets the current user's settings hide controls after everything has been filled.
        crm.GlobalApp.User.HideControls(Me)

        ' In client mode the calculator button is hidden. Otherwise only support users get the
        ' parent tooltips.
        If Me.m_ClientData.ClientMode Then
            Me.ButtonCalculator.Visible = False
        Else
            If crm.GlobalApp.User.IsSupport Then
                crmDBA.SystemData.DisplayParentInToolTip(Me)
            End If
        End If

        ' Recalculates once after all fields are filled, so the totals match the loaded values.
        Me.CalcTotal()

    End Sub


    Private Sub SaveData()
        Dim CurrentSalesInfoRow As SalesInfoRow = Me.m_ClientData.CurrentSalesInfoRow

        ' Each amount is written as the control's text form through updateNumeric into the
        ' matching Client2 column.
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_HP", Me.numBudget1.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Other_Loan", Me.numBudget2.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Credit_Card", Me.numBudget3.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Maintenance", Me.numBudget4.ValueAsText)

        Me.m_ClientData.SetDataValue("Budget_Maintenance_Type", Me.txtBudget4A.SelectedItem)

        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Utility_Bills", Me.numBudget5.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Council_Tax", Me.numBudget6.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Telephone_Mobile", Me.numBudget7.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Food_Clothing", Me.numBudget8.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Travel_Motor", Me.numBudget9.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Contributions_Pensions", Me.numBudget10.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Educational_Fees", Me.numBudget11.ValueAsText)
        crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_Other", Me.numBudget12.ValueAsText)

        ' These amounts are kept as named text values, including the derived mortgage and rent
        ' figures.
        Me.m_ClientData.SetDataValue("Budget_Leisure", Me.numBudget13.Text)
        Me.m_ClientData.SetDataValue("Budget_Alcohol_Tobacco", Me.numTobacco.Text)
        Me.m_ClientData.SetDataValue("Budget_HouseGoods", Me.numHouseGoods.Text)
        Me.m_ClientData.SetDataValue("Budget_HomeInsurance", Me.numHomeInsurance.Text)
        Me.m_ClientData.SetDataValue("Budget_Medicines", Me.numMedicines.Text)
        Me.m_ClientData.SetDataValue("Budget_Savings", Me.numSavings.Text)
        Me.m_ClientData.SetDataValue("Budget_CurrentMortgages", Me.numMortgage.Text)
        Me.m_ClientData.SetDataValue("Budget_CurrentRent", Me.numRent.Text)

        ' An empty total clears the column to null, and the column is changed only when it is not
        ' null already.
        If Me.numTotal.HasValue Then
            crmDBA.DataAccess.updateNumeric(Me.m_Client2, "Budget_TotalOutgoings", Me.numTotal.ValueAsText)
        Else
            If Not Me.m_Client2.IsBudget_TotalOutgoingsNull Then
                Me.m_Client2.SetBudget_TotalOutgoingsNull()
            End If
        End If

        ' Only a mortgage figure typed by the user is stored here, because LoadData disables
        ' numMortgage whenever current mortgages already show payments.
        If Me.numMortgage.Enabled And Me.numMortgage.ValueAsDouble > 0 Then
            Dim Mort As ClientProductsRow = Nothing
            Dim ProductID As String

            ' The first current mortgage is reused when one exists. Otherwise a new mortgage
            ' product is created and marked as current with monthly payments.
            If Me.m_ClientData.GetCurrentMort.Length > 0 Then Mort = Me.m_ClientData.GetCurrentMort(0)
            If Mort Is Nothing Then
                ProductID = Me.m_ClientData.CreateProduct("Mortgage", False, True, "Enquiry")

                Me.m_ClientData.CreateMort(ProductID)
                ' Finds the new product row by client reference and the ID that CreateProduct
                ' returned.
                Mort = Me.m_ClientData.DB.ClientProducts.FindByClientRefID(Me.m_ClientData.ClientRef, ProductID)

                Mort.NewBusiness = False
                Mort.Status = "Current"
                Mort.Payment_Feq = "M"

                Me.m_ClientData.CreateffExistingProductsRow(Mort.ID)
                ' Tells callers that saving added a current mortgage; nothing in this class resets
                ' it.
                Me.CurrentMortCreated = True

                Me.m_ClientData.CreateffExistingProductsRow(Mort.ID)

            End If

            ' Both the reused row and the new row get the typed figure as their payment, replacing
            ' any earlier value.
            Mort.Payment = Me.numMortgage.ValueAsDouble
        End If

    End Sub

    ''' <summary>
    ''' Loads the figures and then saves them, which refreshes derived values such as the total and
    ''' the rent and mortgage text without user input.
    ''' </summary>
    Public Sub RecalculateBudget()
        LoadData()
        SaveData()
    End Sub

    ''' <summary>
    ''' Set by SaveData when it creates a mortgage product.
    ''' </summary>
    Public CurrentMortCreated As Boolean

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalculator.Click
        ' Starts the Windows calculator as a separate process.
        System.Diagnostics.Process.Start("calc.exe")
    End Sub

    Private Sub Budget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub numBudget1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget1.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Adds up the text of every control in pnlBudgetPlan after removing commas. Val reads the
    ''' leading number and gives 0 for non-numeric text, so "1,250.50" counts as 1250.5.
    ''' </summary>
    Private Sub CalcTotal()
        Dim Total As Double
        Dim Ctrl As Control
        For Each Ctrl In Me.pnlBudgetPlan.Controls
            Total += Val(Ctrl.Text.Replace(",", String.Empty))
        Next
        ' With income 2000, total 1500, mortgage 600 and rent 0, disposable income is 500 and the
        ' maximum available is 1100.
        Me.numTotal.Value = Total

        'Display the Disposable Income
        Me.numDispose.Value = Me.numIncome.ValueAsDouble - Total


        'Display the Maximum Amount Available
        Me.numBudget.Value = Me.numDispose.ValueAsDouble + Me.numMortgage.ValueAsDouble + Me.numRent.ValueAsDouble

    End Sub

    Private Sub numBudget2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget2.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget3.TextChanged
        CalcTotal()
    End Sub


    Private Sub numBudget4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget4.TextChanged
        CalcTotal()

        ' The maintenance type can only be chosen once a maintenance amount has been entered.
        Me.txtBudget4A.Enabled = Me.numBudget4.Text.Length > 0
    End Sub

    Private Sub numBudget5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget5.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget6.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget7.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget8.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget9.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget10.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Recalculates when numBudget11 changes.
    ''' </summary>
    Private Sub numBudget12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget11.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Recalculates when numBudget12 changes.
    ''' </summary>
    Private Sub numBudget13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget12.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Saves on every close, whether or not the screen is read-only.
    ''' </summary>
    Private Sub Budget_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveData()
    End Sub

    Private Sub numMortgage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMortgage.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget13_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget13.TextChanged
        CalcTotal()
    End Sub

    Private Sub numTobacco_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTobacco.TextChanged
        CalcTotal()
    End Sub

    Private Sub numHouseGoods_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHouseGoods.TextChanged
        CalcTotal()
    End Sub

    Private Sub numHomeInsurance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHomeInsurance.TextChanged
        CalcTotal()
    End Sub

    Private Sub numMedicines_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMedicines.TextChanged
        CalcTotal()
    End Sub

    Private Sub numSavings_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSavings.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Set only by the two-argument constructor.
    ''' </summary>
    Private _IsScreenReadOnly As Boolean = False
    ''' <summary>
    ''' Locks the form when the client record or this screen is read-only, passing the calculator
    ''' and OK buttons to SetReadOnly along with the form.
    ''' </summary>
    Private Function ScreenToReadOnly() As Boolean
        ' set read only properties of controls

        If Me.m_ClientData.ClientReadOnly Or Me._IsScreenReadOnly Then
            crm.ScreenUtils.SetReadOnly(True, Me, _
            Me.ButtonCalculator, _
            Me.btnOK _
            )
        End If

    End Function
End Class
