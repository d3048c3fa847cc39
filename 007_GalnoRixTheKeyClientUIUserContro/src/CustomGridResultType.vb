<CLSCompliant(True)> _
Public Enum CustomGridResultType
    ''' <summary>
    ''' Zero is an unset value's default; later members count up from one.
    ''' </summary>
    None = 0
    ClientSearchResults
    CaseSearchResults
    ClientProductResults
    AdminPipelineProductsResults
    AdminPipelineSalesResults
    AdminDiaryTasksResults
    AdminContactsResults
    CommissionsDueResults
End Enum
