Option Strict On
Option Explicit On


Public Class Header

    Private shiftkey As Boolean

    ''' <summary>
    ''' InitializeComponent builds the TitleText control, so it must run before Title is read or
    ''' set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Header_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Passes straight through to TitleText, so a new value shows on the label at once.
    ''' </summary>
    Public Property Title() As String
        Get
            Return TitleText.Text
        End Get
        Set(ByVal Value As String)
            TitleText.Text = Value
        End Set
    End Property

    Private Sub TitleText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleText.Click

    End Sub

    Private Sub Header_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub


    Private Sub ShowAdvancedSettings()

    End Sub
End Class
