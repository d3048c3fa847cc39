' Shows one client task in an editing dialog and writes the user's changes back to that task's
' data row. The constructor looks up the row by client, product and task ID. The Load handler then
' closes the form if no row was found, applies read-only rules and fills the controls. Some fields
' are data-bound straight to the row, while the rest are copied in at load and copied back when
' the close button is clicked. That handler checks the input, updates any linked admin item when
' the status changes and can add a calendar appointment, while Cancel rolls the row back.
Option Strict Off
Option Explicit On 

Imports crmDBA.ClientDataSet
Imports crmDBA

Partial Public Class TaskDetail
    ''' <summary>
    ''' Every handler reads or writes this row, which stays Nothing when the constructor's lookup
    ''' fails.
    ''' </summary>
    Public m_TaskRec As ClientTasksRow
    Public m_TaskID As String
    Public m_ProductID As String
    Public Tolist(6) As String

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal ProductID As String, ByVal [ID] As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_TaskID = [ID]
        m_ProductID = ProductID
        ' A missing task does not raise an error here: the row stays Nothing and the failure is
        ' logged so Load can close the form.
        m_TaskRec = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, ProductID, [ID])
        If m_TaskRec Is Nothing Then
            GlobalFunctions.LogError("Error opening taskID " + [ID], False, True)
            GlobalApp.AddMI(cMI.MiEventTypes.EventError, "Error opening task record task not found for this client - taskID=" + [ID] + ", ProductID=" + m_ProductID + ", ClientRef=" + GlobalApp.ClientData.ClientRef)
        End If
    End Sub

#End Region

    Private Sub TaskDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A task that was not found is closed here, as it loads: a Close in the constructor
        ' would dispose the form before its caller shows it.
        If m_TaskRec Is Nothing Then Me.Close() : Return

        'check if h/o and change screen to read only if so

        ScreenToReadOnly()

        ' A product ID that is null or only whitespace both count as no product, so the document
        ' box is hidden.
        If m_TaskRec.IsProductIDNull OrElse m_TaskRec.ProductID.Trim = String.Empty Then
            Me.CreateDocBox1.Visible = False
        End If

        ' Populate the Dialogue box with the values from the Current Record

        Me.Notes.Text = dbnonull(m_TaskRec.Notes)

        ' These three bindings push edits into the row as the user types, unlike the fields below,
        ' which are copied back only on close, so only Cancel's RejectChanges can undo them.
        Description.DataBindings.Add(New Binding("Text", m_TaskRec, "description"))
        Me.FurtherAction.DataBindings.Add(New Binding("Text", m_TaskRec, "Further_Action"))
        Me.FurtherActionCheck.DataBindings.Add(New Binding("Checked", m_TaskRec, "Further_Action_Req"))


        StatusList.Text = m_TaskRec.Status
        ' Nullable columns are read only when set, otherwise the controls keep their designer
        ' defaults.
        If Not m_TaskRec.IsDateDueNull Then DiaryDate.Value = m_TaskRec.DateDue
        If Not m_TaskRec.IsTime_SpentNull Then TimeSpent.Text = m_TaskRec.Time_Spent
        If Not m_TaskRec.IsCompleteNull Then Me.DateCompleted.DateValue = m_TaskRec.Complete

        Me.DocView.TaskID = m_TaskID
        Me.DocView.productID(m_ProductID)
        Me.CreateDocBox1.Setup(Me.DocView, Me.m_ProductID, Me.m_TaskID, m_TaskRec.DocRef)
        Priority.Text = m_TaskRec.Priority

        User.FillCombo(Who, False, m_TaskRec.UserRef, False, False, False, False, True)

        ' A row still in the Added state is removed from its table by RejectChanges, so for a new
        ' task Cancel really deletes it.
        If m_TaskRec.RowState = DataRowState.Added Then Me.CancelCmd.Text = "Delete"

        ' A stored completion date is shown but locked, so the close checks skip it.
        If Me.IsComplete Then
            Me.DateCompletedLabel.Visible = True
            Me.DateCompleted.Visible = True
            DateCompleted.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reverts every change to the row since it was last accepted, including bound edits.
    ''' </summary>
    Private Sub CancelCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelCmd.Click
        ' If the User Cancels the Change or New Add Reject 

        m_TaskRec.RejectChanges()
        Me.Close()

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        'Check Data has been entered into the Description Field

        If m_TaskRec Is Nothing Then Return

        If Who.Text = "" Then
            GlobalFunctions.MsgBox("Please select the person to complete this task", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "The Key", False)
            Exit Sub
        End If

        If Me.IsComplete Then
            ' Only an enabled date control is checked, which happens when the status is switched
            ' to Complete here with no date yet.
            If Me.DateCompleted.Enabled AndAlso Not DateCompleted.HasValue Then
                GlobalFunctions.MsgBox("Please enter a value for the date completed", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "The Key", False)
                Exit Sub
            ElseIf Me.DateCompleted.Enabled AndAlso DateCompleted.HasValue AndAlso DateCompleted.DateValue > Date.Now Then
                GlobalFunctions.MsgBox("The completion date cannot be in the future", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "The Key", False)
                Exit Sub
            End If
        End If

        If m_TaskRec.Notes <> Notes.Text Then
            m_TaskRec.Notes = Notes.Text
        End If

        ' The status and its admin side effects change only when the status differs from the
        ' stored one, so saving a completed task again leaves the admin item alone.
        If m_TaskRec.Status <> StatusList.Text Then
            m_TaskRec.Status = StatusList.Text
            If m_TaskRec.Status = "Complete" Then
                m_TaskRec.Complete = DateCompleted.DateValue
                If m_TaskRec.AdminRef <> "" Then GlobalApp.ClientData.CompleteAdmin(m_ProductID, m_TaskRec.AdminRef, False, m_TaskRec.Complete)
            ElseIf m_TaskRec.Status = "Not Required" Then
                ' Not Required completes the admin item with the True flag and Date.MinValue
                ' instead of a date.
                If m_TaskRec.AdminRef <> "" Then GlobalApp.ClientData.CompleteAdmin(m_ProductID, m_TaskRec.AdminRef, True, Date.MinValue)
            End If
        End If

        If m_TaskRec.UserRef <> User.FindUserByName(Who.Text) Then
            m_TaskRec.UserRef = User.FindUserByName(Who.Text)
        End If

        If TimeSpent.Text <> "" Then
            ' Val reads the leading number, so "1.5 hrs" stores 1.5, and empty text keeps the old
            ' value.
            m_TaskRec.Time_Spent = Val(TimeSpent.Text)
        End If

        If Priority.Text <> m_TaskRec.Priority Then
            m_TaskRec.Priority = Priority.Text
        End If

        If IsDate(DiaryDate.Value) Then m_TaskRec.DateDue = DiaryDate.Value

        If Me.Outlook.Checked Then

            Try

                ' The appointment starts at the due date and lasts one hour, and a failure is only
                ' logged, so the form still closes.
                GlobalApp.Outlook.CreateAppointment(DiaryDate.Value, DateAdd(DateInterval.Hour, 1, DiaryDate.Value), Description.Text, "")

            Catch ex As Exception
                LogError("Error - Unable to create Appointment in outlook," + vbCrLf + ex.Message, False, True)
                GlobalApp.AddMIerror(ex.ToString, "")
            End Try

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Read-only applies only to a read-only client whose task has no product or whose user has
    ''' product locking off.
    ''' </summary>
    Private Function ScreenToReadOnly() As Boolean
        'check if h/o and change screen to readonly if so

        If GlobalApp.ClientData.ClientReadOnly And (m_TaskRec.IsProductIDNull Or Not crmDBA.Client.isProductLockingEnabled(User)) Then
            SetReadOnly(True, Me, CancelCmd)
        End If
    End Function

    ''' <summary>
    ''' Picking Complete shows the date and fills in now if it is empty, while any other status
    ''' hides and disables it so the close checks ignore it.
    ''' </summary>
    Private Sub StatusList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusList.SelectedIndexChanged

        If Me.IsComplete Then
            If Not DateCompleted.HasValue Then
                DateCompleted.Enabled = True
                DateCompleted.DateValue = Date.Now
            End If

            Me.DateCompletedLabel.Visible = True
            Me.DateCompleted.Visible = True
        Else
            Me.DateCompletedLabel.Visible = False
            Me.DateCompleted.Visible = False
            DateCompleted.Enabled = False
        End If
    End Sub

    Private ReadOnly Property IsComplete() As Boolean
        Get
            ' The match ignores case, so "complete" also counts.
            Return String.Compare(Me.StatusList.Text, "Complete", True) = 0
        End Get

    End Property

End Class
