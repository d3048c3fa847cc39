' Lists report definitions from reports.xml for one section, filtered by the current user's access
' rights and CD version. The user can run the selected report as a Crystal report, export it to
' Excel, or schedule it. The constructor loads the definitions and picks the section's array, and
' Load fills the list and the filter combos. Selecting a report enables only the filter controls
' whose placeholder tokens appear in its SQL. The run, export and schedule handlers then read a
' control's value only when it is enabled, so the parameters they send follow the query of the
' selected report.
Imports crmReports
Imports crmDBA
Imports crmReports.crmReports

Public Class ReportsSection
    Inherits BaseScreen
    ''' <summary>
    ''' Section subset chosen in the constructor and walked by Load; callers pass "1", "2" or "3",
    ''' and any other value leaves it Nothing.
    ''' </summary>
    Dim m_Reports() As Report
    ''' <summary>
    ''' Shared, so every instance sees the list from the most recent construction, which replaces
    ''' it.
    ''' </summary>
    Private Shared _reports As ReportList

    Sub New(ByVal section As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Lade reports.xml
        Try
            ' A load failure is reported but not rethrown; GetReports is still called, and a
            ' Nothing result is handled below.
            ReportsData.Load(FileLocations.ConfigFilePath & "reports.xml")
        Catch exc As Exception
            GlobalFunctions.MsgBox(exc.Message, MsgBoxStyle.Critical, "Error loading reports xml file", False)
        End Try

        _reports = ReportsData.GetReports()

        ' With no definitions the list is disabled and an empty ReportList stands in, so the
        ' section and Version reads below have an object to read from.
        If _reports Is Nothing Then
            GlobalFunctions.MsgBox("Error loading \config\reports.xml", MsgBoxStyle.Information, "The Key", False)
            rList.Enabled = False
            _reports = New ReportList
        End If

        Select Case section
            Case "1"
                Header1.Title = "Compliance Reports"
                m_Reports = _reports.Compliance
            Case "2"
                Header1.Title = "Business Reports"
                m_Reports = _reports.Business
            Case "3"
                Header1.Title = "Commission Reports"
                m_Reports = _reports.Commission
        End Select

        ' Shows the version string of the reports.xml that was loaded.
        LabelReportsXmlversion.Text = _reports.Version
    End Sub

    ''' <summary>
    ''' Always reports False and ignores assignments, so this screen cannot be switched to
    ''' read-only.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Private Sub ReportsSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Without both user objects the report list and combos are left empty.
        If GlobalApp.User Is Nothing Or GlobalApp.CurrentUser Is Nothing Then Exit Sub

        GlobalApp.SaveClient(False)

        ' Access rules are tested first. "All" reports are hidden from users restricted to branch
        ' or own work, and "Branch" reports are hidden from own-work users. Anything else is shown
        ' when its Version is empty or equals the CD version as text; e.g. a CD version of 2 keeps
        ' reports with Version "" or "2".
        For Each R As Report In m_Reports
            If R.accesslevel = "All" And (GlobalApp.CurrentUser.View_BranchWorkOnly Or GlobalApp.CurrentUser.View_OwnWorkOnly) Then
                ' do nothing
            ElseIf R.accesslevel = "Branch" And GlobalApp.CurrentUser.View_OwnWorkOnly Then
                'do nothing
            ElseIf R.Version = "" Or R.Version = CInt(GlobalApp.User.UserSettings.GetCDversion).ToString Then
                rList.Items.Add(R)
            End If
        Next

        ' fill products in combo
        pType.Items.AddRange(GlobalApp.GlobalVars.ProductTypeArray)

        ' Default range runs from three months back to the end date's initial value.
        StartDate.Value = Now.AddMonths(-3)

        'fill branches

        GlobalApp.User.FillBranchCombo(Branch)
        Branch.Text = GlobalApp.CurrentUser.Branch

        If CInt(GlobalApp.User.UserSettings.GetCDversion) = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN Then
        End If


        'pipeline allocations
        If GlobalApp.User.GetValue("PiplineCodeEnabled", "") = "True" Then
            ' Added only when the flag is exactly the string "True"; a missing code is added as an
            ' empty item because of the "" default.
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode1", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode2", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode3", ""))
            cboPipeline.Items.Add(GlobalApp.User.GetValue("PiplineCode4", ""))

        End If

        ' The auto-report panel needs both the edit-settings right and the AutoReport setting.
        If GlobalApp.CurrentUser.Edit_Settings And GlobalApp.User.GetValue("AutoReport", "") = "True" Then
            PanelAutoReport.Visible = True
        End If

        'use the UserGroupingLabel database field instead of a hardcoded value
        lblBranchTeam.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")

        ' Region filtering exists only for this CD version; the run and export handlers send
        ' Region only while this combo is visible.
        If CInt(GlobalApp.User.UserSettings.GetCDversion) = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            lblRegion.Visible = True
            cboRegion.Visible = True
            GlobalApp.User.FillRegionCombo(cboRegion)
            cboRegion.Sorted = True
        End If

    End Sub

    Private Sub rList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rList.SelectedIndexChanged

        Dim rep As Report

        Try
            ' A failed cast leaves the previous control state untouched.
            rep = CType(rList.SelectedItem, Report)
        Catch exc As Exception
            Exit Sub
        End Try


        Description.Text = rep.helptext
        ' Run needs a layout file; the Excel export does not check this.
        BtnRun.Enabled = (rep.filename <> "")

        ' disable all flags 
        StartDate.Enabled = False
        ' Every filter control is reset first so state from the previously selected report does
        ' not carry over; the provider and product controls are hidden here and not shown again by
        ' this handler.
        EndDate.Enabled = False
        Label3.Visible = False
        cboProvider.Visible = False
        Label4.Visible = False
        pType.Visible = False
        AdvisorList.Enabled = False
        Branch.Enabled = False
        cboPipeline.Enabled = False
        BisSource.Enabled = False
        cboRegion.Enabled = False

        ' show optional flags according to sql query in xml file

        If rep.sql.IndexOf("pSTARTDATE") <> -1 Then StartDate.Enabled = True
        If rep.sql.IndexOf("pENDDATE") <> -1 Then EndDate.Enabled = True
        ' IndexOf is a case-sensitive substring test, and "pOPTBRANCH" does not contain "pBRANCH",
        ' so the optional tokens below are detected separately from the required ones.
        If rep.sql.IndexOf("pADVISOR") <> -1 Then AdvisorList.Enabled = True
        If rep.sql.IndexOf("pBRANCH") <> -1 Then Branch.Enabled = True
        If rep.sql.IndexOf("pPIPELINE") <> -1 Then cboPipeline.Enabled = True
        If rep.sql.IndexOf("pBISSOURCE") <> -1 Then BisSource.Enabled = True

        ' the optional parameter
        If rep.sql.IndexOf("pOPTADVISOR") <> -1 Then AdvisorList.Enabled = True

        ' An optional branch starts with nothing selected.
        If rep.sql.IndexOf("pOPTBRANCH") <> -1 Then
            Branch.Enabled = True
            Branch.SelectedIndex = -1
        End If

        ' An optional pipeline also opens the business source filter and clears any previous
        ' source.
        If rep.sql.IndexOf("pOPTPIPELINE") <> -1 Then
            cboPipeline.Enabled = True
            cboPipeline.SelectedIndex = -1
            BisSource.Enabled = True
            BisSource.BusinessSource = ""
        End If

        If rep.sql.IndexOf("pOPTREGION") <> -1 Then
            cboRegion.Enabled = True
        End If

        ' Runs last, so restricted users are always put on the first branch, overriding the
        ' cleared selection above.
        If GlobalApp.CurrentUser.View_BranchWorkOnly Or GlobalApp.CurrentUser.View_OwnWorkOnly Then
            Branch.SelectedIndex = 0
        End If


    End Sub

    Private Sub RunCystalReport()
        If Not ValidateSelected() Then Exit Sub

        Dim rep As Report = CType(rList.SelectedItem, Report)

        ' An optional advisor token still requires advisor text before running.
        If rep.sql.IndexOf("pOPTADVISOR") <> -1 And Me.AdvisorList.Text = "" Then
            GlobalFunctions.MsgBox("Please select an advisor", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' The button and cursor are restored at the end, including after a logged exception,
        ' because the generic Catch does not rethrow.
        BtnRun.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim parm As New ReportParameters()
        With parm
            .Advisor = "" : .Branch = ""
            ' Disabled controls contribute empty strings, matching the tokens the selection
            ' handler enabled.
            If AdvisorList.Enabled Then .Advisor = AdvisorList.Text.Trim()
            If Branch.Enabled Then .Branch = Branch.Text.Trim()
            .StartDate = Me.StartDate.Value
            .EndDate = Me.EndDate.Value
            .Pipeline = Me.cboPipeline.Text.Trim
            .BisSource = Me.BisSource.BusinessSource
            .BisCode = Me.BisSource.CodeRef
            ' Region is left unset unless the region combo was made visible in Load.
            If cboRegion.Visible Then .Region = cboRegion.Text.Trim()
        End With

        Dim rFunc As New ReportFunc

        Dim reportDir As String = Application.StartupPath & "\Reports\"
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            ' Parameters are substituted into the SQL, the data is fetched, and the first table is
            ' renamed to the definition's table name before the dataset reaches the report
            ' builder.
            Dim sql As String = ReportFunc.GetSql(rep.sql, parm)
            Dim ds As DataSet = GlobalApp.ClientData.GetSQLData(sql, "")
            ds.Tables(0).TableName = rep.tablename

            rpt = KCrystalReports.CreateCrystalReport(reportDir & rep.filename, ds, parm)

            Dim rptViewer As New ReportViewer(rpt)
            rptViewer.ShowDialog()

        Catch exc As System.IO.FileNotFoundException
            ' Exit Sub skips the reset at the end, so the button and cursor are restored here.
            Dim rptNotFound As New CrystalReportsNotFound
            rptNotFound.ShowDialog()
            BtnRun.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Catch exc As Exception
            ' Other errors are only logged, then execution falls through to the reset below.
            GlobalFunctions.LogError("Report Error " & exc.Message, False, True)
        End Try

        rFunc = Nothing

        BtnRun.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' This only catches FileNotFoundException from code outside the inner Try.
    ''' </summary>
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        Try
            Call RunCystalReport()
        Catch exc As System.IO.FileNotFoundException
            Dim rptNotFound As New CrystalReportsNotFound
            rptNotFound.ShowDialog()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds a readable summary of the filters. With Advisor "A1" and empty Branch and BisCode the
    ''' result is "Start Date x, End Date y, Advisor A1". Source is appended only when BisCode is
    ''' non-empty, even if BisSource is set.
    ''' </summary>
    Private Function GetReportData(ByVal parm As ReportParameters) As String
        Dim A As String = String.Empty
        A &= "Start Date " & parm.StartDate.ToShortDateString
        A &= ", End Date " & parm.EndDate.ToShortDateString
        If parm.Advisor <> "" Then A &= ", Advisor " & parm.Advisor
        If parm.Branch <> "" Then A &= ", Branch " & parm.Branch
        If parm.BisCode <> "" Then A &= ", Source " & parm.BisSource & " " & parm.BisCode
        Return A
    End Function
    ''' <summary>
    ''' Shared guard for run, export and schedule; shows a prompt and returns False when nothing is
    ''' selected.
    ''' </summary>
    Private Function ValidateSelected() As Boolean

        If rList.SelectedIndex = -1 Then
            GlobalFunctions.MsgBox("Please select required report", MsgBoxStyle.Information, "The Key", False)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Builds the same parameters as the Crystal run but exports through ExcelReport and records
    ''' the outcome as an MI event.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If Not ValidateSelected() Then Exit Sub

        Dim rep As Report = CType(rList.SelectedItem, Report)

        If rep.sql.IndexOf("pOPTADVISOR") <> -1 And Me.AdvisorList.Text = "" Then
            GlobalFunctions.MsgBox("Please select an advisor", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        Dim parm As New ReportParameters()

        With parm
            .Advisor = "" : .Branch = ""
            If AdvisorList.Enabled Then .Advisor = Me.AdvisorList.Text.Trim()
            If Branch.Enabled Then .Branch = Branch.Text.Trim()
            .StartDate = Me.StartDate.Value
            .EndDate = Me.EndDate.Value
            .Pipeline = Me.cboPipeline.Text.Trim
            .BisSource = Me.BisSource.BusinessSource
            .BisCode = Me.BisSource.CodeRef
            If cboRegion.Visible Then .Region = cboRegion.Text.Trim()

        End With

        ' Refresh paints the wait form before the export blocks the UI thread.
        Dim wait As New SaveLoad("Please Wait", True)
        wait.Show() : wait.Refresh()

        Dim excel As New ExcelReport
        excel.SysData = GlobalApp.User
        ' On failure LastError is both logged and recorded as an MI error; on success a ReportsRun
        ' event carries the report description.
        If excel.RunReportExcel(rep, parm, "") = False Then
            ' There was a problem running the excel report
            GlobalFunctions.LogError(excel.LastError, False, True)
            GlobalApp.AddMIerror(excel.LastError, "")

        Else
            GlobalApp.AddMI(cMI.MiEventTypes.ReportsRun, rep.Description)
        End If

        wait.Close()
        wait = Nothing
        excel = Nothing

    End Sub

    ''' <summary>
    ''' Passes the current filters to the scheduler as "Name;Value;" pairs. With advisor "A1" and
    ''' branch "B2" enabled the string is "Advisor;A1;Branch;B2;". Dates and region are not
    ''' included.
    ''' </summary>
    Private Sub lnkAddReport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddReport.LinkClicked
        If Not ValidateSelected() Then Exit Sub
        Dim rep As Report = CType(rList.SelectedItem, Report)
        Dim params As String
        Dim sched As New AddRptSchedule
        sched.ReportName = rep.Description
        params = String.Empty
        If Me.AdvisorList.Text <> "" And AdvisorList.Enabled Then params = "Advisor;" & AdvisorList.Text & ";"
        ' Trailing spaces are trimmed only for the emptiness test; the branch text is passed as it
        ' stands.
        If Branch.Text.TrimEnd(" "c) <> "" And Branch.Enabled Then params &= "Branch;" & Branch.Text & ";"
        If cboPipeline.Text <> "" And Me.cboPipeline.Enabled Then params &= "Pipeline;" & cboPipeline.Text & ";"
        If Me.BisSource.BusinessSource <> "" And Me.BisSource.Enabled Then params &= "BisSource;" & Me.BisSource.BusinessSource & ";"
        If Me.BisSource.CodeRef <> "" And Me.BisSource.Enabled Then params &= "BisCode;" & Me.BisSource.CodeRef & ";"

        sched.Params = params
        sched.ShowDialog()
        sched = Nothing
        Exit Sub

    End Sub
    Public Overrides Function SaveScreen() As Boolean
        ' Saving this screen saves the global system data.
        GlobalApp.SaveSystemData()
    End Function

    Private Sub lnkViewSchedule_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkViewSchedule.LinkClicked
        Dim v As New ViewSchedule
        v.ShowDialog()
        v = Nothing
    End Sub

    Private Sub Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Branch.SelectedIndexChanged

    End Sub

    Private Sub SelectAllAdvisors_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllAdvisors.Click

        ' Checks every advisor in the list; the deselect handler below clears them the same way.
        For Count As Integer = 0 To Me.AdvisorList.lstAdvisor.Items.Count - 1

            Me.AdvisorList.lstAdvisor.SetItemChecked(Count, True)

        Next

    End Sub

    Private Sub DeselectAdvisors_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAdvisors.Click

        For Count As Integer = 0 To Me.AdvisorList.lstAdvisor.Items.Count - 1

            Me.AdvisorList.lstAdvisor.SetItemChecked(Count, False)

        Next

    End Sub
End Class
