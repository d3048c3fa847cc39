''' <summary>
''' A view that lists the rows of one table and reports the row the user selects. Controllers
''' set Data, read or set SelectedRow, and react to OnRowSelected.
''' </summary>
Public Interface IViewList(Of TTable As DataTable, TRow As DataRow)

    Event OnRowSelected()

    Property Data() As TTable
    Property SelectedRow() As TRow

End Interface
