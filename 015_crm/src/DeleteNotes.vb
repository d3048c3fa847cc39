''' <summary>
''' Lets the user tick notes in a grid and delete the ticked ones from the shared client dataset.
''' The constructor styles the grid and binds it to notes that either have an empty ShowBranchOnly
''' or match the current user's branch, newest first. Clicking a cell in the select column toggles
''' its tick, and every row click re-checks whether Ok should be enabled. On confirmation, ticked
''' rows are deleted and the dialog returns OK.
''' </summary>
Public Class DeleteNotes

#Region "NotesView Property"
    Private Property NotesView_SelectValue(ByVal rowIndex As Integer) As Boolean
        Get
            ' An unset cell counts as unticked, which keeps the Boolean cast from failing on
            ' Nothing.
            Return NotesView.Rows(rowIndex).Cells(NotesView_Select.Name).Value IsNot Nothing AndAlso DirectCast(NotesView.Rows(rowIndex).Cells(NotesView_Select.Name).Value, Boolean)
        End Get
        Set(ByVal value As Boolean)
            NotesView.Rows(rowIndex).Cells(NotesView_Select.Name).Value = value
        End Set
    End Property

#End Region

#Region "Form"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        GridStyles.SetGridStyle(NotesView, False, True)

        DataBindNotesView()
    End Sub

    Private Sub DataBindNotesView()
        NotesView.DataSource = New BindingSource(CType(ClientData.DB.Notes.Select("ShowBranchOnly = '' OR ShowBranchOnly = " & crmDBA.DataAccess.dbS(CurrentUser.Branch), "Created_Date DESC"), crmDBA.ClientDataSet.NotesRow()), Nothing)
    End Sub
    Private Sub NotesView_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles NotesView.DataError
        e.Cancel = True
    End Sub
    Private Sub NotesView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles NotesView.CellClick
        ' Header clicks report row index -1 and are ignored.
        If e.RowIndex > -1 Then
            If e.ColumnIndex = NotesView_Select.Index Then
                NotesView_SelectValue(e.RowIndex) = Not NotesView_SelectValue(e.RowIndex)
            End If

            EnableOk()
        End If
    End Sub
    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
        If crmDBA.DataAccess.MsgBox("Are you sure you want to delete the selected notes?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
            ' Walks from the last row to the first, so rows not yet visited keep their indexes if
            ' a deletion removes rows from the grid.
            For i As Integer = NotesView.Rows.Count - 1 To 0 Step -1
                If NotesView_SelectValue(i) Then
                    DirectCast(NotesView.Rows(i).DataBoundItem, crmDBA.ClientDataSet.NotesRow).Delete()
                End If

            Next

            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DeleteNotes_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        For Each row As DataGridViewRow In NotesView.Rows
            ' Any non-empty ShowBranchOnly marks the row as private in the display.
            If DirectCast(row.Cells(NotesView_ShowBranchOnly.Name).Value, String).Length > 0 Then
                row.Cells(NotesView_Private.Name).Value = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ok stays enabled only while at least one row is ticked, and the scan stops at the first tick
    ''' it finds.
    ''' </summary>
    Private Sub EnableOk()
        Dim selected As Boolean = False

        For i As Integer = 0 To NotesView.Rows.Count - 1
            If NotesView_SelectValue(i) Then
                selected = True
                Exit For
            End If
        Next

        Ok.Enabled = selected
    End Sub
#End Region

End Class
