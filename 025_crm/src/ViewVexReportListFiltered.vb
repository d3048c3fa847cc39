''' <summary>
''' Loads report-type callbacks within a chosen date range into an embedded list. Both date pickers
''' start at today; setters and picker changes recheck the date range, and RefreshList queries only
''' when that check has enabled Refresh.
''' </summary>
Public Class ViewVexReportListFiltered

    Private Sub ViewVexReportListFiltered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtlStart.DateValue = Today
        dtlEnd.DateValue = Today
    End Sub

    Public Property StartDate() As Date
        Get
            Return dtlStart.DateValue
        End Get
        Set(ByVal value As Date)
            dtlStart.DateValue = value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return dtlEnd.DateValue
        End Get
        Set(ByVal value As Date)
            dtlEnd.DateValue = value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property

    Private Sub DecideIfRefreshButtonEnabled()
        ' Equal dates count as valid, so start and end both set to today enable Refresh.
        btnRefresh.Enabled = dtlEnd.DateValue >= dtlStart.DateValue
    End Sub

    Public Function RefreshList() As Boolean
        ' The button's enabled state is the range check, so an end date before the start skips the
        ' query and returns False.
        If btnRefresh.Enabled Then
            Dim sender As New crmDBA.VEx.VExData(GlobalApp.DBsettings)
            ViewVexReportList1.Data = sender.GetCallbacks_ByFilter(crmDBA.VEx.VExData.CallbackNotificationType.CallbackNotification_Report, StartDate, EndDate)
            Return True
        End If
        Return False
    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub dtl_Changed(ByVal sender As Object) Handles dtlStart.Changed, dtlEnd.Changed
        DecideIfRefreshButtonEnabled()
    End Sub

    Private Sub rbCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        DecideIfRefreshButtonEnabled()
    End Sub
End Class
