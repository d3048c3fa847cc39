''' <summary>
''' Branch or team drop-down whose label text comes from the user settings; it lists every branch
''' after "All", or a single fixed branch, and raises OnBranchSelected on changes once its data has
''' been loaded.
''' </summary>
Public Class ViewBranchDropdownList

#Region " Properties "
    Public Event OnBranchSelected()
    Private m_DataLoaded As Boolean = False

#End Region

#Region " Load Data "

    Private Sub ViewBranchDropdownList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If GlobalApp.User IsNot Nothing Then
            ' Falls back to "Branch/Team" when no grouping label is configured.
            lblBranchTeam.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        End If
    End Sub

    Public Sub LoadData(ByVal ViewBranch As String)
        cboBranch.Items.Clear()
        Select Case True
            ' Matching ignores case, so "ALL" also gives the full list.
            Case String.Compare(ViewBranch, "all", True) = 0
                cboBranch.Items.Add("All")
                ' Stays disabled if ReadOnly was already set.
                cboBranch.Enabled = Not mReadOnly
                GlobalApp.User.FillBranchCombo(cboBranch)
                ' Selects "All" before m_DataLoaded is set, so this initial selection raises no
                ' event.
                cboBranch.SelectedIndex = 0
            Case Else
                cboBranch.Items.Add(ViewBranch)
                cboBranch.SelectedIndex = 0
                ' A single branch cannot be changed, whatever ReadOnly says.
                cboBranch.Enabled = False
        End Select
        m_DataLoaded = True
    End Sub

    Private Sub cboBranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBranch.SelectedIndexChanged
        If m_DataLoaded Then
            RaiseEvent OnBranchSelected()
        End If
    End Sub

#End Region

#Region " ReadOnly "

    Private mReadOnly As Boolean = False

    <System.ComponentModel.Browsable(True)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            cboBranch.Enabled = Not mReadOnly
        End Set
    End Property

#End Region

#Region " SelectedBranch "

    <System.ComponentModel.Browsable(False)> _
    Public Property SelectedBranch() As String
        Get
            Return cboBranch.Text
        End Get
        Set(ByVal value As String)
            cboBranch.Text = value
        End Set
    End Property

#End Region

End Class
