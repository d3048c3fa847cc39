''' <summary>
''' The reports scheduled to be run and e-mailed; a schedule deleted here is dropped when the
''' reports screen saves the system data.
''' </summary>
Public Class ViewSchedule

    Private Sub ViewSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ScheduleGrid.DataSource = New DataView(GlobalApp.User.db.Reports, "", "Description", DataViewRowState.CurrentRows)
        btnDelete.Enabled = ScheduleGrid.Rows.Count > 0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ScheduleGrid.CurrentRow Is Nothing Then Exit Sub
        Dim drv As DataRowView = TryCast(ScheduleGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        If GlobalFunctions.MsgBox("Delete the schedule " & crmDBA.DataAccess.dbnonull(drv("Description")) & "?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
            drv.Row.Delete()
            btnDelete.Enabled = ScheduleGrid.Rows.Count > 0
        End If
    End Sub

End Class
