Namespace FactFindNew

    ''' <summary>
    ''' Passed in place of an applicant number when a FieldChange comes from a page that belongs to
    ''' the case rather than to one applicant; applicants are 1 and 2.
    ''' </summary>
    Public Enum FFControl As Integer
        Mortgage = 0
    End Enum

    Public Module FactFindData
        ''' <summary>
        ''' A stored "No" answer, as OptionYesNo saves it.
        ''' </summary>
        Public Const VB6_DATA_NO As String = "No"
    End Module

End Namespace
