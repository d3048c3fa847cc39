''' <summary>
''' Starts at 1, so the default value 0 has no name.
''' </summary>
Public Enum IncomeExpenditureTypes
    'Total Annual Income
    Total_Annual_Income = 1
    'Monthly Net Take Home Pay
    Monthly_Net_Take_Home_Pay = 2
    'Total Expenditure
    Total_Expenditure = 3
End Enum
