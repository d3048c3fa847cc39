''' <summary>
''' Provides the modeless find window. It rebuilds its column list from the grid only when the grid
''' changes, and it writes typed text and the chosen column straight into a shared params object. It
''' raises OnFindText with that object when a find button is pressed.
''' </summary>
Public Class frmFindInDGV

    Public Event OnColumnChanged(ByVal Params As FindInDGVParams)
    Public Event OnFindText(ByVal Params As FindInDGVParams)

    Private mColumnItems As ComboBoxItems = Nothing

    Private Shared mParams As FindInDGVParams = Nothing

    ''' <summary>
    ''' Closing by the user only hides the form. The single instance FindInDGV keeps is then reused, and its
    ''' column list and typed text survive until the next Display.
    ''' </summary>
    Private Sub frmFindInDGV_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Visible = False
        End If
    End Sub

    Public Sub Display(ByVal Params As FindInDGVParams, Optional ByVal Owner As Windows.Forms.Form = Nothing)
        ' On the first call mColumnItems is Nothing, so OrElse stops before mParams, which is
        ' still Nothing then, is read. Otherwise the list and text box are rebuilt only for a
        ' different grid, so typed text is kept.
        Dim bDisplayColumns As Boolean = (mColumnItems Is Nothing OrElse Params.DataGridView IsNot mParams.DataGridView)
        mParams = Params
        If bDisplayColumns Then
            mColumnItems = New ComboBoxItems(cboColumn)
            For Each objColumn As DataGridViewColumn In mParams.DataGridView.Columns
                mColumnItems.Add(New ComboBoxItem(objColumn.Index, objColumn.HeaderText))
            Next
            txtFindValue.Text = mParams.FindValue
        End If
        mColumnItems.SelectedItem = mColumnItems.Find(mParams.ColumnIndex)
        ' The default button follows the last direction, so pressing Enter repeats the previous
        ' search direction.
        Select Case mParams.Direction
            Case FindInDGVDirection.Forwards
                Me.AcceptButton = btnFindNext
                btnFindNext.Focus()
            Case FindInDGVDirection.Backwards
                Me.AcceptButton = btnFindPrev
                btnFindPrev.Focus()
        End Select
        If Me.Visible = False Then
            Me.Show(Owner)
        End If
    End Sub

    Private Sub btnFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNext.Click
        Me.AcceptButton = btnFindNext
        ' Direction is stored on the shared params before raising the event, and FindText reads it
        ' to choose the step and the wrap prompt.
        mParams.Direction = FindInDGVDirection.Forwards
        RaiseEvent OnFindText(mParams)
    End Sub

    Private Sub btnFindPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPrev.Click
        Me.AcceptButton = btnFindPrev
        mParams.Direction = FindInDGVDirection.Backwards
        RaiseEvent OnFindText(mParams)
    End Sub

    Private Sub txtFindValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindValue.TextChanged
        ' Updated on every keystroke, so the next find uses the current text without any apply
        ' step.
        mParams.FindValue = txtFindValue.Text
    End Sub

    Private Sub cboColumn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColumn.SelectedIndexChanged
        mParams.ColumnIndex = mColumnItems.SelectedItem.Id
        RaiseEvent OnColumnChanged(mParams)
    End Sub

End Class
