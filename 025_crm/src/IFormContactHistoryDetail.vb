''' <summary>
''' The contact history detail dialog, standard or Lanvalor. Display shows the row modally and
''' returns True when it was saved; CreateTask then says whether a follow-up task is wanted.
''' </summary>
Public Interface IFormContactHistoryDetail

    Function Display(ByVal Data As crmDBA.ClientDataSet.ContactHistoryRow) As Boolean
    ReadOnly Property CreateTask() As Boolean

End Interface
