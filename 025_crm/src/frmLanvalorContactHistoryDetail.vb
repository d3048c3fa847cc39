''' <summary>
''' Variant of the contact history dialog for Lanvalor. It uses a controller that drives both the
''' contact detail view and a separate meeting outcome view. The flow of Display matches the generic
''' form. This form handles no save event itself, and it never asks for a task.
''' </summary>
Public Class frmLanvalorContactHistoryDetail
    Implements IFormContactHistoryDetail
    Private WithEvents mController As ControllerLanvalorContactHistoryDetail

    Private Sub frmLanvalorContactHistoryDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

            ' The controller gets the meeting outcome view in addition to the contact detail view
            ' and the edit strip.
            mController = New ControllerLanvalorContactHistoryDetail(Me.ContactHistoryDetail, Me.MeetingOutcomeDetail, Me.EditStrip)

            mController.LoadData(Data)

            If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return True
            End If
        End If

        Return False
    End Function


    Private ReadOnly Property CreateTask() As Boolean Implements IFormContactHistoryDetail.CreateTask
        Get
            ' Callers never create a follow-up task from this dialog.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Closing with OK makes Display return True.
    ''' </summary>
    Private Sub EditStrip_OnSaveClick() Handles EditStrip.OnSaveClick
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


End Class
