''' <summary>
''' Shows audit records in a grid for a 3, 6 or 9 month window ending at a chosen date. The
''' constructor styles the grid, sets defaults and loads once, and Search reloads with the current
''' choices.
''' </summary>
Public Class SystemAuditData

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        GridStyles.SetGridStyle(AuditGridView, False, True)

        ' Add any initialization after the InitializeComponent() call.
        DateEnding.DateValue = Date.Today
        AmountOfRecords.SelectedIndex = 0
        RefreshData()
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog for a bad cell
    ''' value.
    ''' </summary>
    Private Sub AuditGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles AuditGridView.DataError
        e.Cancel = True
    End Sub

    Private Sub RefreshData()
        Dim months As Integer
        Dim dateEnd As Date

        ' Index 1 gives 6 months; any other index leaves months at 0.
        Select Case AmountOfRecords.SelectedIndex
            Case 0
                months = 3
            Case 1
                months = 6
            Case 2
                months = 9
        End Select

        If DateEnding.HasValue Then
            dateEnd = DateEnding.DateValue
        Else
            ' Now includes the time of day, unlike Date.Today.
            dateEnd = Now
        End If

        Dim ds As DataSet = GlobalApp.User.GetAuditData(months, dateEnd)

        ' A Nothing result leaves the grid showing its previous data.
        If ds IsNot Nothing Then
            AuditGridView.DataSource = New BindingSource(ds, ds.Tables(0).TableName)
        End If

    End Sub

    Private Sub Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search.Click
        RefreshData()
    End Sub
End Class
