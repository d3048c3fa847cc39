''' <summary>
''' Groups an advisor dropdown, a branch dropdown and a months checkbox with combo into one filter
''' panel. Each child's selection is re-raised as the panel's own event, so a containing form can
''' react to any filter change. The advisor and branch lists are filled through LoadAdvisorData and
''' LoadBranchData, and the selection properties read and write straight through to those dropdowns.
''' The months combo can be edited only while its checkbox is ticked.
''' </summary>
Public Class ViewSalesPipelineFilter

#Region " Advisor filter "

    Public Sub LoadAdvisorData(ByVal UserRef As String, ByVal IsAdvisor As Boolean, ByVal ViewOwnWorkOnly As Boolean)
        Me.ViewAdvisorDropdownList1.LoadData(UserRef, IsAdvisor, ViewOwnWorkOnly)
    End Sub
    ''' <summary>
    ''' Hidden from the designer's property grid; the panel stores no copy, so the child dropdown
    ''' holds the value.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property SelectedAdvisor() As String
        Get
            Return Me.ViewAdvisorDropdownList1.SelectedAdvisor
        End Get
        Set(ByVal value As String)
            Me.ViewAdvisorDropdownList1.SelectedAdvisor = value
        End Set
    End Property
    Public Event OnAdvisorSelected()
    Private Sub ViewAdvisorDropdownList1_OnAdvisorSelected() Handles ViewAdvisorDropdownList1.OnAdvisorSelected
        RaiseEvent OnAdvisorSelected()
    End Sub

#End Region

#Region " Branch filter "

    Public Sub LoadBranchData(ByVal ViewBranch As String)
        Me.ViewBranchDropdownList1.LoadData(ViewBranch)
    End Sub
    <System.ComponentModel.Browsable(False)> Public Property SelectedBranch() As String
        Get
            Return Me.ViewBranchDropdownList1.SelectedBranch
        End Get
        Set(ByVal value As String)
            Me.ViewBranchDropdownList1.SelectedBranch = value
        End Set
    End Property
    Public Event OnBranchSelected()
    Private Sub ViewBranchDropdownList1_OnBranchSelected() Handles ViewBranchDropdownList1.OnBranchSelected
        RaiseEvent OnBranchSelected()
    End Sub

#End Region

#Region " Months filter "

    ''' <summary>
    ''' OnMonthsSelected is raised on both ticking and unticking whenever the combo has text, so the
    ''' host also hears when the months filter is switched off.
    ''' </summary>
    Private Sub MonthsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthsCheckBox.CheckedChanged
        Me.MonthsComboBox.Enabled = CType(sender, CheckBox).Checked
        If Not Me.MonthsComboBox.Text.Equals(String.Empty) Then
            RaiseEvent OnMonthsSelected()
        End If

    End Sub

    Private Sub MonthsComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthsComboBox.SelectedIndexChanged
        ' If the combo text is empty, no event is raised.
        If Not Me.MonthsComboBox.Text.Equals(String.Empty) Then
            RaiseEvent OnMonthsSelected()
        End If
    End Sub
    Public Event OnMonthsSelected()
#End Region

    Private Sub ViewSalesPipelineFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Matches the combo's enabled state to the checkbox's starting state before any toggle
        ' happens.
        Me.MonthsComboBox.Enabled = Me.MonthsCheckBox.Checked
    End Sub
End Class
