' Filters the embedded valuation instruction list by a date range and by sent or unsent status.
' Every change to the dates, the radio buttons or the public properties re-runs
' DecideIfRefreshButtonEnabled. RefreshList then queries VExData only while the refresh button is
' enabled, so that enabled state is the single gate for reloading the list.
Option Explicit On 

Public Class ViewVexValuationInstructionListFiltered

    ''' <summary>
    ''' On load, start and end are both set to today, which is a valid one-day range, and Sent is
    ''' selected.
    ''' </summary>
    Private Sub ViewVexValuationInstructionListFiltered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtlStart.DateValue = Today
        dtlEnd.DateValue = Today
        rbSent.Checked = True
    End Sub


#Region " Properties "

    Public Property StartDate() As Date
        Get
            Return dtlStart.DateValue
        End Get
        Set(ByVal Value As Date)
            dtlStart.DateValue = Value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return dtlEnd.DateValue
        End Get
        Set(ByVal Value As Date)
            dtlEnd.DateValue = Value
            DecideIfRefreshButtonEnabled()
        End Set
    End Property

    Public Property ValuationFilter() As crmDBA.VEx.VExData.ValuationFilterType
        Get
            ' Select Case True returns the filter of the first radio button that is checked.
            Select Case True
                Case rbSent.Checked : Return crmDBA.VEx.VExData.ValuationFilterType.Sent
                Case rbUnsent.Checked : Return crmDBA.VEx.VExData.ValuationFilterType.Unsent
            End Select
        End Get
        Set(ByVal Value As crmDBA.VEx.VExData.ValuationFilterType)
            Select Case Value
                Case crmDBA.VEx.VExData.ValuationFilterType.Sent : rbSent.Checked = True
                Case crmDBA.VEx.VExData.ValuationFilterType.Unsent : rbUnsent.Checked = True
            End Select
            DecideIfRefreshButtonEnabled()
        End Set
    End Property

    ' for now
    Private Sub DecideIfRefreshButtonEnabled()
        ' Refresh is enabled only when one of the two radio buttons is checked and the end date is
        ' not before the start date. Equal dates are allowed.
        btnRefresh.Enabled = (rbSent.Checked Or rbUnsent.Checked) And dtlEnd.DateValue >= dtlStart.DateValue
    End Sub

#End Region

    Public Function RefreshList() As Boolean
        ' When the button is disabled, RefreshList returns False without querying, so a caller can
        ' tell whether the list was reloaded.
        If btnRefresh.Enabled Then
            Dim common As New crmDBA.VEx.VExData(GlobalApp.DBsettings)
            Me.ViewVexValuationInstructionList1.Data = common.GetValuationInstructions_ByFilter(Me.StartDate, Me.EndDate, Me.ValuationFilter)
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' Both date controls share this handler for their Changed event, which takes only a sender
    ''' argument.
    ''' </summary>
    Private Sub dtl_Changed(ByVal sender As Object) Handles dtlStart.Changed, dtlEnd.Changed
        DecideIfRefreshButtonEnabled()
    End Sub

    Private Sub rbCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSent.CheckedChanged, rbUnsent.CheckedChanged
        DecideIfRefreshButtonEnabled()
    End Sub


End Class
