''' <summary>
''' Estimates a monthly mortgage repayment by scaling the loan amount by a per-1000 repayment rate
''' read from user settings, with the term choosing which setting is read. Set LoanAmount and Term
''' before reading MonthlyRepayment, because the getter works from the stored fields on every read
''' and caches nothing. If no rate is found, it shows a message box and returns 0.
''' </summary>
Public Class EstimatedMortgageRepaymentCalculator
    Implements crm.IMortgageRepaymentCalculator

#Region " Properties "

    Private mLoanAmount As Single
    Property LoanAmount() As Single Implements crm.IMortgageRepaymentCalculator.LoanAmount
        Get
            Return mLoanAmount
        End Get
        Set(ByVal value As Single)
            mLoanAmount = value
        End Set
    End Property

    Private mTerm As Integer
    Property Term() As Integer Implements crm.IMortgageRepaymentCalculator.Term
        Get
            Return mTerm
        End Get
        Set(ByVal value As Integer)
            mTerm = value
        End Set
    End Property

    ReadOnly Property MonthlyRepayment() As Single Implements crm.IMortgageRepaymentCalculator.MonthlyRepayment
        Get

            Dim repayPer1000 As Single = -99
            With GlobalApp.User
                ' Terms fall into five-year bands: a term of zero or less uses the 5-year key, 12
                ' uses the 15-year key, and anything over 30, such as 40, uses the 35-year key.
                If Me.mTerm <= 5 Then
                    repayPer1000 = CSng(.GetValue("Mortgage5YrPer1000", "-99"))
                ElseIf Me.mTerm <= 10 Then
                    repayPer1000 = CSng(.GetValue("Mortgage10YrPer1000", "-99"))
                ElseIf Me.mTerm <= 15 Then
                    repayPer1000 = CSng(.GetValue("Mortgage15YrPer1000", "-99"))
                ElseIf Me.mTerm <= 20 Then
                    repayPer1000 = CSng(.GetValue("Mortgage20YrPer1000", "-99"))
                ElseIf Me.mTerm <= 25 Then
                    repayPer1000 = CSng(.GetValue("Mortgage25YrPer1000", "-99"))
                ElseIf Me.mTerm <= 30 Then
                    repayPer1000 = CSng(.GetValue("Mortgage30YrPer1000", "-99"))
                Else
                    repayPer1000 = CSng(.GetValue("Mortgage35YrPer1000", "-99"))
                End If
            End With

            ' -99 is both the starting value and the default passed to each lookup, so a stored
            ' rate of -99 is also treated as missing.
            If repayPer1000 = -99 Then
                MessageBox.Show("Unable to estimate monthly mortgage repayment." & ControlChars.NewLine & ControlChars.NewLine & _
                "Check input values and setup values .", "Mortgage Repayments")
                Return 0
            End If

            ' Midpoints round away from zero: a 100100 loan at 5 per 1000 gives 500.5, which is
            ' returned as 501 and not the banker's 500.
            Return CSng(System.Math.Round(Me.mLoanAmount * repayPer1000 / 1000, 0, MidpointRounding.AwayFromZero))

        End Get
    End Property

#End Region

End Class
