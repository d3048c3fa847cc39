''' <summary>
''' Shows one advisor audit row in a dialog, writes the edited values back to that row, and reports
''' whether a completion date was newly entered. LoadData copies the row's columns into the
''' controls, and SaveData writes them back through the DataAccess update helpers. The Completed
''' flag is set only by SaveData, so it should be read after saving.
''' </summary>
Public Class AdvisorAuditDetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only in SaveData, and never reset to False once set.
    ''' </summary>
    Private m_Completed As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.cboStatus.SelectedIndex = 0

    End Sub

#End Region
    Public Sub LoadData(ByVal AuditRow As crmDBA.ComplianceData.AdvisorAuditRow)
        Me.cboType.Text = AuditRow.AuditType
        Me.cboStatus.Text = AuditRow.Status
        Me.txtFindings.Text = AuditRow.Findings
        Me.txtActoionPoints.Text = AuditRow.ActionPoints
        Me.txtDevlopment.Text = AuditRow.Development
        ' Score is stored as a position in cboScore, so a score of 2 selects the third entry and
        ' must be a valid index.
        Me.cboScore.SelectedIndex = AuditRow.Score
        GlobalApp.User.FillCombo(Me.cboComplianceUser, False, AuditRow.Auditor, False, True, False, False, False)
        ' Null dates leave the date controls at their defaults.
        If AuditRow.IsCompletedDateNull = False Then
            Me.dteComplete.Text = AuditRow.CompletedDate
        End If
        If AuditRow.IsResponseReceivedDateNull = False Then
            Me.dteReceived.Text = AuditRow.ResponseReceivedDate
        End If
        If AuditRow.IsResponseRequiredDateNull = False Then
            Me.dteRequired.Text = AuditRow.ResponseRequiredDate
        End If

    End Sub

    Public Sub SaveData(ByVal AuditRow As crmDBA.ComplianceData.AdvisorAuditRow)

        ' Tested before updateDate writes CompletedDate, since afterwards the null check would no
        ' longer reflect the stored value.
        If Me.dteComplete.CheckDate() And AuditRow.IsCompletedDateNull Then
            m_Completed = True
        End If

        crmDBA.DataAccess.updateString(AuditRow, "AuditType", Me.cboType.Text)
        crmDBA.DataAccess.updateString(AuditRow, "Status", Me.cboStatus.Text)
        crmDBA.DataAccess.updateString(AuditRow, "Findings", Me.txtFindings.Text)
        crmDBA.DataAccess.updateString(AuditRow, "ActionPoints", Me.txtActoionPoints.Text)
        crmDBA.DataAccess.updateString(AuditRow, "Development", Me.txtDevlopment.Text)
        ' The combo shows user names, so the name is mapped back to the stored auditor value.
        crmDBA.DataAccess.updateString(AuditRow, "Auditor", GlobalApp.User.FindUserByName(Me.cboComplianceUser.Text))
        crmDBA.DataAccess.updateNumeric(AuditRow, "Score", Me.cboScore.SelectedIndex.ToString())
        crmDBA.DataAccess.updateDate(AuditRow, "CompletedDate", Me.dteComplete.Text)
        crmDBA.DataAccess.updateDate(AuditRow, "ResponseReceivedDate", Me.dteReceived.Text)
        crmDBA.DataAccess.updateDate(AuditRow, "ResponseRequiredDate", Me.dteRequired.Text)

    End Sub

    Private Sub AdvisorAuditDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs when the form is first shown, so a type already set by LoadData is kept.
        If Me.cboType.SelectedIndex < 0 AndAlso Me.cboType.Text.Length = 0 Then
            Me.cboType.SelectedIndex = 0
        End If

    End Sub

    Public ReadOnly Property Completed() As Boolean
        Get
            Return m_Completed
        End Get
    End Property
End Class
