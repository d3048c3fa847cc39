''' <summary>
''' Submission states: three negative codes, Error as zero and Success as one.
''' </summary>
Public Enum CorporateSubmissionStatusCode

    SubmittedExternally = -3
    ReadyToSubmit = -2
    Submitted = -1
    [Error] = 0
    Success = 1

End Enum
