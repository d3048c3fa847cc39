Imports System.Windows.Forms
Imports crmControls

Public Class Header

    Private shiftkey As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Header_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the designer's SteelBlue with the configured caption colour.
        Me.BackColor = crmLinks.Colours.GetColor(crmLinks.crmCommon.UIColours.GridCaptionBackColour)
    End Sub

    Public Property Title() As String
        Get
            Return TitleText.Text
        End Get
        Set(ByVal Value As String)
            TitleText.Text = Value
        End Set
    End Property

    Private Sub TitleText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleText.Click
        ' The sender is the label, so this tests the header's own parent.
        If CType(sender, Control).Parent.Parent.GetType Is GetType(SetupGeneral) Then ShowAdvancedSettings()
    End Sub

    Private Sub Header_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        ' The sender is the header itself, so this tests its own parent.
        If CType(sender, Control).Parent.GetType Is GetType(SetupGeneral) Then ShowAdvancedSettings()
    End Sub

    Private Sub ShowAdvancedSettings()
        Using f As New AdvancedSettings
            f.ShowDialog()
        End Using
    End Sub

End Class
