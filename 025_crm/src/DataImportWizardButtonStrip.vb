''' <summary>
''' Adapts a strip of four buttons to the IViewWizardButtonStrip interface so a wizard controller
''' can drive navigation without touching controls. Each click handler only raises the matching
''' interface event: Back raises OnPrevClick, NextStep raises OnNextClick, and Finish and Cancel
''' raise their own events, leaving all step logic to subscribers. The properties read and write the
''' buttons' Enabled state directly, and CancelVisible does the same for the Cancel button's
''' visibility. The class holds no state of its own, so the buttons are the only record of what is
''' enabled or shown.
''' </summary>
Public Class DataImportWizardButtonStrip
    Implements IViewWizardButtonStrip


    Public Event OnCancelClick() Implements IViewWizardButtonStrip.OnCancelClick
    Public Event OnFinishClick() Implements IViewWizardButtonStrip.OnFinishClick
    Public Event OnNextClick() Implements IViewWizardButtonStrip.OnNextClick
    Public Event OnPrevClick() Implements IViewWizardButtonStrip.OnPrevClick

    Public Property CancelEnabled() As Boolean Implements IViewWizardButtonStrip.CancelEnabled
        Get
            Return Cancel.Enabled
        End Get
        Set(ByVal value As Boolean)
            Cancel.Enabled = value
        End Set
    End Property

    Public Property CancelVisible() As Boolean Implements IViewWizardButtonStrip.CancelVisible
        Get
            Return Cancel.Visible
        End Get
        Set(ByVal value As Boolean)
            Cancel.Visible = value
        End Set
    End Property

    Public Property FinishEnabled() As Boolean Implements IViewWizardButtonStrip.FinishEnabled
        Get
            Return Finish.Enabled
        End Get
        Set(ByVal value As Boolean)
            Finish.Enabled = value
        End Set
    End Property

    Public Property NextEnabled() As Boolean Implements IViewWizardButtonStrip.NextEnabled
        Get
            Return NextStep.Enabled
        End Get
        Set(ByVal value As Boolean)
            NextStep.Enabled = value
        End Set
    End Property

    Public Property PrevEnabled() As Boolean Implements IViewWizardButtonStrip.PrevEnabled
        Get
            Return Back.Enabled
        End Get
        Set(ByVal value As Boolean)
            Back.Enabled = value
        End Set
    End Property

    Private Sub Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back.Click
        RaiseEvent OnPrevClick()
    End Sub

    Private Sub NextStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextStep.Click
        RaiseEvent OnNextClick()
    End Sub

    Private Sub Finish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Finish.Click
        RaiseEvent OnFinishClick()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        RaiseEvent OnCancelClick()
    End Sub
End Class
