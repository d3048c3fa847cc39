''' <summary>
''' A form that builds its designer controls on construction and declares a parameterless delegate
''' type.
''' </summary>
Public Class WaitForExchange

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click


    End Sub

    Private Delegate Sub MergeThreadsClose()
End Class
