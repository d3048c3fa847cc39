' Presents a ListsDataTable through bs and reports every change of its current row by raising
' OnRowSelected. Data decides what bs is bound to, while SelectedRow reads the current row from bs
' and moves bs to a row with a matching UID. Moving bs this way also raises OnRowSelected.
Imports System.ComponentModel

Public Class ViewConfigurableList
    Implements IViewList(Of crmDBA.UserData.ListsDataTable, crmDBA.UserData.ListsRow)

    Private m_tb As crmDBA.UserData.ListsDataTable = Nothing
    Public Event OnRowSelected() Implements IViewList(Of crmDBA.UserData.ListsDataTable, crmDBA.UserData.ListsRow).OnRowSelected

    <Browsable(False)> _
    Public Property Data() As crmDBA.UserData.ListsDataTable Implements IViewList(Of crmDBA.UserData.ListsDataTable, crmDBA.UserData.ListsRow).Data
        Get
            Return Me.m_tb
        End Get
        Set(ByVal value As crmDBA.UserData.ListsDataTable)
            ' bs is first pointed back at ds on every assignment. So a null value, or any
            ' assignment at design time, leaves bs on ds while m_tb keeps whatever table it held
            ' before.
            Me.bs.DataSource = Me.ds
            ' The table is bound only when the control is running, not while it is hosted in a
            ' designer.
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                If Not value Is Nothing Then
                    Me.m_tb = value
                    Me.bs.DataSource = Me.m_tb
                End If
            End If
        End Set
    End Property

    <Browsable(False)> _
    Public Property SelectedRow() As crmDBA.UserData.ListsRow Implements IViewList(Of crmDBA.UserData.ListsDataTable, crmDBA.UserData.ListsRow).SelectedRow
        Get
            ' If Current is Nothing or is not a DataRowView, the error is swallowed and the getter
            ' returns Nothing.
            On Error Resume Next
            Return CType(Me.bs.Current, DataRowView).Row
        End Get
        Set(ByVal value As crmDBA.UserData.ListsRow)
            If Not value Is Nothing Then
                ' The row is matched by its UID column value, so a row object from another copy of
                ' the table still selects the matching row here.
                Me.bs.Position = Me.bs.Find("UID", value.UID)

            End If
        End Set
    End Property


    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' Fires for any change of the current item, including changes made through SelectedRow and
        ' rebinding in Data.
        RaiseEvent OnRowSelected()
    End Sub


    Private Sub cbo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbo.KeyDown
        ' Forwards keys pressed in cbo to this control's own KeyDown event.
        MyBase.OnKeyDown(e)
    End Sub
End Class
