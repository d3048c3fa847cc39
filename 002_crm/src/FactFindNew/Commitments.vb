Imports crmDBA.ClientDataSet

Namespace FactFindNew
''' <summary>
''' Lists the client's credit commitments. Each is added or changed on the Commitment screen and
''' kept in the client's data set; the monthly totals per applicant are read back by the caller.
''' </summary>
Public Class Commitments

    ''' <summary>
    ''' Owns the commitments table that the list shows and edits; its ClientReadOnly flag also
    ''' decides whether Edit and Delete can be enabled.
    ''' </summary>
    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Holds its default until the caller sets LanvalorFactFindType, which has to happen before Add
    ''' or Edit for the Commitment screen to receive it.
    ''' </summary>
    Private _objLanvalorFactfindType As Lanvalor.FactFindType

    Public Sub New(ByVal pobjClientData As crmDBA.Client)
        InitializeComponent()
        _objClientData = pobjClientData
        ' Only the buttons that change nothing stay usable on a read-only client.
        If _objClientData.ClientReadOnly Then crm.ScreenUtils.SetReadOnly(True, Me, btnClose, lstCommitments)
        ' Runs after InitializeComponent because it fills lstCommitments, which must already
        ' exist.
        FillList()
    End Sub

    ''' <summary>
    ''' Handed on to each Commitment screen, whose mandatory answers depend on it.
    ''' </summary>
    Public Property LanvalorFactFindType As Lanvalor.FactFindType
        Get
            Return _objLanvalorFactfindType
        End Get
        Set(ByVal value As Lanvalor.FactFindType)
            _objLanvalorFactfindType = value
        End Set
    End Property

    Public Function GetApp1Commits() As Long
        ' The total is computed by the client object from its data, not from the list, so a caller
        ' can read it after the dialog has closed.
        Return _objClientData.CalcCommits(1)
    End Function

    Public Function GetApp2Commits() As Long
        Return _objClientData.CalcCommits(2)
    End Function

    Private Sub FillList()
        lstCommitments.Items.Clear()
        ' Deleted rows stay in the table until the changes are accepted, and reading their fields
        ' throws DeletedRowInaccessibleException, so they are skipped.
        For Each objRow As ffCommitmentsRow In _objClientData.GetCommitments.Rows
            If objRow.RowState = DataRowState.Deleted Then Continue For
            Dim objItem As New ListViewItem(crmDBA.DataAccess.dbnonull(objRow.Item("Description")))
            objItem.SubItems.Add(crmDBA.DataAccess.dbnonull(objRow.Item("Company")))
            objItem.SubItems.Add(crmDBA.DataAccess.dbnonull(objRow.Item("Client")))
            objItem.SubItems.Add(crmDBA.DataAccess.dbnonull(objRow.Item("Payment")))
            ' The row goes in the item's Tag so Edit and Delete work on the data row itself, not
            ' on the displayed text.
            objItem.Tag = objRow
            lstCommitments.Items.Add(objItem)
        Next
        ' A refilled list has no selection, so both buttons stay off until SelectedIndexChanged
        ' turns them on.
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' The row is changed only when the Commitment screen is closed with OK.
    ''' </summary>
    Private Function EditRow(ByVal pobjRow As ffCommitmentsRow) As Boolean
        ' Using disposes the dialog on both OK and Cancel; SaveData runs inside the block because
        ' it needs the form alive.
        Using objCommitment As New Commitment(_objClientData, pobjRow)
            objCommitment.LanvalorFactFindType = Me.LanvalorFactFindType
            If objCommitment.ShowDialog(Me) <> DialogResult.OK Then Return False
            objCommitment.SaveData()
        End Using
        Return True
    End Function

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objTable As ffCommitmentsDataTable = _objClientData.GetCommitments
        ' The new row is detached from the table; if the user cancels it is dropped and the table
        ' is unchanged.
        Dim objRow As ffCommitmentsRow = objTable.NewffCommitmentsRow
        ' The key and client reference are set before editing so the Commitment screen sees a
        ' complete row, and the two text columns start as empty strings rather than DBNull.
        objRow.UID = crmDBA.DataAccess.uniqueKey
        objRow.ClientRef = _objClientData.ClientRef
        objRow.Description = String.Empty
        objRow.Company = String.Empty
        If EditRow(objRow) Then
            ' The row joins the table only after OK, so a cancelled Add leaves nothing behind.
            objTable.AddffCommitmentsRow(objRow)
            FillList()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens the same editor as the Edit button.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click, lstCommitments.DoubleClick
        If lstCommitments.SelectedItems.Count = 0 Then Exit Sub
        If EditRow(CType(lstCommitments.SelectedItems(0).Tag, ffCommitmentsRow)) Then FillList()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstCommitments.SelectedItems.Count = 0 Then Exit Sub
        If MessageBox.Show("Delete this commitment?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Delete marks a stored row as Deleted so FillList skips it, and removes a row that was
        ' added but never accepted.
        CType(lstCommitments.SelectedItems(0).Tag, ffCommitmentsRow).Delete()
        FillList()
    End Sub

    Private Sub lstCommitments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCommitments.SelectedIndexChanged
        ' On a read-only client Edit and Delete stay off even when a row is selected.
        Dim blnSelected As Boolean = lstCommitments.SelectedItems.Count > 0 And Not _objClientData.ClientReadOnly
        btnEdit.Enabled = blnSelected
        btnDelete.Enabled = blnSelected
    End Sub

End Class
End Namespace
