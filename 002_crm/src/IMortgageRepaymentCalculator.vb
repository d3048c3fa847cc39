''' <summary>
''' Calculator contract: set loan amount and term, read the monthly repayment.
''' </summary>
Public Interface IMortgageRepaymentCalculator

    Property LoanAmount() As Single
    Property Term() As Integer
    ReadOnly Property MonthlyRepayment() As Single

End Interface
