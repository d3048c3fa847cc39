''' <summary>
''' The Prev, Next, Finish and Cancel buttons of a wizard.
''' </summary>
Public Interface IViewWizardButtonStrip

    Event OnCancelClick()
    Event OnFinishClick()
    Event OnNextClick()
    Event OnPrevClick()

    Property CancelEnabled() As Boolean
    Property CancelVisible() As Boolean
    Property FinishEnabled() As Boolean
    Property NextEnabled() As Boolean
    Property PrevEnabled() As Boolean

End Interface
