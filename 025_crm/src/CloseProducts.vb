''' <summary>
''' A dialog that lists a client's products from the supplied DataSet in a grid, lets the user tick
''' rows and give each one a closing status, and then writes that status, the reason text and the
''' current time into the matching client product rows. A status can be set for all ticked rows
''' through the Status combo, or per row through a second combo that floats over the current row's
''' Status cell. Ticks, row statuses and the OK button are kept consistent through the grid's cell
''' events. Two flags stop these handlers from feeding back into each other during bulk or keyboard
''' updates.
''' </summary>
Public Class CloseProducts
    Private _ds As DataSet
    Private _productType As String

    Public Sub New(ByVal products As DataSet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The product type is read from the first row only, so all rows are assumed to share one
        ' type. With no table or no rows, the type falls back to "Mortgage", which keeps the
        ' initial rate column visible.
        If (Not (products Is Nothing)) AndAlso (products.Tables.Count > 0) AndAlso (products.Tables(0).Rows.Count > 0) Then
            _productType = DirectCast(products.Tables(0).Rows(0).Item("Type"), String)
            If (String.Compare(_productType, "Mortgage", True) <> 0) Then
                Me.ProductsView_InitialRateVisible = False
            End If
        Else
            _productType = "Mortgage"
        End If

        ' Add any initialization after the InitializeComponent() call.
        _ds = products

        ' Binding and the status lists need _ds and _productType, so they must run after both are
        ' set above.
        GridStyles.SetGridStyle(Me.ProductsView, False, True)
        DataBindProductsView()
        DataBindStatus()
        ' The default status is only applied to rows in the Shown handler, after every row has
        ' been ticked.
        Status.Text = "Not Proceeded With"

    End Sub

    Private Sub DataBindProductsView()
        If (Not (_ds Is Nothing)) AndAlso (_ds.Tables.Count > 0) Then
            ProductsView.DataSource = New BindingSource(_ds, _ds.Tables(0).TableName)
        End If
    End Sub

    ''' <summary>
    ''' Both combos get the same items: the "NPWStatus" list entries that also appear in the status
    ''' names of this product type. They are compared without case and kept in the list's order.
    ''' </summary>
    Private Sub DataBindStatus()
        Dim lrwList As crmDBA.UserData.ListsRow() = GlobalApp.User.GetListRowsByGroupName("NPWStatus")
        Dim i As Integer

        ProductsView_StatusList.Items.Clear()
        Status.Items.Clear()

        ProductsView_StatusList.BeginUpdate()
        Status.BeginUpdate()

        ' The index returned for _productType is used directly into Products without a range
        ' check.
        i = GlobalApp.GlobalVars.FindProductName(_productType)

        For Each lrw As crmDBA.UserData.ListsRow In lrwList
            For Each str As String In GlobalApp.GlobalVars.Products(i).Status
                If String.Compare(lrw.ItemValue, str, True) = 0 Then
                    ProductsView_StatusList.Items.Add(lrw.ItemValue)
                    Status.Items.Add(lrw.ItemValue)
                    ' Leaving the inner loop stops one list entry from being added twice when the
                    ' product's status names repeat it.
                    Exit For
                End If
            Next
        Next
        ProductsView_StatusList.EndUpdate()
        Status.EndUpdate()

    End Sub

    Private Property ProductsView_StatusListVisible() As Boolean
        Get
            Return (ProductsView_StatusList.Visible)
        End Get
        Set(ByVal value As Boolean)

            ' The floating combo is placed over the current row's Status cell. The cell rectangle
            ' is relative to the grid, so the grid's Left and Top are added to get the position in
            ' the grid's parent. A current row must exist when this is set to True.
            If (value = True) Then

                Dim iColumnIndex As Integer
                Dim iRowIndex As Integer

                iRowIndex = ProductsView.CurrentRow.Index
                iColumnIndex = ProductsView.CurrentRow.Cells(ProductsView_Status.Name).ColumnIndex

                ProductsView_StatusList.Left = ProductsView.Left + ProductsView.GetCellDisplayRectangle(iColumnIndex, iRowIndex, True).X
                ProductsView_StatusList.Top = ProductsView.Top + ProductsView.GetCellDisplayRectangle(iColumnIndex, iRowIndex, True).Y
                ProductsView_StatusList.Height = ProductsView.GetCellDisplayRectangle(iColumnIndex, iRowIndex, True).Height
                ProductsView_StatusList.Width = ProductsView.GetCellDisplayRectangle(iColumnIndex, iRowIndex, True).Width

                ProductsView_StatusList.Visible = True

            Else

                ProductsView_StatusList.Visible = False

            End If

        End Set
    End Property

    Private Sub ProductsView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ProductsView.CellClick

        If e.RowIndex > -1 Then

            Select Case e.ColumnIndex
                Case ProductsView_Select.Index
                    ' Clicking the Select column toggles the tick. A newly ticked row takes the
                    ' bulk status only when one is chosen in the Status combo.
                    Me.ProductsView_SelectValue(e.RowIndex) = Not Me.ProductsView_SelectValue(e.RowIndex)
                    If (Me.ProductsView_SelectValue(e.RowIndex) = True) AndAlso (Me.Status.SelectedIndex > -1) Then
                        Me.ProductsView_StatusValue(e.RowIndex) = Me.Status.Text
                    End If
            End Select

            ' On any data-row click, the floating combo shows that row's status and opens over its
            ' Status cell.
            Me.ProductsView_StatusListText = Me.ProductsView_StatusValue(e.RowIndex)
            Me.ProductsView_StatusListVisible = True
        End If

    End Sub

    Private Property ProductsView_InitialRateVisible() As Boolean
        Get
            Return (Me.ProductsView_InitialRate.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.ProductsView_InitialRate.Visible = Value
        End Set
    End Property

    Private Property ProductsView_StatusListText() As String
        Get
            If Me.ProductsView_StatusList.SelectedIndex > -1 Then
                Return (Me.ProductsView_StatusList.Text)
            Else
                Return (Nothing)
            End If
        End Get
        Set(ByVal Value As String)
            ' A null or empty value clears the combo's selection instead of setting empty text, so
            ' the getter then returns Nothing.
            If (Not (Value Is Nothing)) AndAlso (Value.Length() > 0) Then
                Me.ProductsView_StatusList.Text = Value
            Else
                Me.ProductsView_StatusList.SelectedIndex = -1
            End If
        End Set
    End Property

    Private Property ProductsView_IDValue(ByVal rowIndex As Integer) As String
        Get
            Dim o As Object = ProductsView.Rows(rowIndex).Cells(ProductsView_ID.Name).Value
            ' DBNull is turned into Nothing, so callers only need to test for Nothing when a row
            ' has no ID or status.
            If Not o Is DBNull.Value Then
                Return (CType(o, String))
            End If
            Return (Nothing)
        End Get
        Set(ByVal Value As String)
            Me.ProductsView.Rows(rowIndex).Cells(Me.ProductsView_ID.Name).Value = Value
        End Set
    End Property

    Private Property ProductsView_StatusValue(ByVal rowIndex As Integer) As String
        Get
            Dim o As Object = ProductsView.Rows(rowIndex).Cells(ProductsView_Status.Name).Value
            If Not o Is DBNull.Value Then
                Return (CType(o, String))
            End If
            Return (Nothing)
        End Get
        Set(ByVal Value As String)
            Me.ProductsView.Rows(rowIndex).Cells(Me.ProductsView_Status.Name).Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by a key press on the floating combo so that the next selection change it causes is not
    ''' written back to the grid row. It is cleared after each selection change.
    ''' </summary>
    Private _keyPressedOnStatus As Boolean

    Private Sub ProductsView_StatusList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductsView_StatusList.SelectedIndexChanged
        If Me.ProductsView_StatusList.Visible = True AndAlso Not _keyPressedOnStatus Then
            Me.ProductsView_StatusValue(Me.ProductsView.CurrentRow.Index) = Me.ProductsView_StatusListText
        End If

        _keyPressedOnStatus = False
    End Sub

    Private Sub ProductsView_StatusList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ProductsView_StatusList.KeyPress
        _keyPressedOnStatus = True
    End Sub

    ''' <summary>
    ''' The cell value is converted to Boolean with CType, so the Select cell must hold a value that
    ''' converts.
    ''' </summary>
    Private Property ProductsView_SelectValue(ByVal rowIndex As Integer) As Boolean
        Get
            Return (CType(ProductsView.Rows(rowIndex).Cells(ProductsView_Select.Name).Value(), Boolean))
        End Get
        Set(ByVal Value As Boolean)
            Me.ProductsView.Rows(rowIndex).Cells(Me.ProductsView_Select.Name).Value = Value
        End Set
    End Property

    Private _updatingProductsView_Status As Boolean
    Private Sub ProductsView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ProductsView.CellValueChanged

        If e.RowIndex > -1 Then
            Select Case e.ColumnIndex
                Case ProductsView_Status.Index
                    ' Outside bulk updates, editing a row's status ticks the row when it has a
                    ' status and unticks it when the status is cleared.
                    If Not _updatingProductsView_Status Then
                        Me.ProductsView_SelectValue(e.RowIndex) = Not (Me.ProductsView_StatusValue(e.RowIndex) Is Nothing)
                    End If
            End Select

            ' This runs for changes to any column, including the Select ticks written by the
            ' methods above, so the OK state follows every change.
            EnableOk()
        End If


    End Sub

    Private Sub SelectAllProductsViewRows()

        Dim i As Integer
        For i = 0 To (ProductsView.Rows.Count - 1)
            Me.ProductsView_SelectValue(i) = True
        Next

        ' Every row is ticked first, so a chosen bulk status then reaches all rows.
        If (Status.SelectedIndex > -1) Then
            UpdateProductsView_Status()
        End If

    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        Me.SelectAllProductsViewRows()
    End Sub

    Private Sub DeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAll.Click
        Dim i As Integer
        For i = 0 To (ProductsView.Rows.Count - 1)
            Me.ProductsView_SelectValue(i) = False
        Next
    End Sub

    Private Sub ProductsView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ProductsView.Scroll
        ' The floating combo is hidden whenever the grid scrolls, changes selection or resizes,
        ' because its saved position would no longer match the cell.
        Me.ProductsView_StatusListVisible = False
    End Sub

    Private Sub ProductsView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductsView.SelectionChanged
        Me.ProductsView_StatusListVisible = False
    End Sub

    Private Sub ProductsView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductsView.Resize
        Me.ProductsView_StatusListVisible = False
    End Sub

    Private Sub Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.SelectedIndexChanged
        UpdateProductsView_Status()
    End Sub

    Private Sub UpdateProductsView_Status()

        Dim i As Integer
        ' While this flag is set, the status writes below do not change any row's tick in
        ' CellValueChanged.
        _updatingProductsView_Status = True
        For i = 0 To (Me.ProductsView.Rows.Count - 1)
            If (Me.ProductsView_SelectValue(i) = True) Then
                Me.ProductsView_StatusValue(i) = Status.Text
            End If
        Next
        If (Not (ProductsView.CurrentRow Is Nothing)) Then
            ' Keeps the floating combo in step with the current row's newly written status.
            Me.ProductsView_StatusListText = Me.ProductsView_StatusValue(ProductsView.CurrentRow.Index)
        End If
        _updatingProductsView_Status = False

    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click

        If GlobalFunctions.MsgBox("Are you sure you wish to close the selected product(s)?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then

            Dim i As Integer
            Dim dbRow As crmDBA.ClientDataSet.ClientProductsRow

            For i = 0 To (Me.ProductsView.Rows.Count - 1)
                ' Rows whose product ID finds no client product row are skipped without notice.
                ' NewBusinessComplete and NotTakenUpDate both receive the same current time.
                If (Me.ProductsView_SelectValue(i) = True) Then
                    ' Now, as the user has said yes, get the db row for this product
                    dbRow = GlobalApp.ClientData.GetProductByProductId(Me.ProductsView_IDValue(i))
                    If (Not (dbRow Is Nothing)) Then
                        ' Ok update the db record
                        dbRow.Status = Me.ProductsView_StatusValue(i)
                        dbRow.ReasonForClosing = Me.Reason.Text
                        dbRow.NewBusinessComplete = Now()
                        dbRow.NotTakenUpDate = Now()
                    End If
                End If
            Next


            ' Setting DialogResult closes the form when it was shown modally. Answering No leaves
            ' the form open and unchanged.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub CloseProducts_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SelectAllProductsViewRows()
    End Sub

    Private Sub EnableOk()
        Dim i As Integer
        ' The flag starts False, so OK stays disabled when no row is ticked. For example, with row
        ' A ticked and given a status and row B ticked with none, the flag is True after A, then
        ' set False at B, and the loop stops.
        Dim allSelectedOnesExist As Boolean = False

        For i = 0 To (ProductsView.Rows.Count - 1)
            If (ProductsView_SelectValue(i) = True) Then
                ' Now, if any of the selected items are missing a status, then disable the OK button
                If (Not (Me.ProductsView_StatusValue(i) Is Nothing)) Then
                    allSelectedOnesExist = True
                Else
                    allSelectedOnesExist = False
                    Exit For
                End If
            End If
        Next

        Ok.Enabled = allSelectedOnesExist

    End Sub

End Class
