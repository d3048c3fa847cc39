' Promotions screen that, when it loads, switches its template control to advert mode and reloads
' the documents.
Partial Public Class MarketingPromotions
    Inherits crm.BaseScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Private Sub MarketingPromotions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag is set before RefreshDocs so that the refresh runs in advert mode.
        Templates1.Adverts = True
        Templates1.RefreshDocs()
    End Sub
End Class
