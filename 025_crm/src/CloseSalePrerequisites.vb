' A dialog that lists the current sale's client products still flagged as new business with no
' completion set. Load titles the window and binds the grid. Clicking a row's Edit cell opens that
' product and then rebinds. Once no matching product remains, the dialog closes with OK, while
' Cancel closes it with Cancel.
Imports System.Data
Imports System.Windows.Forms
Imports crmDBA
Imports GalnoRix.Intergration
Imports crm.SInterfaces

Public Class CloseSalePrerequisites
    Implements IDetailInterface(Of String)

    ''' <summary>
    ''' Kept from the constructor and used only in the window title.
    ''' </summary>
    Private _SaleDescriptionToClose As String

    Public Sub New(ByVal SaleDescriptionToClose As String)

        _SaleDescriptionToClose = SaleDescriptionToClose

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of String).isDirty
        Get

        End Get
    End Property

    Public Sub LoadData(ByVal Data As String) Implements IDetailInterface(Of String).LoadData

    End Sub

    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of String).ReadOnly
        Get

        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Sub SaveData(ByVal Data As String) Implements IDetailInterface(Of String).SaveData

    End Sub

    Private Sub CloseSale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Close sale : " & Me._SaleDescriptionToClose
        ' The Boolean result is ignored here, so the dialog stays open even if it starts with
        ' nothing to list.
        SetDataGridSource()

    End Sub

    Private Sub ProductGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ProductGrid.CellClick

        ' Header clicks report row -1, which has no cells to read.
        If e.RowIndex = -1 Then Return

        If e.ColumnIndex = DirectCast(sender, DataGridView).Rows(e.RowIndex).Cells("Edit").ColumnIndex Then

            'Open product form
            GlobalApp.OpenProductWindow(DirectCast(sender, DataGridView).Rows(e.RowIndex).Cells("ID").Value.ToString())

            ' After the product window returns, the list is requeried and a False result means no
            ' prerequisite is left.
            If SetDataGridSource() = False Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub


    Private Sub ProductGrid_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ProductGrid.DataError

    End Sub

    Private Function SetDataGridSource() As Boolean
        ' Matches rows of the current sale whose newbusiness is nonzero and whose
        ' NewBusinessComplete is null.
        Dim where As String = String.Format("SalesInfoUID={0} and ", crmDBA.DataAccess.dbS(GlobalApp.ClientData.CurrentSalesInfoUID)) & "newbusiness <> 0 and NewBusinessComplete is null"

        ' The same filter is run as a Select only so its row count can decide the return value.
        Dim dr As DataRow() = GlobalApp.ClientData.DB.ClientProducts.Select(where)

        Me.ProductGrid.AutoGenerateColumns = False

        If Not (Me.ProductGrid.DataSource Is Nothing) Then
            Me.ProductGrid.DataSource = Nothing
        End If

        ' The grid shows the same products through a view: a typed row's empty date cannot be read
        ' as a property (Mono's grid lets that error out rather than raising DataError).
        Me.ProductGrid.DataSource = New DataView(GlobalApp.ClientData.DB.ClientProducts, where, "", DataViewRowState.CurrentRows)

        ' True while at least one product is still outstanding.
        Return dr.Length > 0

    End Function

    Private Sub ProductGrid_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles ProductGrid.RowsAdded

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Cancel lets the caller tell this apart from the OK result set when the list empties.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
