''' <summary>
''' A view that shows and edits one row. Data hands the row in and, when read, returns it with the
''' values of the controls; EditActivity is raised on each change made in edit mode.
''' </summary>
Public Interface IViewDetailEdit(Of TRow As DataRow)

    Event EditActivity()

    Property Data() As TRow
    Property EditMode() As Boolean
    ReadOnly Property IsValid() As Boolean

End Interface
