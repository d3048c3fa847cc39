''' <summary>
''' Shows a progress bar whose caption repeats its current percentage.
''' </summary>
Public Class ProgressBar
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub updateBar(ByVal newvalue As Integer)
        Bar.Value = newvalue
        Me.Text = "Progress " & newvalue & "%"
    End Sub
End Class
