' A Windows Forms selector where the user picks a mailshot report with radio buttons, narrows it
' by dates, product type and checked advisors, and hands it to
' MarketingMailShotReportSelectorController for display. Load fills the product type list and
' advisor checklist and hides the report controls until a radio button is changed.
' Radio_CheckedChanged enables only the filters the chosen report uses. Run branches on
' GetReportType to either the standard or the custom path, and a custom report first needs a
' report type, whose selection calls LoadReports to set the reporting library's shared settings
' before titles are listed. Both paths build a report info object and display it only if isValid
' accepts it.
Imports crm.Globals
Imports crmDBA
Imports crmDBA.Mailshot
Imports Crm.Globals.GlobalVars
Imports crmReports.KeyReporting

Namespace Mailshot
Partial Public Class MarketingMailShotReportSelector

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Always returns False and ignores assignments, so the form can never be switched to
    ''' read-only; the DefaultValue attribute tells the designer that False needs no serializing.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal nVal As Boolean)
        End Set
    End Property

    Private Sub MarketingMailShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GlobalApp.SaveClient(False)

        Me.pType.Items.AddRange(GlobalApp.GlobalVars.ProductTypeArray())
        ' The start date defaults to three months before the current date and time, and the end
        ' date keeps its designer value.
        Me.StartDate.Value = Now.AddMonths(-3)

        ' Every advisor is added already checked, so by default the advisor filter covers all
        ' listed users until the user unchecks some.
        For Each User As crmDBA.UserData.UsersRow In GlobalApp.User.GetUsers(True, False, False, False, False)
            Dim nAdvisor As New AdvisorData

            nAdvisor.Name = User.User_Name
            nAdvisor.Ref = User.UserRef
            Me.AdvisorList.Items.Add(nAdvisor, True)
        Next

        ' These stay hidden until a radio button changes, when Radio_CheckedChanged shows the
        ' controls that report needs.
        GroupBoxReportSelection.Visible = False
        LabelReportType.Visible = False
        LabelReportTitle.Visible = False
        ComboBoxReportTitles.Visible = False
        ComboBoxReportType.Visible = False
        ButtonRun.Visible = False

    End Sub

    ''' <summary>
    ''' Select Case True returns the first checked radio button in the listed order, and UnKnown
    ''' when none is checked, which ButtonRun_Click turns into an exception.
    ''' </summary>
    Private Function GetReportType() As MailShotReportType

        Select Case True
            Case Me.RbReview.Checked
                Return MailShotReportType.ProductsReviewByDate
            Case Me.RbExpire.Checked
                Return MailShotReportType.ProductsExpireOrMatureByDate
            Case Me.RbMortgaeRenew.Checked
                Return MailShotReportType.MortgageExpireOrMatureByDate
            Case Me.RbNoReview.Checked
                Return MailShotReportType.ProductsReviewNoDate
            Case Me.RbCustomQuery.Checked
                Return MailShotReportType.CustomReport
            Case Else
                Return MailShotReportType.UnKnown
        End Select


    End Function


    ''' <summary>
    ''' The generic constraint lets one helper check both MailShotReportInfo and
    ''' AdHockMailShotReportInfo; on failure it shows the object's own reason and returns False so
    ''' the caller skips display.
    ''' </summary>
    Private Function isValid(Of t As IMailShotReportInfo)(ByVal value As t) As Boolean
        If value.isValid Then
            Return True
        Else
            GlobalFunctions.MsgBox(value.InvalidReasonMessage, MsgBoxStyle.Information, "The Key", False)
            Return False
        End If
    End Function


    Private Sub LaunchCustomReport()


        ' Repeats the title check from ButtonRun_Click and returns focus to the title list when it
        ' is empty.
        If String.IsNullOrEmpty(Me.ComboBoxReportTitles.Text.Trim) Then
            GlobalFunctions.MsgBox("Please select a report.", MsgBoxStyle.Information, "The Key", False)
            Me.ComboBoxReportTitles.Focus()
            Return
        End If

        ' The selected item is cast to Report, which holds for items from
        ' GetGeneralReportsAvaliableAsMarketingReports; the saved SQL becomes the query for the ad
        ' hoc report.
        Dim reportTemplate As Report = CType(Me.ComboBoxReportTitles.SelectedItem, Report)
        Dim sqlString As String = reportTemplate.SqlString

        Dim report As New AdHockMailShotReportInfo(sqlString)
        With report
            .CustomReportType = ComboBoxReportType.Text
            .Name = GetReportName()

            ' Only index 1 gives general. Index 0 or no selection (-1) gives marketing.
            If ComboBoxReportType.SelectedIndex = 1 Then
                .Type = crmDBA.Mailshot.Type.general
            Else
                .Type = crmDBA.Mailshot.Type.marketing
            End If
        End With

        If isValid(report) Then
            MarketingMailShotReportSelectorController.DisplayAdHockReportData(report)
        End If


    End Sub

    ''' <summary>
    ''' Builds the advisor filter string from the advisor list through the controller, then copies
    ''' dates and product type even when Radio_CheckedChanged disabled those controls; deciding
    ''' which values matter is left to the report info and its validation.
    ''' </summary>
    Private Sub LaunchReport(ByVal type As MailShotReportType)

        Dim advisors As String
        advisors = MarketingMailShotReportSelectorController.GetAdvisorFilter(Me.AdvisorList)

        Dim report As New MailShotReportInfo(type, advisors)
        With report
            .EndDate = Me.EndDate.Value
            .StartDate = Me.StartDate.Value
            .SelectionType = pType.Text
            .Name = GetReportName()
        End With

        If isValid(report) Then
            MarketingMailShotReportSelectorController.DisplayReportData(report)
        End If

    End Sub

    ''' <summary>
    ''' A custom report is named from both combo boxes, so type "Marketing" with title "Letters"
    ''' gives "Marketing Letters"; other reports take their radio button caption, and an unknown
    ''' type gives an empty string.
    ''' </summary>
    Private Function GetReportName() As String
        Select Case GetReportType()

            Case MailShotReportType.CustomReport
                Return ComboBoxReportType.Text & " " & ComboBoxReportTitles.Text

            Case MailShotReportType.MortgageExpireOrMatureByDate
                Return RbMortgaeRenew.Text

            Case MailShotReportType.ProductsExpireOrMatureByDate
                Return RbExpire.Text

            Case MailShotReportType.ProductsReviewByDate
                Return RbReview.Text

            Case MailShotReportType.ProductsReviewNoDate
                Return RbNoReview.Text


            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' For a custom report both combo boxes must hold text before LaunchCustomReport runs; the
    ''' standard types go to LaunchReport with the type read again from the radio buttons.
    ''' </summary>
    Private Sub ButtonRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRun.Click

        Select Case GetReportType()

            Case MailShotReportType.CustomReport

                If Me.ComboBoxReportType.Text.Trim = "" Then
                    GlobalFunctions.MsgBox("Please select a Report Type.", MsgBoxStyle.Information, "The Key", False)
                    Return
                End If

                If Me.ComboBoxReportTitles.Text.Trim = "" Then
                    GlobalFunctions.MsgBox("Please select a Report Title.", MsgBoxStyle.Information, "The Key", False)
                    Return
                End If

                LaunchCustomReport()
            Case MailShotReportType.UnKnown
                ' The Run button starts hidden and is disabled by the radio handler when nothing
                ' is checked, so this is reached only if Run is clicked with no radio button
                ' checked.
                Throw New crmDBA.Mailshot.MailShotException("Unknown report type")
            Case Else
                LaunchReport(GetReportType())
        End Select

    End Sub

    Private Sub ComboBoxReportType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxReportType.SelectedIndexChanged

        ' LoadReports runs first so the reporting library's branch, user and restriction settings
        ' are in place before Reports.GetInstance reads saved reports.
        Me.LoadReports()

        ' The old list is cleared and Run disabled before refilling, so a title from the
        ' previously chosen type cannot be run; an index other than 0 or 1 leaves the list empty
        ' and leads to the message below.
        Me.ComboBoxReportTitles.DataSource = Nothing
        Me.ComboBoxReportTitles.Visible = False
        Me.LabelReportTitle.Visible = False
        Me.ButtonRun.Enabled = False

        Dim report As crmReports.KeyReporting.Reports = crmReports.KeyReporting.Reports.GetInstance()


        Select Case Me.ComboBoxReportType.SelectedIndex

            Case 0
                'marketing Reports
                Me.ComboBoxReportTitles.DataSource = report.GetSavedMarketingReports
            Case 1
                'general Mailshot
                Me.ComboBoxReportTitles.DataSource = GetGeneralReportsAvaliableAsMarketingReports(report)
        End Select

        Me.ComboBoxReportTitles.DisplayMember = "Name"

        ' Run is re-enabled only when the new list has at least one report.
        If Me.ComboBoxReportTitles.Items.Count > 0 Then
            Me.ComboBoxReportTitles.Visible = True
            Me.LabelReportTitle.Visible = True
            Me.ButtonRun.Enabled = True
        Else
            GlobalFunctions.MsgBox("There are no " & Me.ComboBoxReportType.Text & " Reports. Please create one in the Ad-hoc reports section.", MsgBoxStyle.Information, "The Key", False)
        End If


    End Sub

    ''' <summary>
    ''' Keeps saved general reports that are both flagged as available for marketing and in the
    ''' General group; And evaluates both calls for every item.
    ''' </summary>
    Private Function GetGeneralReportsAvaliableAsMarketingReports(ByVal reports As crmReports.KeyReporting.Reports) As List(Of Report)
        Dim result As New List(Of Report)

        For Each item As Report In reports.GetSavedGeneralReports
            If item.IsAvaliableAsMarketingReport() And item.Group() = EReportGroup.General Then
                result.Add(item)
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Sets shared, class-level settings on the reporting library from the current client and user,
    ''' then shows the wait dialog modally, so this returns only after the dialog closes; Using
    ''' disposes it.
    ''' </summary>
    Private Sub LoadReports()

        crmReports.KeyReporting.Settings.DbSetting = GlobalApp.ClientData
        crmReports.KeyReporting.Reports.Branch = GlobalApp.CurrentUser.Branch
        crmReports.KeyReporting.Reports.SetUserRestrictions(GlobalApp.CurrentUser.View_BranchWorkOnly, GlobalApp.CurrentUser.View_OwnWorkOnly)
        crmReports.KeyReporting.Reports.UserName = GlobalApp.CurrentUser.UserRef

        Using FrmWait As New crmReports.DialogWait
            FrmWait.DisplayText.Text = "Reports performing initial load "
            FrmWait.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Handles all five radio buttons and runs for the button being unchecked as well as the one
    ''' being checked; every control is first reset to its default, then the case below disables
    ''' what the checked report does not use.
    ''' </summary>
    Private Sub Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbReview.CheckedChanged, RbNoReview.CheckedChanged, RbExpire.CheckedChanged, RbMortgaeRenew.CheckedChanged, RbCustomQuery.CheckedChanged

        'reset everything
        GroupBoxReportSelection.Visible = True
        LabelReportType.Visible = False
        LabelReportTitle.Visible = False
        StartDate.Enabled = True
        EndDate.Enabled = True
        pType.Enabled = True
        AdvisorList.Enabled = True
        ComboBoxReportTitles.Visible = False
        ComboBoxReportType.Visible = False
        ButtonRun.Enabled = True
        ButtonRun.Visible = True
        ButtonDeSelectAll.Enabled = True
        ButtonSelectAll.Enabled = True
        GroupBoxReportSelection.Visible = True
        'reset done

        Select Case True
            'for these reports
            ' run they will not need the Product Type filter 
            Case Me.RbExpire.Checked, Me.RbMortgaeRenew.Checked, Me.RbReview.Checked
                pType.Enabled = False
            Case Me.RbNoReview.Checked
                ' The no-review report ignores dates, so both date pickers and the product type
                ' filter are disabled.
                StartDate.Enabled = False
                EndDate.Enabled = False
                pType.Enabled = False
            Case Me.RbCustomQuery.Checked
                ' A custom query runs its own saved SQL, so the date, product type and advisor
                ' filters and the select buttons are all disabled.
                StartDate.Enabled = False
                EndDate.Enabled = False
                pType.Enabled = False
                AdvisorList.Enabled = False

                'only show if there are reports
                If Me.ComboBoxReportTitles.Items.Count > 0 Then
                    ComboBoxReportTitles.Visible = True
                    LabelReportTitle.Visible = True
                Else
                    ' With no titles loaded yet, Run stays disabled until a report type is chosen
                    ' and its list is filled.
                    ButtonRun.Enabled = False
                End If

                ComboBoxReportType.Visible = True
                ButtonDeSelectAll.Enabled = False
                ButtonSelectAll.Enabled = False
                GroupBoxReportSelection.Visible = False

                LabelReportType.Visible = True

            Case Else
                ' Reached when no radio button is checked: the report controls are hidden again
                ' and Run is disabled.
                GroupBoxReportSelection.Visible = False
                LabelReportType.Visible = False
                LabelReportTitle.Visible = False
                ComboBoxReportTitles.Visible = False
                ComboBoxReportType.Visible = False
                ButtonRun.Enabled = False
        End Select


    End Sub

    Private Sub ButtonSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectAll.Click
        SetAllAdvisorCheckedItems(True)
    End Sub

    Private Sub ButtonDeSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeSelectAll.Click
        SetAllAdvisorCheckedItems(False)
    End Sub

    ''' <summary>
    ''' Sets the checked state of every advisor by index, so the filter built in LaunchReport then
    ''' covers all advisors or none.
    ''' </summary>
    Private Sub SetAllAdvisorCheckedItems(ByVal checkedstate As Boolean)
        For i As Integer = 0 To AdvisorList.Items.Count - 1
            AdvisorList.SetItemChecked(i, checkedstate)

        Next
    End Sub
End Class
End Namespace
