' Budget form that shows a client's monthly outgoings, keeps a running total and disposable
' income, and writes the figures back to the client's data. On Load, LoadData fills the fields
' from commitment totals, the first Client2 row and named data values, derives rent and mortgage
' from stored rows, then calls CalcTotal; each field's TextChanged handler also calls CalcTotal.
' On Closing, SaveData writes every field back and, when the mortgage field was left editable with
' a positive amount, records it on a current mortgage product, creating one if none exists.
' RecalculateBudget runs the same load and save without the form events.
Option Explicit On 

Imports crmDBA
Imports crmDBA.ClientDataSet

Public Class Budget

    ''' <summary>
    ''' Client wrapper passed in by the caller; every load and save goes through it and its DB
    ''' dataset.
    ''' </summary>
    Private m_ClientData As Client
    ''' <summary>
    ''' First Client2 row, set in LoadData; SaveData relies on LoadData having run first.
    ''' </summary>
    Private m_Client2 As Client2Row
    ''' <summary>
    ''' Set True only when SaveData has to create a new mortgage product for the amount typed in.
    ''' </summary>
    Public CurrentMortCreated As Boolean

    Public Sub New(ByVal ClientData As Client)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_ClientData = ClientData

    End Sub

    ''' <summary>
    ''' The read-only flag is stored after the base constructor runs and takes effect in LoadData
    ''' through ScreenToReadOnly.
    ''' </summary>
    Public Sub New(ByVal ClientData As Client, ByVal IsScreenReadOnly As Boolean)
        Me.New(ClientData)
        _IsScreenReadOnly = IsScreenReadOnly
    End Sub


    Private Sub LoadData()

        ' Assumes the Client2 table holds at least one row.
        m_Client2 = m_ClientData.DB.Client2(0)

        ' These four amounts come from commitment totals by category, not from the Client2 budget
        ' columns that SaveData writes them to.
        Me.numBudget1.Text = m_ClientData.GetCommits("HP Agreement")
        Me.numBudget2.Text = m_ClientData.GetCommits("Loan Agreement")
        Me.numBudget3.Value = m_ClientData.GetCommits("Credit/Store Card")
        Me.numBudget4.Value = m_ClientData.GetCommits("Child Maintenance")
        ' Under this setting the maintenance type is hidden and not loaded, and SaveData leaves
        ' the stored value as it is.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            txtBudget4A.Visible = False
        Else

            Me.txtBudget4A.SelectedItem = m_ClientData.GetDataValue("Budget_Maintenance_Type")
        End If

        ' A null column leaves the control at its designer value rather than clearing it.
        If m_Client2.IsBudget_Utility_BillsNull = False Then Me.numBudget5.Value = m_Client2.Budget_Utility_Bills
        If m_Client2.IsBudget_Council_TaxNull = False Then Me.numBudget6.Value = m_Client2.Budget_Council_Tax
        If m_Client2.IsBudget_Telephone_MobileNull = False Then Me.numBudget7.Value = m_Client2.Budget_Telephone_Mobile
        If m_Client2.IsBudget_Food_ClothingNull = False Then Me.numBudget8.Value = m_Client2.Budget_Food_Clothing
        If m_Client2.IsBudget_Travel_MotorNull = False Then Me.numBudget9.Value = m_Client2.Budget_Travel_Motor
        If m_Client2.IsBudget_Contributions_PensionsNull = False Then Me.numBudget10.Value = m_Client2.Budget_Contributions_Pensions
        If m_Client2.IsBudget_Educational_FeesNull = False Then Me.numBudget11.Value = m_Client2.Budget_Educational_Fees
        If m_Client2.IsBudget_OtherNull = False Then Me.numBudget12.Value = m_Client2.Budget_Other
        Me.numBudget13.Text = m_ClientData.GetDataValue("Budget_Leisure")

        'load rent  ( RentAmount_1+RentAmount_2 )        

        If m_Client2.IsRentAmount_1Null = False Or m_Client2.IsRentAmount_2Null = False Then
            ' Either amount may be null on its own; a null amount counts as 0 in the sum.
            Dim rent1 As Double = 0
            Dim rent2 As Double = 0
            If m_Client2.IsRentAmount_1Null = False Then rent1 = m_Client2.RentAmount_1
            ' Weekly rent becomes monthly as amount times 52 over 12: 100 a week gives 433.33.
            ' Any other frequency is taken as already monthly.
            If rent1 > 0 Then If m_Client2.IsRentFeq_1Null = False Then If m_Client2.RentFeq_1 = "Week" Then rent1 = rent1 * 52 / 12

            If m_Client2.IsRentAmount_2Null = False Then rent2 = m_Client2.RentAmount_2
            If rent2 > 0 Then If m_Client2.IsRentFeq_2Null = False Then If m_Client2.RentFeq_2 = "Week" Then rent2 = rent2 * 52 / 12

            Me.numRent.Value = rent1 + rent2
            ' Derived rent is locked so it can only change through the rent rows.
            numRent.Enabled = False
        End If


        'load mortgage
        Dim mort As Double = 0
        Dim i As Integer
        ' Sums the payment of every current mortgage row, skipping null payments; two rows of 300
        ' and 150 give 450.
        For i = 0 To m_ClientData.GetCurrentMort.Length - 1
            If m_ClientData.GetCurrentMort(i).IsPaymentNull = False Then
                mort += m_ClientData.GetCurrentMort(i).Payment
            End If
        Next

        ' A zero sum leaves the field editable, which is what lets SaveData later turn a typed
        ' amount into a new mortgage product.
        If mort > 0 Then
            Me.numMortgage.Value = mort
            numMortgage.Enabled = False
        End If

        'load tobacco
        'load housegoods
        'load homeinsurance
        'load medicines
        'load savings

        'load all

        Me.numTobacco.Text = m_ClientData.GetDataValue("Budget_Alcohol_Tobacco")
        Me.numHouseGoods.Text = m_ClientData.GetDataValue("Budget_HouseGoods")
        Me.numHomeInsurance.Text = m_ClientData.GetDataValue("Budget_HomeInsurance")
        Me.numMedicines.Text = m_ClientData.GetDataValue("Budget_Medicines")
        Me.numSavings.Text = m_ClientData.GetDataValue("Budget_Savings")

        'fixed
        ScreenToReadOnly()
        ' These two stay disabled whatever the read-only state.
        numBudget2.Enabled = False
        numBudget3.Enabled = False
        GlobalApp.User.HideControls(Me)

        If m_ClientData.ClientMode Then
            ButtonCalculator.Visible = False
        Else
            If GlobalApp.User.IsSupport Then SystemData.DisplayParentInToolTip(Me)
        End If

        ' Run once after loading so the totals reflect every loaded field together.
        CalcTotal()
    End Sub

    Private Sub SaveData()

        Dim salesinfo As SalesInfoRow = m_ClientData.CurrentSalesInfoRow
        ' Each updateNumeric call writes the control's text value into the named Client2 column.
        DataAccess.updateNumeric(m_Client2, "Budget_HP", numBudget1.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Other_Loan", numBudget2.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Credit_Card", numBudget3.ValueAsText)

        DataAccess.updateNumeric(m_Client2, "Budget_Maintenance", numBudget4.ValueAsText)
        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then m_ClientData.SetDataValue("Budget_Maintenance_Type", CStr(txtBudget4A.SelectedItem))

        DataAccess.updateNumeric(m_Client2, "Budget_Utility_Bills", numBudget5.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Council_Tax", numBudget6.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Telephone_Mobile", numBudget7.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Food_Clothing", numBudget8.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Travel_Motor", numBudget9.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Contributions_Pensions", numBudget10.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Educational_Fees", numBudget11.ValueAsText)
        DataAccess.updateNumeric(m_Client2, "Budget_Other", numBudget12.ValueAsText)
        m_ClientData.SetDataValue("Budget_Leisure", Me.numBudget13.Text)
        m_ClientData.SetDataValue("Budget_Alcohol_Tobacco", Me.numTobacco.Text)
        m_ClientData.SetDataValue("Budget_HouseGoods", Me.numHouseGoods.Text)
        m_ClientData.SetDataValue("Budget_HomeInsurance", Me.numHomeInsurance.Text)
        m_ClientData.SetDataValue("Budget_Medicines", Me.numMedicines.Text)
        m_ClientData.SetDataValue("Budget_Savings", Me.numSavings.Text)
        ' Derived mortgage and rent are saved as text even when their fields are locked.
        m_ClientData.SetDataValue("Budget_CurrentMortgages", Me.numMortgage.Text)
        m_ClientData.SetDataValue("Budget_CurrentRent", numRent.Text)

        ' With no total the stored total is set to null, so an old figure does not outlive a
        ' cleared form.
        If Me.numTotal.HasValue Then
            DataAccess.updateNumeric(m_Client2, "Budget_TotalOutgoings", Me.numTotal.ValueAsText)
        Else
            If Not m_Client2.IsBudget_TotalOutgoingsNull Then
                m_Client2.SetBudget_TotalOutgoingsNull()
            End If
        End If

        'current mortgage
        If numMortgage.Enabled And numMortgage.ValueAsDouble > 0 Then
            Dim entry As ClientProductsRow = Nothing
            ' Reuses the first current mortgage row even when its payment was null.
            If m_ClientData.GetCurrentMort.Length > 0 Then entry = m_ClientData.GetCurrentMort(0)

            If entry Is Nothing Then
                ' New product is marked as an existing, current, monthly mortgage rather than new
                ' business.
                Dim prodid As String = m_ClientData.CreateProduct("Mortgage", False, True, "Enquiry")
                m_ClientData.CreateMort(prodid)                    'create mort 
                entry = m_ClientData.DB.ClientProducts.FindByClientRefID(m_ClientData.ClientRef, prodid)
                entry.NewBusiness = False
                entry.Status = "Current"
                entry.Payment_Feq = "M"
                m_ClientData.CreateffExistingProductsRow(entry.ID)

                '03.08.05 mode 2 mortg as product
                CurrentMortCreated = True

                m_ClientData.CreateffExistingProductsRow(entry.ID)

            End If
            ' Overwrites the payment on the reused or new row with the form's amount.
            entry.Payment = numMortgage.ValueAsDouble

        End If

    End Sub

    ''' <summary>
    ''' Reloads from stored data and writes straight back, refreshing derived rent, mortgage and
    ''' total in the client data.
    ''' </summary>
    Public Sub RecalculateBudget()
        LoadData()
        SaveData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalculator.Click
        ' Starts the Windows calculator as a separate process.
        Process.Start("calc.exe")
    End Sub

    Private Sub Budget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub numBudget1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget1.TextChanged
        CalcTotal()
    End Sub

    Private Sub CalcTotal()

        Dim c As System.Windows.Forms.Control
        Dim total As Double
        For Each c In pnlBudgetPlan.Controls
            ' Val reads leading digits after commas are removed: "1,250.50" gives 1250.5, and
            ' empty or non-numeric text gives 0. Every control in the panel is counted.
            total += Val(c.Text.Replace(",", String.Empty))
        Next
        numTotal.Value = total
        ' Income 2000 and total 1500 give 500 disposable; with mortgage 300 and rent 0, numBudget
        ' becomes 800.
        numDispose.Value = numIncome.ValueAsDouble - total
        numBudget.Value = numDispose.ValueAsDouble + numMortgage.ValueAsDouble + numRent.ValueAsDouble
    End Sub

    Private Sub numBudget2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget2.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget3.TextChanged
        CalcTotal()
    End Sub

    Private Sub numBudget4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget4.TextChanged
        CalcTotal()
        ' Maintenance type can be picked only once an amount is entered.
        txtBudget4A.Enabled = numBudget4.Text.Length > 0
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
    ''' Despite its name this handler is wired to numBudget11.
    ''' </summary>
    Private Sub numBudget12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget11.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Despite its name this handler is wired to numBudget12.
    ''' </summary>
    Private Sub numBudget13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBudget12.TextChanged
        CalcTotal()
    End Sub

    Private Sub Budget_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saves on every close; the close is not cancelled here.
        SaveData()

    End Sub

    Private Sub numMortgage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMortgage.TextChanged
        CalcTotal()
    End Sub

    ''' <summary>
    ''' Wired to numBudget13, the leisure amount.
    ''' </summary>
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


#Region "Read Only"

    ''' <summary>
    ''' Set only by the two-argument constructor.
    ''' </summary>
    Private _IsScreenReadOnly As Boolean = False


    Private Function ScreenToReadOnly() As Boolean
        ' Either the client's own read-only state or the constructor flag locks the screen, with
        ' ButtonCalculator and btnOK passed to SetReadOnly.
        If m_ClientData.ClientReadOnly Or _IsScreenReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, ButtonCalculator, btnOK)
        End If
    End Function

#End Region

End Class
