' Edits one document template row in a dialog. On load it copies the row's branch, description,
' user restriction, read-only and network-control flags into the controls. On closing it writes
' the control values back into that same row through DataAccess, so edits are applied only when
' the form closes.
Imports crmDBA

Public Class TemplateSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every change made on closing is written straight into this object.
    ''' </summary>
    Private m_drow As UserData.DocTemplatesRow

    Public Sub New(ByRef drow As UserData.DocTemplatesRow)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_drow = drow
    End Sub

    Private Sub TemplateSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GlobalApp.User.FillBranchCombo(Branch)
        GlobalApp.User.FillCombo(cboUserList, False, m_drow.RestrictToUserRef, False, False, False, False, False)
        If GlobalApp.CurrentUser.View_BranchWorkOnly = True Then
            Branch.Enabled = False
        End If
        If m_drow.IsBranchNull = True Then
            Branch.Text = "All"
        Else
            Branch.Text = m_drow.Branch
        End If
        txtName.Text = m_drow.Description

        ' A non-empty user reference ticks the restriction box, and CheckBox1_CheckedChanged then
        ' enables the user list.
        If (m_drow.RestrictToUserRef.Length > 0) Then CheckBox1.Checked = True

        chkReadOnly.Checked = m_drow._ReadOnly
        If Not m_drow.IsNetwork_ControlNull Then
            chkNetworkControl.Checked = m_drow.Network_Control
        End If

        ' Stays False when the user's flag is null, so the network-control box is not shown here.
        Dim canEditNetworkControlTemplates As Boolean
        If Not GlobalApp.CurrentUser.IscanEditNetworkControlTemplatesNull Then
            canEditNetworkControlTemplates = GlobalApp.CurrentUser.canEditNetworkControlTemplates
        End If

        If GlobalApp.User.UserSettings.GetFirmFSAtype = SystemInfo.UserSettings.eFirmFSAtype.ARnetwork Then
            If canEditNetworkControlTemplates = True Then
                chkNetworkControl.Visible = True
            End If
        End If

        lblBranchTeamVisible.Text = "Visible to " + GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
    End Sub

    Private Sub TemplateSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' "All" stands for a null branch. A row that is already null is left alone, and otherwise
        ' the branch is cleared.
        If Branch.Text = "All" And m_drow.IsBranchNull = True Then

        ElseIf Branch.Text = "All" And m_drow.IsBranchNull <> True Then
            m_drow.SetBranchNull()
        Else
            DataAccess.updateString(m_drow, "Branch", Me.Branch.Text)
        End If

        DataAccess.updateString(m_drow, "Description", Me.txtName.Text)
        If CheckBox1.Checked Then
            DataAccess.updateString(m_drow, "RestrictToUserRef", GlobalApp.User.FindUserByName(cboUserList.Text))
        Else
            ' An empty string means no restriction, matching the Length check on load.
            DataAccess.updateString(m_drow, "RestrictToUserRef", "")
        End If

        DataAccess.updateBoolean(m_drow, "ReadOnly", chkReadOnly.Checked)
        ' Saved even when the box stayed hidden, so the loaded value is kept.
        DataAccess.updateBoolean(m_drow, "Network_Control", chkNetworkControl.Checked)

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        cboUserList.Enabled = CheckBox1.Checked
    End Sub
End Class
