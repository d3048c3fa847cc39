''' <summary>
''' Compliance administration: the firms (one per branch) with their details and audit history in
''' FirmDetail, and the advisor audits still open in every branch. The data is the compliance
''' branch information loaded at log-in (g_Compliance), saved one branch at a time.
''' </summary>
Public Class AdminCompliance

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Unsaved compliance edits are stored before the screen is left.
    ''' </summary>
    Public Overrides Function SaveScreen() As Boolean
        If g_Compliance.DataHasChanged AndAlso Not g_Compliance.SaveBranch() Then
            GlobalFunctions.LogError(g_Compliance.UserErrorMessage, False, True)
        End If
        Return False
    End Function

    Private Sub AdminCompliance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        colBranch.HeaderText = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        DeleteFirm.Visible = GlobalApp.CurrentUser.Delete_Data
        RefreshFirms()
        OpenAudits.LoadData(AuditsList.DisplayMode.OpenAudits, g_Compliance)
    End Sub

    Private Sub RefreshFirms()
        Dim ds As DataSet = g_Compliance.Search.GetFirmsDataSet("")
        If ds Is Nothing Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            Exit Sub
        End If
        FirmsGrid.DataSource = New DataView(ds.Tables(0), "", "Branch", DataViewRowState.CurrentRows)
        OpenFirm.Enabled = ds.Tables(0).Rows.Count > 0
        DeleteFirm.Enabled = OpenFirm.Enabled
    End Sub

    Private Function SelectedBranch() As String
        If FirmsGrid.CurrentRow Is Nothing Then Return ""
        Dim drv As DataRowView = TryCast(FirmsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return ""
        Return crmDBA.DataAccess.dbnonull(drv("Branch"))
    End Function

    ''' <summary>
    ''' The firm is shown with its audits; OK writes its details back and saves the branch, and a
    ''' new firm that is cancelled is dropped again.
    ''' </summary>
    Private Sub ShowFirm(ByVal Firm As crmDBA.ComplianceData.FirmsRow, ByVal IsNew As Boolean)
        Using frm As New FirmDetail
            frm.LoadData(Firm)
            If frm.ShowDialog(Me.FindForm) = DialogResult.OK Then
                frm.SaveData(Firm)
                If Not g_Compliance.SaveBranch() Then
                    GlobalFunctions.LogError(g_Compliance.UserErrorMessage, False, True)
                End If
            ElseIf IsNew Then
                Firm.RejectChanges()
            End If
        End Using
        RefreshFirms()
        OpenAudits.LoadData(AuditsList.DisplayMode.OpenAudits, g_Compliance)
    End Sub

    Private Sub NewFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFirm.Click
        ShowFirm(g_Compliance.CreateFirm(""), True)
    End Sub

    Private Sub OpenFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFirm.Click
        Dim branch As String = SelectedBranch()
        If branch = "" Then Exit Sub
        If Not g_Compliance.LoadBranch(branch) Then
            GlobalFunctions.LogError(g_Compliance.UserErrorMessage, False, True)
            Exit Sub
        End If
        ShowFirm(g_Compliance.data.Firms(0), False)
    End Sub

    Private Sub DeleteFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFirm.Click
        Dim branch As String = SelectedBranch()
        If branch = "" Then Exit Sub
        If GlobalFunctions.MsgBox("Delete the firm " & branch & "?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            If Not g_Compliance.DeleteFirm(branch) Then
                GlobalFunctions.LogError(g_Compliance.UserErrorMessage, False, True)
            End If
            RefreshFirms()
        End If
    End Sub

    Private Sub FirmsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FirmsGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenFirm_Click(sender, e)
    End Sub

End Class
