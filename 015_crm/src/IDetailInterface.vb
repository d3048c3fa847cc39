''' <summary>
''' Loads and saves a t, exposing read-only and unsaved-change state.
''' </summary>
Public Interface IDetailInterface(Of t)

    Sub LoadData(ByVal Data As t)
    Sub SaveData(ByVal Data As t)

    Property [ReadOnly]() As Boolean
    ReadOnly Property isDirty() As Boolean

End Interface
