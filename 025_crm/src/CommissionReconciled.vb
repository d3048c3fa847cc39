''' <summary>
''' The receipts reconciled in a month, for the user's branch or a chosen one, with their total;
''' the list can be exported to a spreadsheet.
''' </summary>
Public Class CommissionReconciled

    Private m_Data As DataSet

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

    Private Sub CommissionReconciled_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Month names follow the current culture. The list index plus 1 is the month number passed
        ' to GetReceiptsReconciled.
        For i As Integer = 1 To 12
            cboMonth.Items.Add(Globalization.DateTimeFormatInfo.CurrentInfo.GetMonthName(i))
        Next
        cboMonth.SelectedIndex = Now.Month - 1
        numYear.Value = Now.Year

        lblBranch.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        ' "All" is entry 0, so it is selected unless the user is limited to their branch. Such a
        ' user is fixed to that branch.
        cboBranch.Items.Add("All")
        GlobalApp.User.FillBranchCombo(cboBranch)
        cboBranch.SelectedIndex = 0
        If GlobalApp.CurrentUser.View_BranchWorkOnly Then
            cboBranch.Text = GlobalApp.CurrentUser.Branch
            cboBranch.Enabled = False
        End If
        btnExport.Enabled = False
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Cursor.Current = Cursors.WaitCursor
        ' Choosing "All" passes "" as the branch.
        Dim branch As String = IIf(cboBranch.Text = "All", "", cboBranch.Text)
        m_Data = GlobalApp.Commission.GetReceiptsReconciled(cboMonth.SelectedIndex + 1, CInt(numYear.Value), branch)
        Cursor.Current = Cursors.Default
        If m_Data Is Nothing Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            Exit Sub
        End If

        ReceiptsGrid.DataSource = m_Data.Tables(0)
        Dim total As Double = 0
        ' Receipts with no amount are skipped. The total is shown as currency in the current
        ' culture.
        For Each row As DataRow In m_Data.Tables(0).Rows
            If Not IsDBNull(row("Amount_Recieved")) Then total += CDbl(row("Amount_Recieved"))
        Next
        txtTotal.Text = total.ToString("c")
        ' Export needs a loaded, non-empty result.
        btnExport.Enabled = m_Data.Tables(0).Rows.Count > 0
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The whole DataSet is exported, named by the month and year shown.
        If m_Data IsNot Nothing Then GlobalFunctions.OpenExcel(m_Data, "Reconciled " & cboMonth.Text & " " & numYear.Value)
    End Sub

End Class
