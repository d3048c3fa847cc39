' Builds a per-user summary of open tasks and product pipeline counts for a branch. When the
' client's database method is "WS", a web service supplies the dataset. Otherwise it is computed
' locally. Locally, each user of the branch gets one row with an open-task count and product
' counts, where every product falls into at most one stage.
Namespace Clients.Admim
Public Class AdminSummary
    Public Function GetSummaryDataset(ByVal client As Client, ByVal branch As String, ByVal sysDataSet As UserData) As AdminSummaryDataSet
        If client.DBsetting.Method = "WS" Then
            ' The loop ends only by returning. It repeats the call after the user picks Retry on a
            ' connection error or after a successful token renewal. Any other failure shows the
            ' error and returns an empty dataset.
            While True
                Try
                    Dim ws As crmWS = GetWS(client.DBsetting)
                    Return ws.GetAdminSummaryDataset(LoginToken.GetToken, branch)
                Catch ex As Exception
                    ' AndAlso means the message box appears only for connection errors.
                    If isConnectionError(ex.Message) AndAlso MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet.", MsgBoxStyle.RetryCancel, "Internet Connection Failed") = MsgBoxResult.Retry Then
                        Continue While
                    ElseIf isTokenError(ex.Message) AndAlso LoginToken.ReNewExpiredToken Then
                        Continue While
                    Else
                        ShowError(ex, "WS GetAdminSummaryDataset failed")
                        Return New AdminSummaryDataSet
                    End If
                End Try
            End While
        Else
            Return GetSummaryDatasetFunc(client, branch, sysDataSet)
        End If
    End Function
    Private Function GetSummaryDatasetFunc(ByVal client As Client, ByVal branch As String, ByVal sysDataSet As UserData) As AdminSummaryDataSet
        Dim ds As New AdminSummaryDataSet
        Dim Adv As Boolean
        Dim Sysdb As New SystemData(client.DBsetting, sysDataSet)
        Dim sRow As AdminSummaryDataSet.SummaryRow
        Dim dts As DataSet
        Dim insc, invc, mortc, offc, exchc, quoc As Integer
        For Each usr As UserData.UsersRow In Sysdb.GetUsers(branch, True, False).Tables(0).Rows
            sRow = ds.Summary.NewSummaryRow
            ' Counters reset for each user so one user's totals never carry into the next row.
            insc = 0 : invc = 0 : mortc = 0 : offc = 0 : exchc = 0 : quoc = 0
            sRow.User = usr.User_Name
            ' The advisor flag sets the row type and is also passed to GetProductSummary.
            If usr.Advisor Then
                sRow.Type = "Advisor"
                Adv = True
            Else
                sRow.Type = "Admin"
                Adv = False
            End If
            dts = client.Search.GetTaskList(Search.ItemStatus.Openonly, usr.UserRef)
            sRow.Tasks = dts.Tables(0).Rows.Count
            dts = client.Search.GetProductSummary(usr.UserRef, Adv)
            For Each dr As DataRow In dts.Tables(0).Rows
                ' The ElseIf chain counts each product once, at its most advanced stage. A row
                ' with both Offered_Date and Application_Date counts only as Offered. An
                ' application of any other Type is not counted.
                If Not IsDBNull(dr("Exchange_Date")) Then
                    exchc += 1
                ElseIf Not IsDBNull(dr("Offered_Date")) Then
                    offc += 1
                ElseIf Not IsDBNull(dr("Application_Date")) Then
                    If CStr(dr("Type")) = "Mortgage" Then
                        mortc += 1
                    ElseIf CStr(dr("Type")) = "Insurance" Then
                        insc += 1
                    ElseIf CStr(dr("Type")) = "Investment" Then
                        invc += 1
                    End If
                ElseIf dbnonull(dr("Status")) = "Proposed" Then
                    quoc += 1
                End If
            Next
            sRow.Quotes = quoc
            sRow.Offered = offc
            sRow.Exchanged = exchc
            sRow.Mort_Apps = mortc
            sRow.Ins_Apps = insc
            sRow.Inv_Apps = invc
            ds.Summary.AddSummaryRow(sRow)
        Next
        Return ds
    End Function
End Class
End Namespace
