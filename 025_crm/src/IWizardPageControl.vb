''' <summary>
''' One page of a wizard run by WizardController. The controller hands each page the wizard's data,
''' shows its Title, and enables Next/Finish from IsValid; OnActivity tells it to check again.
''' </summary>
Public Interface IWizardPageControl

    Event OnActivity(ByVal sender As IWizardPageControl)

    Property Data() As Object
    ReadOnly Property IsValid() As Boolean
    ReadOnly Property Title() As String

End Interface
