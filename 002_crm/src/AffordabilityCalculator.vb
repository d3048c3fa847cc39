' Keeps a running affordability picture for up to two clients. Their net incomes sum to a total, a
' loan amount and term go to an injected repayment calculator, and the repayment plus six monthly
' cost fields sum to total expenditure. Net disposable income is total income minus total
' expenditure. Each setter recomputes only the chain below it and raises the matching change event
' at each step: income to total income to disposable income, or loan and term to repayment to
' expenditure to disposable income. Totals and disposable income update only when they move by at
' least 0.01, and a caller must assign the result of CalculateExistingProtection to
' ExistingProtectionCosts for it to count.
Option Explicit On 

#Region " AffordabilityCalculator Class "

Public Class AffordabilityCalculator

#Region " Event Handlers "

	Public Event OnClientsTotalNetIncomeChanged()
	Public Event OnMortgageRepaymentChanged()
	Public Event OnTotalExpenditureChanged()
	Public Event OnNetDisposableIncomeChanged()

#End Region

#Region " Private Variables "

	Private mMortgageRepaymentCalculator As IMortgageRepaymentCalculator

	Private mClientData As crmDBA.Client

	Private mClient1NetIncome As Double
	Private mClient2NetIncome As Double
	Private mClientsTotalNetIncome As Double

	Private mLoanAmount As Double
	Private mTerm As Integer
	Private mMortgageRepayment As Double

	Private mExistingCommitments As Double
	Private mUtilityCosts As Double
	Private mTravelCosts As Double
	Private mSubsistenceCosts As Double
	Private mExistingProtectionCosts As Double
	Private mOtherRegularCommitments As Double
	Private mTotalExpenditure As Double

	Private mNetDisposableIncome As Double

#End Region

#Region " Constructor "

	''' <summary>
	''' The repayment calculator is required, and a missing one is rejected with
	''' NullReferenceException. ClientData may be Nothing, in which case CalculateExistingProtection
	''' returns 0.
	''' </summary>
	Public Sub New(ByVal MortgageRepaymentCalculator As IMortgageRepaymentCalculator, ByVal ClientData As crmDBA.Client)
		If (MortgageRepaymentCalculator Is Nothing) Then
			Throw New NullReferenceException("MortgageRepaymentCalculator was not specified")
		End If
		Me.mMortgageRepaymentCalculator = MortgageRepaymentCalculator
		mClientData = ClientData
	End Sub

#End Region

#Region " Client Net Income "

	Public Property Client1NetIncome() As Double
		Get
			Return (Me.mClient1NetIncome)
		End Get
		Set(ByVal Value As Double)
			' Only an actual change triggers recalculation. Every other setter has the same guard
			' except ExistingProtectionCosts.
			If Value <> Me.mClient1NetIncome Then
				Me.mClient1NetIncome = Value
				Me.CalculateClientsTotalNetIncome()
			End If
		End Set
	End Property

	Public Property Client2NetIncome() As Double
		Get
			Return (Me.mClient2NetIncome)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mClient2NetIncome Then
				Me.mClient2NetIncome = Value
				Me.CalculateClientsTotalNetIncome()
			End If
		End Set
	End Property

	Private Sub CalculateClientsTotalNetIncome()
		Dim newTotal As Double
		newTotal = Me.mClient1NetIncome + Me.mClient2NetIncome
		' The 0.01 tolerance suppresses events for sub-penny drift. For example, incomes of 1500
		' and 999.995 give 2499.995, which counts as equal to a stored 2500, so the stored total
		' stays 2500 and nothing fires.
		If Not Me.EqualTo2dp(newTotal, Me.mClientsTotalNetIncome) Then
			Me.mClientsTotalNetIncome = newTotal
			RaiseEvent OnClientsTotalNetIncomeChanged()
			Me.CalculateNetDisposableIncome()
		End If
	End Sub

	Public ReadOnly Property ClientsTotalNetIncome() As Double
		Get
			Return (Me.mClientsTotalNetIncome)
		End Get
	End Property

#End Region

#Region " Mortgage Repayment "

	Public Property LoanAmount() As Double
		Get
			Return (Me.mLoanAmount)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mLoanAmount Then
				Me.mLoanAmount = Value
				Me.CalculateMonthlyMortgageRepayment()
			End If
		End Set
	End Property

	Public Property Term() As Integer
		Get
			Return (Me.mTerm)
		End Get
		Set(ByVal Value As Integer)
			If Value <> Me.mTerm Then
				Me.mTerm = Value
				Me.CalculateMonthlyMortgageRepayment()
			End If
		End Set
	End Property

	Private Sub CalculateMonthlyMortgageRepayment()
		With Me.mMortgageRepaymentCalculator
			' The loan amount is narrowed to Single for the calculator, so it carries only about
			' seven significant digits.
			.LoanAmount = CSng(Me.mLoanAmount)
			.Term = Me.mTerm

			' Unlike the totals, the repayment is stored and its event raised on every call, even
			' when the calculator returns the same value.
			Me.mMortgageRepayment = .MonthlyRepayment

			RaiseEvent OnMortgageRepaymentChanged()

			Me.CalculateTotalExpenditure()
		End With
	End Sub

	Public ReadOnly Property MortgageRepayment() As Double
		Get
			Return (Me.mMortgageRepayment)
		End Get
	End Property

#End Region

#Region " Total Expenditure "

	Public Property ExistingCommitments() As Double
		Get
			Return (Me.mExistingCommitments)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mExistingCommitments Then
				Me.mExistingCommitments = Value
				Me.CalculateTotalExpenditure()
			End If
		End Set
	End Property

	Public Property UtilityCosts() As Double
		Get
			Return (Me.mUtilityCosts)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mUtilityCosts Then
				Me.mUtilityCosts = Value
				Me.CalculateTotalExpenditure()
			End If
		End Set
	End Property

	Public Property TravelCosts() As Double
		Get
			Return (Me.mTravelCosts)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mTravelCosts Then
				Me.mTravelCosts = Value
				Me.CalculateTotalExpenditure()
			End If
		End Set
	End Property

	Public Property SubsistenceCosts() As Double
		Get
			Return (Me.mSubsistenceCosts)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mSubsistenceCosts Then
				Me.mSubsistenceCosts = Value
				Me.CalculateTotalExpenditure()
			End If
		End Set
	End Property

	Public Property ExistingProtectionCosts() As Double
		Get
			Return (Me.mExistingProtectionCosts)
		End Get
		Set(ByVal Value As Double)
			' Every assignment recalculates total expenditure, even an unchanged value. That
			' method still raises events only when the total moves by 0.01 or more.
			Me.mExistingProtectionCosts = Value
			Me.CalculateTotalExpenditure()
		End Set
	End Property

	''' <summary>
	''' Sums the client's active insurance plan payments as a monthly figure and returns it without
	''' updating ExistingProtectionCosts.
	''' </summary>
	Public Function CalculateExistingProtection() As Double
		Dim Retval As Double = 0.0
		Dim row As crmDBA.ClientDataSet.ClientProductsRow

		If Not mClientData Is Nothing Then
			Using ds As DataSet = mClientData.GetInsurancePlans
				Dim table As DataTable = ds.Tables(0)
				If table.Rows.Count > 0 Then
					For Each row In table.Rows
						' Deleted rows are skipped, as are rows missing either the payment or its
						' frequency.
						If (row.RowState <> DataRowState.Deleted) AndAlso Not (row.IsPaymentNull Or row.IsPayment_FeqNull) Then
							' Only plans explicitly marked as not being replaced are counted. A
							' null ReplaceWithNew excludes the plan as well.
							If Not row.IsReplaceWithNewNull AndAlso Not row.ReplaceWithNew Then
								'Convert to monthly amount
								Select Case LCase(row.Payment_Feq)
									Case "w"        'Weekly
										Retval += row.Payment * 4.3
									Case "m"        'Monthly
										Retval += row.Payment
									Case "q"        'Quarterly
										Retval += row.Payment / 3
									Case "a"        'Annually
										Retval += row.Payment / 12
									Case "single payment"   'Single
										'Do nothing
								End Select
							End If
						End If
					Next
				End If
				table = Nothing
			End Using
		End If

		Return Retval

	End Function

	Public Property OtherRegularCommitments() As Double
		Get
			Return (Me.mOtherRegularCommitments)
		End Get
		Set(ByVal Value As Double)
			If Value <> Me.mOtherRegularCommitments Then
				Me.mOtherRegularCommitments = Value
				Me.CalculateTotalExpenditure()
			End If
		End Set
	End Property

	Private Sub CalculateTotalExpenditure()
		Dim newTotal As Double
		' The mortgage repayment is part of expenditure, so a loan or term change reaches
		' disposable income through here.
		newTotal = _
		 (Me.mMortgageRepayment) _
		 + (Me.mExistingCommitments) _
		 + (Me.mUtilityCosts) _
		 + (Me.mTravelCosts) _
		 + (Me.mSubsistenceCosts) _
		 + (Me.mExistingProtectionCosts) _
		 + (Me.mOtherRegularCommitments)

		If Not Me.EqualTo2dp(newTotal, Me.mTotalExpenditure) Then
			Me.mTotalExpenditure = newTotal
			RaiseEvent OnTotalExpenditureChanged()
			Me.CalculateNetDisposableIncome()
		End If
	End Sub

	Public ReadOnly Property TotalExpenditure() As Double
		Get
			Return (Me.mTotalExpenditure)
		End Get
	End Property

#End Region

#Region " Disposable Income "

	Private Sub CalculateNetDisposableIncome()
		Dim newDisposableIncome As Double
		' Uses whichever totals are current. For example, income of 3000 and expenditure of 2200
		' give 800, and a negative result is kept as it is.
		newDisposableIncome = Me.mClientsTotalNetIncome - Me.mTotalExpenditure
		If Not Me.EqualTo2dp(newDisposableIncome, Me.mNetDisposableIncome) Then
			Me.mNetDisposableIncome = newDisposableIncome
			RaiseEvent OnNetDisposableIncomeChanged()
		End If
	End Sub

	Public ReadOnly Property NetDisposableIncome() As Double
		Get
			Return (Me.mNetDisposableIncome)
		End Get
	End Property

#End Region

#Region " Utility Methods "

	Private Function EqualTo2dp(ByVal Value1 As Double, ByVal Value2 As Double) As Boolean
		' True when the values differ by less than 0.01. So 10.004 and 10.0 count as equal, but
		' 10.02 and 10.0 do not.
		Return (Math.Abs(Value1 - Value2) < 0.01)
	End Function

#End Region

End Class

#End Region
