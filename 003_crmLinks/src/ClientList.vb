Imports crmLinks.crmCommon

Public Class ClientList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        ' Column 1 holds the tick box in every table style. Rows are counted from the first table,
        ' so DataSource must be a DataSet.
        For Counter = 0 To CType(DataGrid1.DataSource, System.Data.DataSet).Tables(0).Rows.Count - 1
            DataGrid1(Counter, 1) = True
        Next
    End Sub

    Private Sub UnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnSelectAll.Click
        For Counter = 0 To CType(DataGrid1.DataSource, System.Data.DataSet).Tables(0).Rows.Count - 1
            DataGrid1(Counter, 1) = False
        Next
    End Sub
End Class
