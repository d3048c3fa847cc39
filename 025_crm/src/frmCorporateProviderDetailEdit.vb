''' <summary>
''' Modal dialog for creating or editing one corporate provider row, built on a ControllerDetailEdit
''' that binds ProviderDetailEdit and EditStrip. Add and Edit set the caption and call Display,
''' which builds a fresh controller, loads the row and shows the form modally. The row is handed
''' back only when the dialog ends with OK. Saving goes through the controller's SaveData event,
''' where the handler confirms any deactivation, rejects a duplicate code and calls the data layer.
''' A successful save sets DialogResult to OK, which closes the form and lets Display return the
''' controller's row.
''' </summary>
Public Class frmCorporateProviderDetailEdit
    Inherits System.Windows.Forms.Form

#Region " Local Variables"
    Private WithEvents mController As ControllerDetailEdit(Of crmDBA.dsCorporate.CorporateProviderRow)
#End Region

#Region " Event Handlers"
    Private Sub frmCorporateProviderDetailEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' setup response to enter and escape keys
        Me.AcceptButton = Me.EditStrip.btnSave
        Me.CancelButton = Me.EditStrip.btnCancel
    End Sub
    ''' <summary>
    ''' Success is only ever set to False here, which tells the controller the save did not happen.
    ''' The deactivation prompt comes first, so on an inactive row the user answers it even when the
    ''' duplicate check then refuses the save.
    ''' </summary>
    Private Sub mController_SaveData(ByRef Data As crmDBA.dsCorporate.CorporateProviderRow, ByRef Success As Boolean) Handles mController.SaveData
        Dim DeactivationConfirmed As Boolean = True
        Dim Message As String = String.Empty
        If Not Data.Active Then
            ' The mapping warning is appended only when at least one mapping exists; with zero
            ' mappings the prompt is just the question.
            If crmDBA.CorporateData.CorporateProvider_MappingCount(Data) > 0 Then
                Message = ControlChars.CrLf & ControlChars.CrLf & _
                    "Doing so will deactivate, but not delete, any mappings to a sourcing system provider."
            End If
            ' Button2 makes No the default, so pressing Enter declines the deactivation and the
            ' save is abandoned.
            DeactivationConfirmed = (Windows.Forms.DialogResult.Yes = _
                                     MessageBox.Show("Are you sure you want this provider deactivated?" & Message, _
                                                     "Deactivate Provider?", _
                                                     MessageBoxButtons.YesNo, _
                                                     MessageBoxIcon.Exclamation, _
                                                     MessageBoxDefaultButton.Button2))
        End If
        If crmDBA.CorporateData.CorporateProvider_Exists(Data) Then
            MessageBox.Show(String.Format("Provider {0} cannot be saved because one already exists.", Data.Code), _
                            "Cannot Add Duplicate Provider", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Success = False
        Else
            If DeactivationConfirmed Then
                ' Setting DialogResult on a modal form closes it, so control returns to Display
                ' with OK.
                If crmDBA.CorporateData.CorporateProvider_Save(Data) Then
                    ' everything worked out - return
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    MessageBox.Show(String.Format("An unexpected error occurred when saving provider record '{0}'.", Data.Code), _
                                    "Saving Provider Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Success = False
                End If
            Else
                Success = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancel closes the dialog, and Display then returns False without touching the caller's row.
    ''' </summary>
    Private Sub EditStrip_OnCancelClick() Handles EditStrip.OnCancelClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

#Region " Public Methods"
    ''' <summary>
    ''' Adds a new row to the corporate provider code table.
    ''' </summary>
    Public Function Add() As crmDBA.dsCorporate.CorporateProviderRow
        Me.Text = "New Provider"
        Dim Data As crmDBA.dsCorporate.CorporateProviderRow = Nothing
        ' Data starts as Nothing, so it comes back Nothing on cancel and holds the controller's
        ' row only after a save.
        Dim Success As Boolean = Display(Data)
        Return Data
    End Function
    ''' <summary>
    ''' Edits the given corporate provider code table row.
    ''' </summary>
    ''' <param name="Data">A reference to the provider record to edit.</param>
    Public Sub Edit(ByRef Data As crmDBA.dsCorporate.CorporateProviderRow)
        Me.Text = "Edit Provider"
        ' Data is replaced through ByRef only on OK; the Boolean result is not passed back to the
        ' caller.
        Dim Success As Boolean = Display(Data)
    End Sub
#End Region

#Region " Local Methods"
    Private Function Display(ByRef Data As crmDBA.dsCorporate.CorporateProviderRow) As Boolean
        ' A new controller is built on each call, so every Display starts from a fresh binding of
        ' the detail control and edit strip.
        mController = New ControllerDetailEdit(Of crmDBA.dsCorporate.CorporateProviderRow) _
                                        (Me.ProviderDetailEdit, Me.EditStrip)

        ' The row is loaded before ShowDialog so the detail control already holds it when the form
        ' appears.
        mController.LoadData(Data)

        If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Data = mController.Data
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
