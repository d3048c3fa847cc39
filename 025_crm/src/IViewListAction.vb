''' <summary>
''' The new, edit and delete requests a list view raises from its own menu or keys, and its find
''' dialogue.
''' </summary>
Public Interface IViewListAction

    Event OnDelete()
    Event OnEdit()
    Event OnNew()

    Sub FindDialogue(ByVal Show As Boolean)

End Interface
