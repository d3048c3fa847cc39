' Marketing menu screen whose two links send the user to the promotions screen or the mailshot
' screen through Main.MoveToScreen, passing an empty second argument.
Partial Public Class MarketingMenu
    Inherits crm.BaseScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The setter discards the value, so this screen always reports itself as editable, whatever
    ''' the base screen tries to set.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Private Sub Adverts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Adverts.LinkClicked
        Main.MoveToScreen("MarketingPromotions", "")
    End Sub

    Private Sub MailShot_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles MailShot.LinkClicked
        Main.MoveToScreen("MarketingMailShot", "")
    End Sub
End Class
