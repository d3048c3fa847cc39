''' <summary>
''' Lists the documents returned for a product and task, lets the user pick one or tick
''' AllDocuments, and enables Button1 once either choice is made. Each constructor runs
''' InitializeComponent and then LoadItems, so ProductID and TaskID are set before loading; the
''' parameterless one loads with both left as Nothing. The Load handler then enables AllDocuments
''' only if the list received items.
''' </summary>
Public Class DocumentSelector
    Private m_ProductID As String
    Private m_TaskID As String

    Public Property ProductID() As String
        Get
            Return m_ProductID
        End Get
        Set(ByVal value As String)
            m_ProductID = value
        End Set
    End Property

    Public Property TaskID() As String
        Get
            Return m_TaskID
        End Get
        Set(ByVal value As String)
            m_TaskID = value
        End Set
    End Property


    Private Sub DocumentSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AllDocuments.Enabled = Documents.Items.Count > 0
    End Sub

    Private Sub LoadItems()
        Dim ds As DataSet = GlobalApp.ClientData.GetDocsByProduct(ProductID, TaskID, True, True)

        ' With no table returned, the list stays empty, which later leaves AllDocuments disabled.
        If ds.Tables.Count = 0 Then
            Return
        End If

        ds.Tables(0).DefaultView.Sort = "Created_Date DESC"
        ds.Tables(0).DefaultView.RowFilter = "Ext <> 'FFS'"
        ' Binding the table goes through its DefaultView, so the newest-first sort and the Ext
        ' filter above decide which rows appear and in what order.
        Documents.DataSource = ds.Tables(0)
        Documents.DisplayMember = "Description"
    End Sub

    Public Sub SelectDocumentByDocRef(ByVal docRef As String)
        If docRef Is Nothing Then
            Return
        End If

        If docRef.Length = 0 Then
            Return
        End If


        ' Clearing first means an unmatched reference leaves nothing selected; the loop stops at
        ' the first case-insensitive match.
        Documents.SelectedIndex = -1

        For i As Integer = 0 To Documents.Items.Count - 1
            If String.Compare(CStr(CType(Documents.Items.Item(i), DataRowView).Item("DocRef")), docRef, True) = 0 Then
                Documents.SelectedIndex = i
                Return
            End If
        Next
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadItems()
    End Sub

    Public Sub New(ByVal productId As String, ByVal taskId As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ProductID = productId
        Me.TaskID = taskId
        ' Add any initialization after the InitializeComponent() call.
        LoadItems()
    End Sub

    Private Sub Documents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Documents.SelectedIndexChanged
        ' Button1 is enabled when a document is selected or AllDocuments is checked; the same rule
        ' runs on both events.
        Button1.Enabled = Not (Documents.SelectedIndex = -1 AndAlso AllDocuments.Checked = False)
    End Sub

    Private Sub AllDocuments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllDocuments.CheckedChanged
        Button1.Enabled = Not (Documents.SelectedIndex = -1 AndAlso AllDocuments.Checked = False)
    End Sub


End Class
