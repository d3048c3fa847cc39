Namespace FactFindNew

    ''' <summary>
    ''' Values are implicit, from GoodHealth = 0 upward, so inserting a member shifts every later
    ''' value.
    ''' </summary>
    Public Enum FieldBinding As Integer
        GoodHealth
        Smoking
        NetMonthlyIncome
        LoanAmount
        LoanTerm
        ExistingProtection
        ExistingCommitments
        RentAmount
        CurrentMortgageAmount
        ReceiveIncomeIfUnableToWork
        HowMuchIncomeIfUnableToWork
        HowLongInMonthsIncomeReceivedIfUnableToWork
        SourceOfIncomeIfUnableToWork
    End Enum

End Namespace
