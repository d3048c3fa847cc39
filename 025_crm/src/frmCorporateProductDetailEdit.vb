''' <summary>
''' A modal dialog for creating or editing a corporate product row. Add and Edit set the caption and
''' call Display, which wires a ControllerDetailEdit to the ProductDetailEdit and EditStrip
''' controls, loads the row and shows the form modally. When the controller raises SaveData, the
''' handler asks before deactivating, rejects duplicates and saves, then sets DialogResult to OK so
''' ShowDialog returns and Display hands the controller's row back to the caller.
''' </summary>
Public Class frmCorporateProductDetailEdit

#Region " Controllers "
    Private WithEvents mController As ControllerDetailEdit(Of crmDBA.dsCorporate.CorporateProductRow)
#End Region

#Region " Form Event Methods "
    Private Sub frmCorporateProductDetailEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assign the default and cancel button of the form
        Me.AcceptButton = EditStrip.btnSave
        Me.CancelButton = EditStrip.btnCancel
    End Sub
#End Region

#Region " Public Methods "
    Public Function Add() As crmDBA.dsCorporate.CorporateProductRow
        Me.Text = "New Product"

        ' The row starts as Nothing and is replaced only if the dialog ends with OK, so a
        ' cancelled Add returns Nothing.
        Dim L As crmDBA.dsCorporate.CorporateProductRow = Nothing

        Me.Display(L)

        Return L
    End Function

    Public Sub Edit(ByRef Data As crmDBA.dsCorporate.CorporateProductRow)
        Me.Text = "Edit Product"

        Me.Display(Data)
    End Sub
#End Region

#Region " Private Methods "
    Private Function Display(ByRef Data As crmDBA.dsCorporate.CorporateProductRow) As Boolean
        ' Each call creates a new controller, and WithEvents moves the SaveData handler onto that
        ' new instance.
        Me.mController = New ControllerDetailEdit(Of crmDBA.dsCorporate.CorporateProductRow)(Me.ProductDetailEdit, Me.EditStrip)

        Me.mController.LoadData(Data, True)

        If Me.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Data is ByRef, so the caller's variable receives the controller's row; on cancel it
            ' keeps what was passed in.
            Data = Me.mController.Data
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Controller Event Subs "
    ''' <summary>
    ''' Success is set to False on a declined deactivation, a duplicate or a failed save, and is
    ''' left unchanged when the save succeeds.
    ''' </summary>
    Private Sub mController_SaveData(ByRef Data As crmDBA.dsCorporate.CorporateProductRow, ByRef Success As Boolean) Handles mController.SaveData
        ' Query the user if he wants to deactivate the record
        Dim Proceed As Boolean = True
        If Not Data.Active Then
            ' The second button (No) is the default, so pressing Enter cancels the deactivation.
            If Windows.Forms.DialogResult.Yes = MessageBox.Show("Are you sure you want this product deactivated?", "Deactivate Product?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) Then
                Proceed = True
            Else
                Proceed = False
            End If
        End If

        If Proceed Then
            ' Check the existance of record
            If crmDBA.CorporateData.CorporateProduct_Exists(Data) Then
                MessageBox.Show(String.Format("Product {0} cannot be saved because one already exists.", Data.Code), "Cannot Add Duplicate Product", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Success = False
            Else

                ' Save the product
                If crmDBA.CorporateData.CorporateProduct_Save(Data) Then
                    ' Setting DialogResult on a modal form closes it, which ends ShowDialog in
                    ' Display.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    MessageBox.Show(String.Format("An unexpected error occurred when saving Product record '{0}'.", Data.Code), "Saving Product Record", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Success = False
                End If

            End If

        Else
            Success = False
        End If

    End Sub
#End Region

#Region " Misc Event Subs "
    Private Sub EditStrip_OnCancelClick() Handles EditStrip.OnCancelClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

End Class
