''' <summary>
''' Builds a diary task query from a resource chosen by database type, appends user, due-date and
''' branch filters, and stores the result in Data.
''' </summary>
Public Class TasksList
    Public Data As DataSet
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal Username As String, ByVal dateOption As String, ByVal Branch As String)
        Dim sql As String = IIf(DBvalue.isAccessDb, My.Resources.DiaryTasksAccessQuery, My.Resources.DiaryTasksSQLQuery)
        ' Each filter is appended with " and ", so both resource queries must already end inside a
        ' WHERE clause.
        If Username <> "All" Then sql += " and Users.[user_name] = " & DataAccess.dbS(Username)
        ' Each date option sets only an upper bound at 23:59 of the target day, so overdue tasks
        ' always appear. For example, "Next 7 days" on the 1st includes everything due before
        ' 23:59 on the 8th. Any other dateOption adds no date filter.
        If dateOption = "Today" Then
            sql += " and ClientTasks.[dateDue] < " & DataAccess.dbDf(Now.Date & " 23:59", False)
        ElseIf dateOption = "Next 7 days" Then
            sql += " and ClientTasks.[dateDue] < " & DataAccess.dbDf(Now.Date.AddDays(7) & " 23:59", False)
        ElseIf dateOption = "Next 14 days" Then
            sql += " and ClientTasks.[dateDue] < " & DataAccess.dbDf(Now.Date.AddDays(14) & " 23:59", False)
        ElseIf dateOption = "Due in 1 month" Then
            sql += " and ClientTasks.[dateDue] < " & DataAccess.dbDf(Now.Date.AddDays(30) & " 23:59", False)
        End If
        ' LIKE is used, so any wildcard characters in Branch act as patterns.
        If Branch <> "All" Then sql += " and Users.Branch like " & DataAccess.dbS(Branch)
        Data = DataAccess.GetDataSet(sql, DBvalue)
    End Sub
End Class
