' Shows logged errors in a tree whose single "Errors" root holds one node per error, labelled with
' its logged date, and clicking a node shows its message in the text box. SetErrorData stores the
' error source and rebuilds the tree. After that, each NewError event from the source rebuilds the
' tree again through Invoke on the tree's thread. Closing the form releases the source, and the
' clear button truncates the error file of the shared ErrorFileData instance.
Imports System.IO

Namespace ErrorFileObserver
Public Class Viewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept as a field so Invoke can be given a delegate; the constructor points it at _RefreshData
    ''' before any data can arrive.
    ''' </summary>
    Private Delegate Sub RefreshDataHandler()

    Private RefreshData As RefreshDataHandler

    ''' <summary>
    ''' WithEvents ties Data_NewError to whichever object is assigned here; assigning Nothing
    ''' detaches it.
    ''' </summary>
    Private WithEvents Data As ErrorFileData

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ButtonClearFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearFile.Click
        ButtonClearFile.Enabled = False
        ' The check stops a missing file from being created; writing an empty string with append
        ' False cuts the file to zero length.
        If (File.Exists(ErrorFileData.GetInstance.ErrorFile)) Then
            My.Computer.FileSystem.WriteAllText(ErrorFileData.GetInstance.ErrorFile, "", False)
        End If
        ButtonClearFile.Enabled = True
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim node As ErrorTreeNode
        ' The root is a plain TreeNode, so TryCast gives Nothing and clicking it leaves the text
        ' box unchanged.
        node = TryCast(e.Node, ErrorTreeNode)
        If (Not node Is Nothing) Then
            TextBox1.Text = node.Message
        End If
    End Sub

    Public Sub SetErrorData(ByVal errorData As ErrorFileData)
        Data = errorData
        RefreshData()
    End Sub

    Private Sub _RefreshData()

        Try
            Me.TreeView1.Nodes.Clear()
            Me.TextBox1.Clear()
            Dim root As New System.Windows.Forms.TreeNode("Errors")

            For Each err As ErrorItem In Data.Errors
                Dim node As New ErrorTreeNode(err.LoggedDate.ToString, err.ErrorMessage)
                root.Nodes.Add(node)
            Next

            Me.TreeView1.Nodes.Add(root)
            Me.TreeView1.Nodes(0).Expand()
            ToolStripStatusErrorFilePath.Text = Data.ErrorFile
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox(ex.ToString(), MsgBoxStyle.Information, "error in error log file viewer")
        End Try
    End Sub


    Public Sub New()
        InitializeComponent()
        RefreshData = AddressOf _RefreshData
    End Sub

    Private Sub Data_NewError(ByVal value As ErrorItem) Handles Data.NewError
        ' Invoke runs the rebuild on the tree's thread and waits for it, so the event can be
        ' raised from a worker thread.
        Me.TreeView1.Invoke(RefreshData)
    End Sub

    Private Sub Viewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Detaches the NewError handler so later errors do not try to refresh a closed form.
        Data = Nothing
    End Sub
End Class
End Namespace
