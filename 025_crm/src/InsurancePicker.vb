''' <summary>
''' A list dialog: selecting an entry enables btnOK, and double-clicking one closes the dialog with
''' OK, so the caller reads lstProvider.SelectedItem after ShowDialog returns.
''' </summary>
Public Class InsurancePicker
    Public Sub AddItem(ByVal name As String)
        Me.lstProvider.Items.Add(name)
    End Sub

    Private Sub lstProvider_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProvider.DoubleClick
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProvider.SelectedIndexChanged
        Me.btnOK.Enabled = True
    End Sub
End Class
