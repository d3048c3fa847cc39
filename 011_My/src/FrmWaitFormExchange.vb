''' <summary>
''' Form that any thread can dismiss: off the UI thread, CloseForm re-queues itself with
''' BeginInvoke, so Close runs only on the thread that owns the form.
''' </summary>
Public Class FrmWaitFormExchange

    Private Delegate Sub MergeThreadsClose()

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub CloseForm()
        If Me.InvokeRequired Then
            Dim sfuCloseForm As New MergeThreadsClose(AddressOf CloseForm)
            Me.BeginInvoke(sfuCloseForm)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub FrmWaitFormExchange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
