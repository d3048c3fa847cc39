''' <summary>
''' Pairs an integration type, default UAIS, with a submit type of Quote or Referral.
''' </summary>
Public Class claLinkType
    Public eInsuranceType As GalnoRix.Intergration.eIntegrationType = GalnoRix.Intergration.eIntegrationType.UAIS
    Public Enum SubmitType
        Quote = 1
        Referral = 2
    End Enum
    Public eLinkType As SubmitType = SubmitType.Quote
End Class
