''' <summary>
''' Hosts ad-hoc reporting. Loading copies the current user's database, branch, view restrictions
''' and reference into shared reporting settings, shows a modal wait dialog, then fills the report
''' selector. Choosing a report binds it to the report control and retitles the header.
''' </summary>
Public Class ReportsAdhock

    ''' <summary>
    ''' Ends in a space so that an appended report name reads as a separate word.
    ''' </summary>
    Private Const title As String = "Ad-hoc Reporting "

    Private Sub ReportSelector1_ReportSelected(ByVal sender As Object, ByVal e As crmReports.ReportEventArgs) Handles ReportSelector1.ReportSelected
        Me.ReportControl1.SelectedReport = e.report
        Me.ReportControl1.DataBind()

        Dim rName As String = String.Empty

        ' A missing report or name leaves the bare constant as the title; a report named Sales
        ' gives "Ad-hoc Reporting Sales".
        If Not e.report Is Nothing AndAlso Not String.IsNullOrEmpty(e.report.Name) Then
            rName = e.report.Name
        End If

        Me.Header1.Title = title & rName

    End Sub

    ''' <summary>
    ''' The getter always returns False and the setter ignores its value.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get

        Set(ByVal Value As Boolean)
            ' cant be read-only!!!
        End Set
    End Property

    Private Sub ReportsAdhock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The shared reporting settings are all set before the wait dialog is shown and the
        ' selector is loaded.
        crmReports.KeyReporting.Settings.DbSetting = GlobalApp.ClientData
        crmReports.KeyReporting.Reports.Branch = GlobalApp.CurrentUser.Branch

        crmReports.KeyReporting.Reports.SetUserRestrictions(GlobalApp.CurrentUser.View_BranchWorkOnly, _
                                                              GlobalApp.CurrentUser.View_OwnWorkOnly)
        crmReports.KeyReporting.Reports.UserName = GlobalApp.CurrentUser.UserRef

        Dim w As New crmReports.DialogWait()

        Me.ReadOnly = True
        w.DisplayText.Text = "Reports performing initial load "
        ' ShowDialog blocks until the wait dialog closes, so the selector loads only after that.
        w.ShowDialog()
        Me.ReadOnly = False

        Me.ReportSelector1.LoadData()

        Me.Header1.Title = title

    End Sub

    Private Sub ReportControl1_LogMiEvent(ByVal MiEvent As Integer, ByVal Notes As String) Handles ReportControl1.LogMiEvent
        GlobalApp.AddMI(MiEvent, Notes)
    End Sub

    Private Sub r_ReportAdded() Handles ReportControl1.ReportAdded
        ' Saved reports are refreshed on the shared object first, so the selector then re-reads
        ' the updated list.
        crmReports.KeyReporting.Reports.RefreshSavedReports()
        Me.ReportSelector1.RefreshReports()
    End Sub

    Private Sub ReportControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportControl1.Load
    End Sub

End Class
