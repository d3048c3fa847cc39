''' <summary>
''' Runs a wizard's pages from a start page, raising OnPageChanging before each page is shown and
''' OnFinish or OnCancel at the end.
''' </summary>
Public Interface IWizardController

    Event OnPageChanging(ByVal sender As Object, ByVal e As WizardControllerEventArgs)
    Event OnFinish()
    Event OnCancel()

    Sub Start(ByVal Data As Object, Optional ByVal StartPage As IWizardPageControl = Nothing)

End Interface
