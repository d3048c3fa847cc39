Public Class ReportProgressDialog

    'When cancel is clicked, report to the app that the process should be cancelled.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting DialogResult ends a modal dialog; Close also ends one shown modeless.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
