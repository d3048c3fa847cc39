''' <summary>
''' Modal dialog that edits one contact history row through a generic detail-edit controller.
''' Display titles the window by whether the row is new, builds the controller, loads the row and
''' shows the dialog. It returns True only when the dialog closes with OK. When saving, the
''' controller raises SaveData, and the form adds a new row to the client contact history table.
''' </summary>
Public Class frmContactHistoryDetail
    Implements IFormContactHistoryDetail

    ''' <summary>
    ''' WithEvents is required so mController_SaveData can handle the controller's SaveData event.
    ''' </summary>
    Private WithEvents mController As ControllerDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow)

    Private Sub frmContactHistoryDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AcceptButton = EditStrip.btnSave
        Me.CancelButton = EditStrip.btnCancel
    End Sub

    Private Function Display(ByVal Data As crmDBA.ClientDataSet.ContactHistoryRow) As Boolean Implements IFormContactHistoryDetail.Display
        If Data IsNot Nothing Then
            Select Case Data.RowState
                Case DataRowState.Detached
                    Me.Text = "New Contact History Detail"
                Case Else
                    Me.Text = "Edit Contact History Detail"
            End Select

            ' A new controller is built on every call, binding the detail view and the edit strip
            ' to this row.
            mController = New ControllerDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow)(Me.ContactHistoryDetail, Me.EditStrip)

            mController.LoadData(Data, True)

            If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return True
            End If
        End If

        Return False
    End Function

    Private ReadOnly Property CreateTask() As Boolean Implements IFormContactHistoryDetail.CreateTask
        Get
            ' A task is requested only when the checkbox is both enabled and checked. A checked
            ' but disabled box yields False.
            If (Not ContactHistoryDetail.CreateTask.Enabled) OrElse (Not ContactHistoryDetail.CreateTask.Checked) Then
                Return False
            End If
            Return True
        End Get
    End Property

    Private Sub mController_SaveData(ByRef Data As crmDBA.ClientDataSet.ContactHistoryRow, ByRef Success As Boolean) Handles mController.SaveData
        ' Only a detached row is added to the table. A row already in the table is edited in
        ' place, so it is never added twice.
        If Data IsNot Nothing AndAlso Data.RowState = DataRowState.Detached Then
            GlobalApp.ClientData.DB.ContactHistory.AddContactHistoryRow(Data)
        End If

        Success = True
    End Sub


    Private Sub EditStrip_OnSaveClick() Handles EditStrip.OnSaveClick
        ' Setting DialogResult closes the modal dialog, which makes Display return True.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


End Class
