''' <summary>
''' Form that shows a percentage on its Bar control and in its caption, which reads TitlePrefix
''' followed by, for example, "Progress 42%".
''' </summary>
Public Class ProgressBar

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _TitlePrefix As String
    Public Property TitlePrefix() As String
        Get
            Return _TitlePrefix
        End Get
        Set(ByVal Value As String)
            _TitlePrefix = Value
        End Set
    End Property

    Public Sub updateBar(ByVal newvalue As Integer)
        Bar.Value = newvalue
        Me.Text = TitlePrefix & "Progress " & newvalue & "%"
    End Sub

End Class
