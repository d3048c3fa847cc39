' Identifies which fact-find field a binding or field-change event refers to; it travels with an
' applicant number, the value and its Type through IFieldBinding.
Namespace FactFindNew

    ''' <summary>
    ''' Members number from 0 in declaration order, so inserting one renumbers every later member
    ''' wherever the Integer value is kept.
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
        ' Fields that bindings test for but that no control raises.
        Title
        ASU_Type
        ASU_Benefit
        ASU_For
        ASU_Term
    End Enum

End Namespace
