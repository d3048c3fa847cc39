' Lets the user pick existing products for a client's current mortgages or existing plans and
' marks each pick for adding or removing, according to the mode passed to the constructor. Load
' fetches the candidate rows from the client object into a DataSet, shows them in a customisable
' grid, and then accepts changes so that only later picks count as changes. Each Add or Remove
' click records the selected row's ID in SelectedProducts and deletes that row from the DataSet,
' so it leaves the grid. The unsaved deletions drive the reset and close prompts. The caller reads
' SelectedProducts after the dialog closes.
Imports crmDBA
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

Public Class AddRemoveExistingProduct
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Needs both modes and the client data before Load runs, because Load uses them to choose the
    ''' title, buttons and data source. The parameterless constructor leaves the modes at their
    ''' first values (Add, CurrentMortgage) and the client data empty.
    ''' </summary>
    Public Sub New(ByVal DispMode As DisplayMode, _
                   ByVal ExistProdMode As ExistingProductMode, _
                   ByVal MyClientData As crmDBA.Client)
        Me.New()

        Me._DisplayMode = DispMode
        Me._ExistingProductMode = ExistProdMode
        Me._MyClientData = MyClientData

    End Sub

    Public Enum DisplayMode
        Add
        Remove
    End Enum
    Public Enum ExistingProductMode
        CurrentMortgage
        ExistingPlans
        ' The names the fact finds use for the same modes.
        Mortgage = CurrentMortgage
        ExistingProducts = ExistingPlans
        Arrangements = ExistingPlans
    End Enum

#Region "Variables"
    Private _DisplayMode As DisplayMode
    Private _ExistingProductMode As ExistingProductMode
    Private WithEvents ExistingProductsDataGridView As ICustomisableGrid = New CustomisableDataGridView
    Private ProductsDataSet As DataSet
    ''' <summary>
    ''' IDs are kept as strings in click order. A picked row is deleted from the DataSet and can't
    ''' be picked again, so the list has no duplicates until Reset clears it.
    ''' </summary>
    Private _SelectedProducts As New Collections.ArrayList
    Private _MyClientData As crmDBA.Client

#End Region

    Public ReadOnly Property SelectedProducts() As Collections.ArrayList
        Get
            Return Me._SelectedProducts
        End Get
    End Property


    Private Sub AddRemoveExistingProduct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Save accepts changes before closing, so this prompt appears only when picks are being
        ' thrown away. Answering No cancels the close.
        If Me.ProductsDataSet.HasChanges() Then
            e.Cancel = (MessageBox.Show("Are you sure you wish to cancel this operation?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No)
        End If
    End Sub

    Private Sub AddRemoveExistingProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Also runs again from Reset. Whichever Select Case branch matches replaces this empty
        ' DataSet with the client's data.
        ProductsDataSet = New DataSet

        Select Case _DisplayMode
            Case DisplayMode.Add
                Me.Text = "Add existing product"
                MessageLabel.Text = "Choose a product and click the 'Add' button." & vbCrLf & _
                                    "Once the required products have been added, click the 'Save' button to save your changes."
            Case DisplayMode.Remove
                Me.Text = "Remove existing product"
                MessageLabel.Text = "Choose a product and click the 'Remove' button." & vbCrLf & _
                                    "Once the required products have been removed, click the 'Save' button to save your changes."

        End Select

        Select Case _ExistingProductMode
            Case ExistingProductMode.CurrentMortgage
                Select Case Me._DisplayMode
                    Case DisplayMode.Add
                        ProductsDataSet = Me._MyClientData.GetProductsToAddToCurrentMortgages()
                    Case DisplayMode.Remove
                        ProductsDataSet = Me._MyClientData.GetProductsToRemoveFromCurrentMortgages()
                End Select
            Case ExistingProductMode.ExistingPlans
                Select Case Me._DisplayMode
                    Case DisplayMode.Add
                        ProductsDataSet = Me._MyClientData.GetProductsToAddToExistingPlans()
                    Case DisplayMode.Remove
                        ProductsDataSet = Me._MyClientData.GetProductsToRemoveFromExistingPlans()
                End Select
        End Select

        ' With no grid config file name the grid is never shown, and the picks happen only in the
        ' grid.
        If GlobalApp.GetCustomGridConfigFileName().Length > 0 Then
            With Me.ExistingProductsDataGridView
                .AllowConfig = False
                '7. There is no count of products under the grid
                .ResultsLabelText = String.Empty
                Dim contextMenu As ContextMenu = Nothing
                .ShowResults(Me.ExistingProductsPanel, Me.ProductsDataSet, CustomGridResultType.Mortgages, GlobalApp.CurrentUser.UserRef, GlobalApp.GridConfig.GetUserConfigXML(CustomGridResultType.Mortgages, GlobalApp.CurrentUser.UserRef), GlobalApp.GetCustomGridConfigFileName(), contextMenu)
                GridStyles.SetGridStyle(.CustomisedDataView())
            End With
        End If

        Me.AddButton.Visible = Me._DisplayMode = DisplayMode.Add
        Me.RemoveButton.Visible = Me._DisplayMode = DisplayMode.Remove

        ' Marks the freshly loaded rows as unchanged. Without this, HasChanges could report the
        ' load itself, and the prompts would trigger with nothing picked.
        Me.ProductsDataSet.AcceptChanges()


    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        If Me.ProductsDataSet.HasChanges() Then
            If MessageBox.Show("This will revert back to the original list." & _
                               "Do you want to continue?", _
                               "Reset product selection", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me._SelectedProducts.Clear()
                ' Rejecting changes restores the deleted rows. Reload then fetches a fresh DataSet
                ' and rebuilds the grid.
                If Me.ProductsDataSet.HasChanges() Then Me.ProductsDataSet.RejectChanges()
                AddRemoveExistingProduct_Load(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        AddToSelectProducts()
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        ' Add and Remove share one routine. Only the button for the current mode is visible, so
        ' the list means "to add" or "to remove" by mode.
        AddToSelectProducts()
    End Sub

    Private Sub AddToSelectProducts()
        ' Reads only the first selected row, so one product is taken per click.
        Dim dgv As DataGridView = DirectCast(Me.ExistingProductsDataGridView.CustomisedDataView, DataGridView)

        If dgv.SelectedRows.Count > 0 Then
            Dim MortgageId As String = dgv.SelectedRows(0).Cells.Item("ID").Value.ToString()
            Me._SelectedProducts.Add(MortgageId)
            ' Finds the row with the same ID through a filter expression and deletes it so the
            ' grid drops it. Index 0 expects the filter to match a row.
            Me.ProductsDataSet.Tables(0).Select("ID = " & DataAccess.dbS(MortgageId))(0).Delete()
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Clears the change state so that FormClosing doesn't ask for confirmation when the dialog
        ' closes with OK.
        Me.ProductsDataSet.AcceptChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
