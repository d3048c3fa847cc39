' Shows CorporateProvider rows through a DataView and BindingSource. Data swaps the view's table
' but keeps its filter. SelectedRow reads or moves the current position by Code, and every
' current-item change raises OnRowSelected.
Imports System.ComponentModel
Public Class ViewCorporateProviderDetailList
    Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow)

    Public Event OnRowSelected() Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).OnRowSelected

    Public Property Data() As crmDBA.dsCorporate.CorporateProviderDataTable Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).Data
        Get
            Return CType(Me.dv.Table, crmDBA.dsCorporate.CorporateProviderDataTable)
        End Get
        Set(ByVal value As crmDBA.dsCorporate.CorporateProviderDataTable)

            ' Resets to the component's own table first, so at design time, or when given Nothing,
            ' the view holds that table.
            Me.dv.Table = Me.ds.CorporateProvider

            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                If Not value Is Nothing Then
                    ' Saved and reapplied so a filter set before loading survives the table swap.
                    Dim rowFilter As String = Me.dv.RowFilter
                    Me.dv.Table = value
                    Me.dv.RowFilter = rowFilter
                End If
            End If
        End Set
    End Property

    <Browsable(False)> _
    Public Property Filter() As String
        Get
            Return Me.dv.RowFilter
        End Get
        Set(ByVal value As String)
            Me.dv.RowFilter = value
        End Set
    End Property

    Public Property SelectedRow() As crmDBA.dsCorporate.CorporateProviderRow Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).SelectedRow
        Get
            On Error Resume Next
            ' With no current item the cast fails, the error is skipped and Nothing is returned.
            Return CType(CType(Me.bs.Current, DataRowView).Row, crmDBA.dsCorporate.CorporateProviderRow)

        End Get
        Set(ByVal value As crmDBA.dsCorporate.CorporateProviderRow)
            If Not value Is Nothing Then
                ' Moves to the row with a matching Code; Nothing leaves the position unchanged.
                Me.bs.Position = Me.bs.Find("Code", value.Code)
            End If
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' Handlers read SelectedRow to learn the new current row.
        RaiseEvent OnRowSelected()
    End Sub
End Class
