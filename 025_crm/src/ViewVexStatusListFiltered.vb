' Lets the user choose a date range and shows the status callback notifications from VExData for
' that range in the embedded list. Any change to either date re-evaluates whether the refresh
' button is enabled, whether the change comes from the date controls or from StartDate and
' EndDate. RefreshList uses that enabled state as its gate.
Imports crmDBA.VEx
Imports System.Windows.Forms

Public Class ViewVexStatusListFiltered

    Private Sub ViewVexStatusListFiltered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtlStart.DateValue = Today
        dtlEnd.DateValue = Today
    End Sub

    Public Property StartDate() As DateTime
        Get
            Return dtlStart.DateValue
        End Get
        Set(ByVal value As DateTime)
            dtlStart.DateValue = value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property
    Public Property EndDate() As DateTime
        Get
            Return dtlEnd.DateValue
        End Get
        Set(ByVal value As DateTime)
            dtlEnd.DateValue = value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property
    Private Sub DecideIfRefreshButtonEnabled()
        ' Equal dates count as a valid range: start and end both today leave the button enabled,
        ' while an end one day before the start disables it.
        btnRefresh.Enabled = (dtlEnd.DateValue >= dtlStart.DateValue)
    End Sub

    ''' <summary>
    ''' Returns False without loading anything when the range is invalid, so callers can tell
    ''' whether the list was replaced.
    ''' </summary>
    Public Function RefreshList() As Boolean
        If (btnRefresh.Enabled) Then
            Dim data As New VExData(DBsettings, Nothing)
            ' Only status callback notifications are fetched, for the chosen start and end dates.
            Me.ViewVexStatusList1.Data = data.GetCallbacks_ByFilter(VExData.CallbackNotificationType.CallbackNotification_Status, StartDate(), EndDate())
            Return True
        Else
            Return False
        End If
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
