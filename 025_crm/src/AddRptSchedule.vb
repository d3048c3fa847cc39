''' <summary>
''' Lets the user schedule a report to be emailed. The caller sets ReportName and Params before
''' showing the form. Load fills the name box, the start date and a list of known email addresses,
''' and the Custom option switches the form between a short layout and a tall one with an end date
''' and a grid. Add checks the input, asks for confirmation and fills a new report row, listing
''' custom rows in the grid by UID. Delete uses that UID to find and delete the matching data row.
''' </summary>
Public Class AddRptSchedule
#Region "Public Variables"
    ''' <summary>
    ''' Copied into each new row's Params; for Custom reports the date pairs are appended straight
    ''' after it, so the whole string is read as semicolon-separated name/value pairs.
    ''' </summary>
    Public Params As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Shown in txtName on load, where the user may edit it as the description, but the unedited
    ''' value is what goes into row.ReportName.
    ''' </summary>
    Public ReportName As String


#End Region

    ''' <summary>
    ''' Checks run in order: frequency, name, emails, dates. The first failure shows one message and
    ''' stops, so later checks never run on bad earlier input.
    ''' </summary>
    Private Function validateReportData() As Boolean
        If Not ValidateFrequency() Then
            GlobalFunctions.MsgBox("Please select report frequency", MsgBoxStyle.Information, "The Key", False)
            Return False
        End If

        ' Only an empty string fails; a name of spaces passes.
        If txtName.Text.Equals("") Then
            GlobalFunctions.MsgBox("Please complete the report name", MsgBoxStyle.Information, "The Key", False)
            txtName.Focus()
            Return False
        End If

        If Not ValidateEmails() Then
            cboEmailTo.Focus()
            Return False
        End If

        If Not ValidateDates() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Covers the same six options that getFrequency tests, so once this passes getFrequency cannot
    ''' reach its Throw.
    ''' </summary>
    Private Function ValidateFrequency() As Boolean
        Return (optDaily.Checked OrElse optWeekly.Checked OrElse optMonthly.Checked _
                OrElse optQuaterly.Checked OrElse optYearly.Checked OrElse optCustom.Checked)
    End Function

    Private Function ValidateEmails() As Boolean
        If cboEmailTo.Text.Equals("") Then
            GlobalFunctions.MsgBox("Please add an email address for the report to be sent to", MsgBoxStyle.Information, "The Key", False)
            Return False
        End If

        ' A semicolon means a list of addresses; the list validator fills message, which is shown
        ' as the reason for the failure.
        If cboEmailTo.Text.Contains(";") Then
            Dim message As String = String.Empty
            If Not Validation.isEmailAddressListValid(cboEmailTo.Text, message) Then
                GlobalFunctions.MsgBox(message, MsgBoxStyle.Information, "The Key", False)
                Return False
            End If
        Else
            If Not Validation.isEmailAddressValid(cboEmailTo.Text) Then
                GlobalFunctions.MsgBox("Please add a valid email address", MsgBoxStyle.Information, "The Key", False)
                Return False
            End If
        End If

        Return True
    End Function


    Private Function ValidateDates() As Boolean
        Dim result As Boolean = True
        ' Only Custom reports use an end date; equal start and end values also fail because the
        ' test is >=.
        If (optCustom.Checked AndAlso StartDate.Value >= Enddate.Value) Then
            GlobalFunctions.MsgBox("Start Date must be before the End Date", MsgBoxStyle.Information, "The Key", False)
            result = False
        End If

        Return result
    End Function

    Private Sub AddReport(ByVal Description As String, ByVal EmailTo As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim row As crmDBA.UserData.ReportsRow = GlobalApp.User.CreateReportRow
        row.Description = Description
        row.ReportName = ReportName 'ReportName is the actual report name in Crystal
        row.Frequency = getFrequency()
        row.EmailTo = EmailTo

        ' Custom reports next run the day after the range ends. For example, an end date of the
        ' 10th gives a NextRunDate of the 11th. Other frequencies first run on the start date.
        If (row.Frequency = "Custom") Then
            row.NextRunDate = EndDate.AddDays(1)
        Else
            row.NextRunDate = StartDate
        End If

        row.Params = Params
        If optCustom.Checked Then
            With row
                ' Appends "StartDate;<start>;EndDate;<end>;" in short date format;
                ' GetDeleteReportMessage later finds these values by their key names.
                .Params = row.Params & "StartDate;" & StartDate.ToShortDateString & ";EndDate;" & EndDate.ToShortDateString & ";"
            End With
        End If

        With row
            If (row.Frequency.Equals("Custom")) Then
                ' Only Custom rows appear in the grid, with the UID in column 0, which Delete
                ' reads back to find the row.
                DataGridViewAddedreports.Rows.Add(row.UID, StartDate.ToShortDateString, EndDate.ToShortDateString)
            End If
        End With

    End Sub

    Private Sub DeleteReport(ByVal id As String)
        ' Any exception here, such as no row matching id, reaches the Catch in Delete.
        Dim rptToDelete As crmDBA.UserData.ReportsRow = GlobalApp.User.db.Reports.FindByUID(id)
        rptToDelete.Delete()
    End Sub

    Private Sub AddRptSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormData()
    End Sub


#Region "Private Methods"

    ''' <summary> Loads form data</summary>
    Private Sub LoadFormData()
        txtName.Text = ReportName
        ' Defaults the start to tomorrow, matching the MinDate that SetControlVisibility applies
        ' to non-custom schedules.
        StartDate.Value = Now.AddDays(1)

        SetControlVisibility()

        'rebind the cboEmailTo data
        Dim row As crmDBA.UserData.ReportsRow
        ' CurrentRows leaves out deleted rows; the Contains check keeps each address once in the
        ' suggestion list.
        For Each row In GlobalApp.User.db.Reports.Select("", "", DataViewRowState.CurrentRows)
            If Not cboEmailTo.Items.Contains(row.EmailTo) Then
                cboEmailTo.Items.Add(row.EmailTo)
            End If
        Next

        ' Style the grid
        Dim ds As DataGridView = DataGridViewAddedreports
        GridStyles.SetGridStyle(ds, True, True)
        DataGridViewAddedreports = ds

    End Sub
#End Region
#Region "UI Events"
    Private Sub Add(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, ToolStripMenuItemAdd.Click
        ' A failed check has already shown its own message, so this only exits.
        If Not validateReportData() Then Exit Sub
        ' Cancel leaves everything unchanged; only OK creates the row.
        If GlobalFunctions.MsgBox(GetAddReportMessage(), MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
            AddReport(txtName.Text, cboEmailTo.Text, StartDate.Value, Enddate.Value)
        End If

    End Sub
    Private Sub optCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCustom.CheckedChanged
        ' Fires both when Custom is checked and when it is unchecked, so the layout follows every
        ' change.
        SetControlVisibility()
    End Sub

    Private Sub Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click, ButtonCloseCustom.Click, ToolStripMenuItemClose.Click
        Close()
    End Sub

    Private Sub Delete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteItem.Click, ToolStripMenuItemDelete.Click
        Dim rowId As String
        ' A missing current row, a null cell or a failed delete all end in the same "Please select
        ' an item" message.
        Try
            rowId = DataGridViewAddedreports.CurrentRow.Cells(0).Value.ToString()
            If GlobalFunctions.MsgBox(GetDeleteReportMessage(rowId), MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                DeleteReport(rowId)
                ' The grid row is removed only after the data row is deleted, so a failed delete
                ' leaves the grid as it was.
                DataGridViewAddedreports.Rows.Remove(DataGridViewAddedreports.CurrentRow)
            End If
        Catch
            GlobalFunctions.MsgBox("Please select an item", MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Function GetDeleteReportMessage(ByVal id As String) As String
        Dim reportToDelete As crmDBA.UserData.ReportsRow = GlobalApp.User.db.Reports.FindByUID(id)
        ' Splits the stored Params into a flat array so the values after the "StartDate" and
        ' "EndDate" keys can be read for the message.
        Dim ParamsToSplit As String() = reportToDelete.Params.ToString.Split(";"c)
        Return GetMessage("Delete", reportToDelete.Frequency, reportToDelete.Description, reportToDelete.EmailTo, _
                          crmDBA.DataAccess.GetNextValueFromStringArray(ParamsToSplit, "StartDate"), crmDBA.DataAccess.GetNextValueFromStringArray(ParamsToSplit, "EndDate"))
    End Function

    Private Function GetAddReportMessage() As String
        Return GetMessage("Add", getFrequency(), txtName.Text, cboEmailTo.Text, StartDate.Value.ToShortDateString, _
                          Enddate.Value.ToShortDateString)
    End Function

    ''' <summary>
    ''' Start and end dates are added only when Frequency is "Custom", so other frequencies show
    ''' just the name and address.
    ''' </summary>
    Private Function GetMessage(ByVal reason As String, ByVal Frequency As String, ByVal Name As String, ByVal Email As String, ByVal StartDate As String, ByVal Enddate As String) As String
        Dim message As System.Text.StringBuilder = New System.Text.StringBuilder
        With message
            .Append("Are you sure you wish to ")
            .Append(reason)
            .Append(" this ")
            .Append(Frequency)
            .Append(" Report ")
            .AppendLine()
            .AppendLine()
            .Append("Name = ")
            .Append(Name)
            .AppendLine()
            .Append("Email To = ")
            .Append(Email)
            If Frequency.Equals("Custom") Then
                .AppendLine()
                .Append("Start Date = ")
                .Append(StartDate)
                .AppendLine()
                .Append("End Date = ")
                .Append(Enddate)
                .AppendLine()
            End If
        End With

        Return message.ToString()
    End Function

    Private Function getFrequency() As String
        If optDaily.Checked Then
            Return "Daily"
        ElseIf optWeekly.Checked Then
            Return "Weekly"
        ElseIf optMonthly.Checked Then
            Return "Monthly"
        ElseIf optQuaterly.Checked Then
            ' The spelling "Quaterly" is the value stored in row.Frequency, and GetMessage shows
            ' it as written.
            Return "Quaterly"
        ElseIf optYearly.Checked Then
            Return "Yearly"
        ElseIf optCustom.Checked Then
            Return "Custom"
        Else
            ' Reached only if no option is checked; callers run ValidateFrequency first.
            Throw New Exception("error selecting report frequency")
        End If
    End Function


    Private Sub SetControlVisibility()

        If (optCustom.Checked) Then
            ' Custom ranges may start up to ten years back. Each time Custom is selected, the end
            ' date is reset to one month after tomorrow.
            StartDate.MinDate = Now.AddYears(-10)
            Enddate.Value = Now.AddDays(1).AddMonths(1)
            Enddate.Visible = True
            Label4.Visible = True
            ButtonDeleteItem.Visible = True
            ButtonCloseCustom.Visible = False
            DataGridViewAddedreports.Visible = True
            ' The tall layout makes room for the end date and the grid; the other branch shrinks
            ' the form to 302 and hides them.
            Me.Height = 472
            ToolStripMenuItemDelete.Visible = True
        Else
            ' Non-custom schedules cannot start before tomorrow.
            StartDate.MinDate = Now.AddDays(1)
            Enddate.Visible = False
            Label4.Visible = False
            ButtonDeleteItem.Visible = False
            DataGridViewAddedreports.Visible = False
            ButtonCloseCustom.Visible = True
            ToolStripMenuItemDelete.Visible = False
            Me.Height = 302
        End If
    End Sub

#End Region

End Class
