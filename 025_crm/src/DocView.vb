Imports crmDBA

''' <summary>
''' Lists the current client's documents for a product, a task or the whole client, and opens,
''' adds (also by dropping files on it) and deletes them. The rows live in ClientData and are
''' stored when the client is saved.
''' </summary>
Partial Public Class DocView

    Private m_ProductID As String = ""
    Private m_TaskID As String = ""
    Private m_AdvisorRef As String = ""
    Private m_CurrentSaleOnly As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property GridTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The advisor told of a document added with "Notify Advisor" ticked.
    ''' </summary>
    Public Property AdvisorRef() As String
        Get
            Return m_AdvisorRef
        End Get
        Set(ByVal Value As String)
            m_AdvisorRef = Value
        End Set
    End Property

    ''' <summary>
    ''' With a task the list shows that task's documents, and added files are filed under it.
    ''' </summary>
    Public Property TaskID() As String
        Get
            Return m_TaskID
        End Get
        Set(ByVal Value As String)
            m_TaskID = Value
        End Set
    End Property

    ''' <summary>
    ''' False lists the documents of every sale of the client, not only the current one.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property CurrentSaleOnly() As Boolean
        Get
            Return m_CurrentSaleOnly
        End Get
        Set(ByVal Value As Boolean)
            m_CurrentSaleOnly = Value
            If GlobalApp.ClientData IsNot Nothing Then RefreshDocs()
        End Set
    End Property

    ''' <summary>
    ''' Shows the documents of this product; an empty ID shows the client's documents.
    ''' </summary>
    Public Sub productID(ByVal ID As String)
        m_ProductID = IIf(ID Is Nothing, "", ID)
        RefreshDocs()
    End Sub

    Public Sub RefreshDocs()
        If GlobalApp.ClientData Is Nothing OrElse GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then Return
        Dim ds As DataSet = GlobalApp.ClientData.GetDocsByProduct(m_ProductID, IIf(m_TaskID Is Nothing, "", m_TaskID), True, m_CurrentSaleOnly)
        DocGrid.DataSource = ds.Tables(0)
        EnableButtons()
    End Sub

    Private Sub EnableButtons()
        btnOpen.Enabled = SelectedDocRef() <> ""
        btnDelete.Enabled = btnOpen.Enabled AndAlso btnAdd.Enabled AndAlso GlobalApp.CurrentUser.Delete_Data
    End Sub

    Private Function SelectedDocRef() As String
        If DocGrid.CurrentRow Is Nothing Then Return ""
        Dim drv As DataRowView = TryCast(DocGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return ""
        Return DataAccess.dbnonull(drv("DocRef"))
    End Function

    ''' <summary>
    ''' The grid shows a copy, so the client's own row is looked up by its DocRef.
    ''' </summary>
    Private Function SelectedDocument() As ClientDataSet.DocumentsRow
        Dim docRef As String = SelectedDocRef()
        If docRef = "" Then Return Nothing
        Dim rows() As DataRow = GlobalApp.ClientData.DB.Documents.Select("DocRef = " & DataAccess.dbS(docRef))
        If rows.Length = 0 Then Return Nothing
        Return CType(rows(0), ClientDataSet.DocumentsRow)
    End Function

    Private Sub OpenSelected()
        Dim row As ClientDataSet.DocumentsRow = SelectedDocument()
        If row Is Nothing Then Return
        Cursor.Current = Cursors.WaitCursor
        If Not GlobalApp.ClientData.LoadDoc(row) Then
            GlobalFunctions.MsgBox("Unable to open document " & row.Description, MsgBoxStyle.Information, "The Key", False)
        End If
        Cursor.Current = Cursors.Default
        RefreshDocs()
    End Sub

    ''' <summary>
    ''' Files the document under this view's product and task, asking for its description; a
    ''' ticked "Notify Advisor" gives the advisor a task about it.
    ''' </summary>
    Private Sub AddFile(ByVal FileName As String)
        Using frm As New AddDocument
            frm.Description.Text = System.IO.Path.GetFileNameWithoutExtension(FileName)
            frm.Notify.Visible = m_AdvisorRef <> ""
            If frm.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
            If GlobalApp.ClientData.ImportDoc(FileName, frm.Description.Text, m_ProductID, IIf(m_TaskID Is Nothing, "", m_TaskID)) Then
                If frm.Notify.Checked AndAlso m_AdvisorRef <> "" Then
                    GlobalApp.ClientData.CreateTask(m_ProductID, "", "Document added: " & frm.Description.Text, "", 0, "", m_AdvisorRef)
                End If
            End If
        End Using
        RefreshDocs()
    End Sub

    Private Sub DocGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocGrid.SelectionChanged
        EnableButtons()
    End Sub

    Private Sub DocGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DocGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenSelected()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenSelected()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If OpenFileDialog1.ShowDialog(Me.FindForm) = DialogResult.OK Then AddFile(OpenFileDialog1.FileName)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim row As ClientDataSet.DocumentsRow = SelectedDocument()
        If row Is Nothing Then Return
        If GlobalFunctions.MsgBox("Delete the document " & row.Description & "?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            row.Delete()
            RefreshDocs()
        End If
    End Sub

    Private Sub DocView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        If btnAdd.Enabled AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub DocView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If files Is Nothing Then Return
        For Each FileName As String In files
            If System.IO.File.Exists(FileName) Then AddFile(FileName)
        Next
    End Sub

End Class
