Public Class ProgressBar

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' newvalue must lie within Bar's Minimum to Maximum range (0 to 100 by default) or setting
    ''' Value throws; the title shows it as a percentage.
    ''' </summary>
    Public Sub updateBar(ByVal newvalue As Integer)

        Bar.Value = newvalue
        Me.Text = "Progress " & newvalue & "%"
    End Sub

End Class
