Namespace FactFindNew.Insurance.SELNOVAN
Partial Public Class InsuranceNeedsController

    ''' <summary>
    ''' After the base wiring, the panel this variant hides is taken from the screen.
    ''' </summary>
    Protected Overrides Property InsuranceNeedsControl() As InsuranceNeeds
        Get
            Return MyBase.InsuranceNeedsControl
        End Get
        Set(ByVal Value As InsuranceNeeds)
            MyBase.InsuranceNeedsControl = Value
            Me.CICCrapPanelControl = Value.PanelCICcrap
        End Set
    End Property

End Class
End Namespace
