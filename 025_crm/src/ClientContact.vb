''' <summary>
''' The first client screen of every version except FenvaDor (which has ClientContactAH alone):
''' the same contact details, checks and saving as ClientContactAH, with the applicants' marketing
''' consent (contact by e-mail and by post) below them.
''' </summary>
Public Class ClientContact
    Inherits ClientContactAH

    Friend WithEvents MarketingConsent1 As MarketingConsent

    Public Sub New()
        MyBase.New()
        MarketingConsent1 = New MarketingConsent
        MarketingConsent1.Location = New System.Drawing.Point(17, 636)
        MarketingConsent1.Name = "MarketingConsent1"
        MarketingConsent1.TabIndex = 50
        ' The consent checks the applicants' e-mail addresses on this screen.
        MarketingConsent1.ParentControl = Me
        Panel1.AutoScroll = True
        Panel1.Controls.Add(MarketingConsent1)
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
            MarketingConsent1.ReadOnly = value
        End Set
    End Property

    Private Sub ClientContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MarketingConsent1.LoadData(GlobalApp.ClientData.DB.Client(0))
    End Sub

    Protected Overrides Sub SaveData()
        MyBase.SaveData()
        If MarketingConsent1.isDirty Then MarketingConsent1.SaveData(GlobalApp.ClientData.DB.Client(0))
    End Sub

End Class
