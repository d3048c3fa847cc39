''' <summary>
''' The new business a contact (an introducer) has brought in that is still in progress; a case
''' opened here loads its client and shows the product.
''' </summary>
Public Class ContactsWork

    Private m_ContactRef As String

    Public Sub New(ByVal ContactRef As String)
        InitializeComponent()
        m_ContactRef = ContactRef
    End Sub

    Private Sub ContactsWork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The contact's products are loaded into the shared ContactDataSet first. If that fails,
        ' the error is logged and the grid is left unbound.
        If Not GlobalApp.Contacts.LoadContactsProducts(m_ContactRef) Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            Exit Sub
        End If
        ' Only cases brought in by this contact are shown, with the newest application first.
        Dim view As New DataView(GlobalApp.Contacts.ContactDataSet.Tables("ContactsProducts"), _
                                 "Introducer = " & crmDBA.DataAccess.dbS(m_ContactRef), "Application_Date DESC", DataViewRowState.CurrentRows)
        WorkGrid.DataSource = view
        btnOpen.Enabled = view.Count > 0
    End Sub

    Private Sub OpenCase()
        If WorkGrid.CurrentRow Is Nothing Then Exit Sub
        Dim drv As DataRowView = TryCast(WorkGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        ' ProductDetail is given only the product ID, so the case's client is loaded first. If
        ' loading fails, LastError is shown and no dialog opens.
        If Not GlobalApp.LoadClient(crmDBA.DataAccess.dbnonull(drv("ClientRef"))) Then
            GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Using frm As New ProductDetail(crmDBA.DataAccess.dbnonull(drv("ID")))
            frm.ShowDialog(Me)
        End Using
        ' Once the dialog closes, the loaded client is saved, whatever happened in it.
        GlobalApp.SaveClient(False)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenCase()
    End Sub

    Private Sub WorkGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles WorkGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenCase()
    End Sub

End Class
