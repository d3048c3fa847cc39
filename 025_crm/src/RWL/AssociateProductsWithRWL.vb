' A dialog that lists one sale's new-business client products and lets the user tick which ones go
' into a Reason Why Letter, choosing a paragraph set for each. The constructor binds the filtered
' products to the grid and fills a drop-down list with the paragraph sets. That list is laid over
' the current row's type cell whenever a cell is clicked, and is hidden again on scroll, selection
' change or resize. The tick column and the type column are kept in step through CellValueChanged,
' which also decides whether Ok is enabled. The caller reads the ticked rows back with
' GetAssociatedProducts.
Imports crm.RWL.Processing
Imports crm.DataForm.Common
Imports crm.Data
Imports crmDBA
Imports crmDBA.DataAccess


Namespace RWL
Public Class AssociateProductsWithRWL
    ''' <summary>
    ''' The sale UID narrows the product filter, and the description is only used in the window
    ''' title.
    ''' </summary>
    Private _salesInfoUID, _saleDescriptionToAssociate As String
    ''' <summary>
    ''' Set by a key press in the list, so that the next SelectedIndexChanged does not copy the list
    ''' text into the grid.
    ''' </summary>
    Private _keyPressedOnRWLProductType As Boolean

    Public Sub New(ByVal salesInfoUID As String, ByVal saleDescriptionToAssociate As String)
        MyBase.New()

        'commencing point
        InitializeComponent()
        ' Both fields must be set before binding, because the product filter reads _salesInfoUID.
        _salesInfoUID = salesInfoUID
        _saleDescriptionToAssociate = saleDescriptionToAssociate

        Call SetGridStyle(AssociateProductsView, False, True)
        Call DataBindAssociateProductsView()
        Call DataBindAssociateProductsView_RWLProductTypeList()

    End Sub

    Private Sub DataBindAssociateProductsView()
        Dim productFilter As String

        ' A row is kept only if NewBusiness is non-zero, it belongs to this sale and its Status is
        ' none of the listed closed or declined states.
        productFilter = "NewBusiness <> 0 AND SalesInfoUID = " & dbS(_salesInfoUID) & " AND Status <> 'Not proceeded with' AND Status <> 'Declined by Client' AND Status <> 'Declined by Client' AND Status <> 'Declined by Lender' AND Status <> 'Redeemed' AND Status <> 'No Immediate Need' AND Status <> 'Uncontactable' AND Status <> 'Cancelled' AND Status <> 'Surrended' AND Status <> 'Expired' AND Status <> 'Declined'"  'can only process linked products
        ' The Select and RWL Product Type columns have no DataPropertyName, so ticks and paragraph
        ' sets live only in the grid cells and are never written back to the product rows.
        ' The rows are shown through a view: a typed row's empty date cannot be read as a property
        ' (Mono's grid lets that error out rather than raising DataError).
        AssociateProductsView.DataSource = New BindingSource(New DataView(ClientData.DB.ClientProducts, productFilter, "", DataViewRowState.CurrentRows), Nothing)

    End Sub


    Private Sub DataBindAssociateProductsView_RWLProductTypeList()
        AssociateProductsView_RWLProductTypeList.Items.Clear() 'so that we only add items once
        AssociateProductsView_RWLProductTypeList.DataSource = Processing.GetPararaphSets()
    End Sub


#Region "AssociateProductsView_RWLProductTypeList"

    'this control lays on top of the grid and following properties provide functionality to it

    Private Property AssociateProductsView_RWLProductTypeListVisible() As Boolean
        'Gets hidden/shown the RWLProductTypeList
        Get
            Return AssociateProductsView_RWLProductTypeList.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Showing the list reads CurrentRow, so it needs a current row; hiding it needs none.
            If value = True Then
                'align the list with the grid cell
                Dim currentRowIndex As Integer = AssociateProductsView.CurrentRow.Index
                Dim currentCellIndex As Integer = AssociateProductsView.CurrentRow.Cells("AssociateProductsView_RWLProductType").ColumnIndex
                ' The cell rectangle is relative to the grid, so the grid's own Left and Top are
                ' added to place the list over the cell within the grid's parent.
                AssociateProductsView_RWLProductTypeList.Left = AssociateProductsView.Left + AssociateProductsView.GetCellDisplayRectangle(currentCellIndex, currentRowIndex, True).X
                AssociateProductsView_RWLProductTypeList.Top = AssociateProductsView.Top + AssociateProductsView.GetCellDisplayRectangle(currentCellIndex, currentRowIndex, True).Y
                AssociateProductsView_RWLProductTypeList.Height = AssociateProductsView.GetCellDisplayRectangle(currentCellIndex, currentRowIndex, True).Height
                AssociateProductsView_RWLProductTypeList.Width = AssociateProductsView.GetCellDisplayRectangle(currentCellIndex, currentRowIndex, True).Width
                AssociateProductsView_RWLProductTypeList.Visible = True
            Else
                AssociateProductsView_RWLProductTypeList.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Header clicks (row index -1) are ignored; any other cell click moves the list over that
    ''' row's paragraph-set cell.
    ''' </summary>
    Private Sub AssociateProductsView_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles AssociateProductsView.CellClick
        If e.RowIndex > -1 Then

            Select Case e.ColumnIndex
                ' The toggle is done in code, and writing the cell raises CellValueChanged, which
                ' fills in or clears the paragraph set.
                Case 1 'select checkbox
                    AssociateProductsView_SelectValue(e.RowIndex) = Not AssociateProductsView_SelectValue(e.RowIndex)
            End Select

            'synchronise list with the currently selected cell
            AssociateProductsView_RWLProductTypeListText = AssociateProductsView_RWLProductTypeValue(e.RowIndex)
            ' The list text is set while the list can still be hidden, so its SelectedIndexChanged
            ' handler skips the write-back and the grid value is not overwritten by a stale
            ' selection.
            AssociateProductsView_RWLProductTypeListVisible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when no item is selected; a null or empty value clears the selection instead
    ''' of searching for the text.
    ''' </summary>
    Private Property AssociateProductsView_RWLProductTypeListText() As String
        Get
            'take selected value from the list
            If AssociateProductsView_RWLProductTypeList.SelectedIndex > -1 Then
                Return AssociateProductsView_RWLProductTypeList.Text
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As String)
            If Not value Is Nothing AndAlso value.Length > 0 Then
                'synchronize list with the selected value
                AssociateProductsView_RWLProductTypeList.Text = value
            Else
                AssociateProductsView_RWLProductTypeList.SelectedIndex = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the item at a position, or Nothing when the position is outside the list, for
    ''' example index 0 on an empty list. Setting it does nothing.
    ''' </summary>
    Private Property AssociateProductsView_RWLProductTypeListText(ByVal index As Integer) As String
        Get
            If index > -1 AndAlso index < AssociateProductsView_RWLProductTypeList.Items.Count Then
                'take item from the list
                Return AssociateProductsView_RWLProductTypeList.Items(index).ToString
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As String)
            'no need to set
        End Set
    End Property
#End Region

#Region "AssociateProductsView_XXX Grid cell values"
    ''' <summary>
    ''' A DBNull cell is read as Nothing.
    ''' </summary>
    Private Property AssociateProductsView_IDValue(ByVal rowIndex As Integer) As String
        Get
            Dim value As Object = AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_ID").Value
            If value IsNot DBNull.Value Then
                Return CStr(value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As String)
            AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_ID").Value = value
        End Set
    End Property
#End Region

#Region "AssociateProductsView_XXX Grid cell values"

    ''' <summary>
    ''' Nothing stands for "no paragraph set chosen" throughout the form; EnableOk and the tick
    ''' logic test for it.
    ''' </summary>
    Private Property AssociateProductsView_RWLProductTypeValue(ByVal rowIndex As Integer) As String
        Get
            Dim value As Object = AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_RWLProductType").Value
            If value IsNot DBNull.Value Then
                Return CStr(value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As String)
            AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_RWLProductType").Value = value
        End Set
    End Property

    ''' <summary>
    ''' The tick value is converted with CBool, so an unset cell reads as False.
    ''' </summary>
    Private Property AssociateProductsView_SelectValue(ByVal rowIndex As Integer) As Boolean
        Get
            Return CBool(AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_Select").Value)
        End Get
        Set(ByVal value As Boolean)
            AssociateProductsView.Rows(rowIndex).Cells("AssociateProductsView_Select").Value = value
        End Set
    End Property
#End Region

#Region "Attach events"
    Private Sub AssociateProductsView_RWLProductTypeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AssociateProductsView_RWLProductTypeList.SelectedIndexChanged
        'when user selects an RWLproduct from the list, the grid value is updated accordingly
        If AssociateProductsView_RWLProductTypeList.Visible AndAlso Not _keyPressedOnRWLProductType Then
            ' Copies the chosen paragraph set into the current row only while the list is shown
            ' and the change did not come from the keyboard.
            AssociateProductsView_RWLProductTypeValue(AssociateProductsView.CurrentRow.Index) = AssociateProductsView_RWLProductTypeListText
        End If

        _keyPressedOnRWLProductType = False 'reset so that mouse could be used again to select items
    End Sub

    ''' <summary>
    ''' The flag is cleared again by the next SelectedIndexChanged.
    ''' </summary>
    Private Sub AssociateProductsView_RWLProductTypeList_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles AssociateProductsView_RWLProductTypeList.KeyPress
        'user is using keyboard - we don't need to update the grid with what is selected from the list
        _keyPressedOnRWLProductType = True
    End Sub

    ''' <summary>
    ''' Keeps the tick and the paragraph set consistent in both directions, then recomputes whether
    ''' Ok can be pressed.
    ''' </summary>
    Private Sub AssociateProductsView_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles AssociateProductsView.CellValueChanged
        If e.RowIndex > -1 Then
            Select Case e.ColumnIndex
                Case 1
                    'add default value to the grid if nothing yet entered
                    If AssociateProductsView_SelectValue(e.RowIndex) AndAlso AssociateProductsView_RWLProductTypeValue(e.RowIndex) Is Nothing Then 'default value
                        ' Ticking a row with no set gives it the first list item; unticking clears
                        ' the set, so ticking it again starts from that first item.
                        AssociateProductsView_RWLProductTypeValue(e.RowIndex) = AssociateProductsView_RWLProductTypeListText(0)
                    ElseIf Not AssociateProductsView_SelectValue(e.RowIndex) Then
                        AssociateProductsView_RWLProductTypeValue(e.RowIndex) = Nothing
                    End If
                ' Clearing the paragraph set unticks the row, and giving it a value ticks it.
                Case 9
                    ' handle situation when the cell value is deleted manually (verifies checkbox)
                    AssociateProductsView_SelectValue(e.RowIndex) = Not AssociateProductsView_RWLProductTypeValue(e.RowIndex) Is Nothing
            End Select

            Call EnableOk()
        End If

    End Sub

    ''' <summary>
    ''' Rows whose set is still a list item are ticked directly. Other rows get the first item, and
    ''' they are ticked only through the type column's CellValueChanged case. If the list is empty,
    ''' those rows get Nothing and stay unticked.
    ''' </summary>
    Private Sub SelectAllAssociateProductsViewRows()
        AssociateProductsView_RWLProductTypeListVisible = False

        'select all
        Dim i As Integer
        For i = 0 To AssociateProductsView.Rows.Count - 1
            If Not AssociateProductsView_RWLProductTypeValue(i) Is Nothing AndAlso AssociateProductsView_RWLProductTypeList.Items.Contains(AssociateProductsView_RWLProductTypeValue(i)) Then
                AssociateProductsView_SelectValue(i) = True
            Else
                AssociateProductsView_RWLProductTypeValue(i) = AssociateProductsView_RWLProductTypeListText(0)
            End If
        Next

    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        Call SelectAllAssociateProductsViewRows()
    End Sub

    ''' <summary>
    ''' Each untick runs CellValueChanged, which also clears that row's paragraph set.
    ''' </summary>
    Private Sub DeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAll.Click
        AssociateProductsView_RWLProductTypeListVisible = False 'hide the list

        Dim i As Integer
        For i = 0 To AssociateProductsView.Rows.Count - 1
            AssociateProductsView_SelectValue(i) = False
        Next
    End Sub

    ''' <summary>
    ''' The list is positioned once when shown, so any scroll, selection change or resize would
    ''' leave it over the wrong cell; hiding it avoids that.
    ''' </summary>
    Private Sub AssociateProductsView_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles AssociateProductsView.Scroll
        AssociateProductsView_RWLProductTypeListVisible = False
    End Sub

    Private Sub AssociateProductsView_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AssociateProductsView.SelectionChanged
        AssociateProductsView_RWLProductTypeListVisible = False
    End Sub

    Private Sub AssociateProductsView_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles AssociateProductsView.Resize
        AssociateProductsView_RWLProductTypeListVisible = False
    End Sub

    ''' <summary>
    ''' Handling the event stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub AssociateProductsView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles AssociateProductsView.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs after construction and binding, so every product starts ticked with a paragraph set.
    ''' </summary>
    Private Sub AssociateProductsWithRWL_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Call SelectAllAssociateProductsViewRows() 'select all products by default
    End Sub
#End Region

    ''' <summary>
    ''' Ok is enabled only if at least one row is ticked and every ticked row has a paragraph set.
    ''' For example, row A ticked with a set and row B ticked without one gives False, and unticked
    ''' rows are ignored.
    ''' </summary>
    Private Sub EnableOk()
        Dim enable As Boolean = False
        Dim i As Integer
        For i = 0 To AssociateProductsView.Rows.Count - 1
            If AssociateProductsView_SelectValue(i) Then
                If AssociateProductsView_RWLProductTypeValue(i) IsNot Nothing Then
                    enable = True
                Else
                    enable = False
                    Exit For
                End If
            End If
        Next
        Ok.Enabled = enable
    End Sub

    'calling gets products to print and their paragraph sets
    Public Function GetAssociatedProducts() As List(Of RWLproductData)
        ' Each ticked row yields its product ID and paragraph set in grid order; with nothing
        ' ticked the list is empty.
        Dim list As New List(Of RWLproductData)
        Dim data As RWLproductData


        Dim i As Integer
        For i = 0 To AssociateProductsView.Rows.Count - 1
            If AssociateProductsView_SelectValue(i) Then

                data = New RWLproductData
                data.ProductID = AssociateProductsView_IDValue(i)
                data.PararaphSet = AssociateProductsView_RWLProductTypeValue(i)
                list.Add(data)
            End If
        Next
        Return list
    End Function

    ''' <summary>
    ''' The title is set on Load, using the description passed to the constructor.
    ''' </summary>
    Private Sub AssociateProductsWithRWL_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'format title
        Me.Text = "Select Product(s) For Reason Why Letter: " & _saleDescriptionToAssociate
    End Sub
End Class
End Namespace
