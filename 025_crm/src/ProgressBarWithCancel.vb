' A progress window with a cancel button. A click raises CancelledByUser and then disables the
' button, so the event fires only once. Value reads and writes the inner progress bar directly.
Partial NotInheritable Class ProgressBarWithCancel

    Public Event CancelledByUser As CancelledByUserEventHandler

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        RaiseEvent CancelledByUser(Me, New ProgressBarWithCancelEventArgs)
        Me.ButtonCancel.Enabled = False
    End Sub
    Public Property Value() As Integer
        Get
            Return Me.ProgressBar1.Value
        End Get
        Set(ByVal Value As Integer)
            Me.ProgressBar1.Value = Value
        End Set
    End Property
    Public Sub New(ByVal Title As String)
        InitializeComponent()
        Me.Text = Title

    End Sub

End Class
''' <summary>
''' Carries no data; it only signals the cancellation.
''' </summary>
Public NotInheritable Class ProgressBarWithCancelEventArgs
    Inherits System.EventArgs
End Class
