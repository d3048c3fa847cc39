Public Class Setup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint

    End Sub

    Private Sub Header1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header1.Load

    End Sub
End Class
