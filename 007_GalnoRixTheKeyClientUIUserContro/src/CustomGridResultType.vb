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
    ''' <summary>
    ''' The names the screens use for the same result sets. Each keeps its set's ResultID, the key
    ''' of the stored grid layouts.
    ''' </summary>
    Client = ClientSearchResults
    Products = CaseSearchResults
    Mortgages = ClientProductResults
    PipelineSales = AdminPipelineSalesResults
    DiaryTasks = AdminDiaryTasksResults
    eAccountSearch = AdminContactsResults
    Commission = CommissionsDueResults
End Enum
