''' <summary>
''' Screen that always reports not read-only and ignores any attempt to set it; its link opens the
''' CommissionDue screen through Main.MoveToScreen.
''' </summary>
Public Class Commission
    Inherits BaseScreen

    <System.ComponentModel.DefaultValue(False)> _
    Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Main.MoveToScreen("CommissionDue", "")
    End Sub

End Class
