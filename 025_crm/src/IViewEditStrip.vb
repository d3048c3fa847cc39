''' <summary>
''' The strip of New, Edit, Delete, Save and Cancel buttons a controller drives beside a list or a
''' detail view.
''' </summary>
Public Interface IViewEditStrip

    Event OnNewClick()
    Event OnDeleteClick()
    Event OnEditClick()
    Event OnSaveClick()
    Event OnCancelClick()

    Property NewEnabled() As Boolean
    Property DeleteEnabled() As Boolean
    Property EditEnabled() As Boolean
    Property SaveEnabled() As Boolean
    Property CancelEnabled() As Boolean
    ''' <summary>
    ''' True shows Save and Cancel in place of New, Edit and Delete.
    ''' </summary>
    Property EditMode() As Boolean
    Property NewVisible() As Boolean
    Property DeleteVisible() As Boolean
    Property EditVisible() As Boolean
    Property SaveCancelVisible() As Boolean
    Property EditText() As String
    Property [ReadOnly]() As Boolean

End Interface
