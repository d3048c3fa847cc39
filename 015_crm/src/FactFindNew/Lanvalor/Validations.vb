Namespace FactFindNew.Lanvalor
Public Module Validations
    ''' <summary>
    ''' Age, in years, at which the applicant is treated as reaching normal retirement.
    ''' </summary>
    Public Const iRetirementAge As Integer = 65
    Private Const sRetirementMessage As String = "Please advise your client that their new mortgage goes past normal retirement age and explain we recommend that all mortgages are paid off before normal retirement."

    ''' <summary>
    ''' Returns the warning text when the mortgage would end after the applicant's 65th birthday,
    ''' else an empty string; a zero or negative term always gives empty.
    ''' </summary>
    Public Function RetirementAgeValidation(ByVal pApplicantDOB As Date, ByVal iTerm As Integer) As String
        Dim sResult As String = ""
        If iTerm > 0 Then
            ' Example: with a 65th birthday ten years from today, a 12-year term gives the message
            ' but a 10-year term does not, because the dates are equal rather than later.
            If Today.AddYears(iTerm) > pApplicantDOB.AddYears(iRetirementAge) Then
                sResult = sRetirementMessage
            End If
        End If
        Return sResult
    End Function

End Module
End Namespace
