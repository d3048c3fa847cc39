' Edits one row of the "rwl" table through a form. LoadData fills the Type and Group lists from
' GetRowGroup over the whole table, copies the row into the controls, and rebuilds the merge-field
' tree. SaveData writes the controls back only after IsValid passes. isDirty compares the controls
' against the row kept from the last load. While loading, _isloading stops the control change
' events from running live validation. Clicking a field in the tree appends its placeholder to
' OutputText.
Option Strict On

Namespace RWL
Friend Class ParagraphControl
    Inherits System.Windows.Forms.UserControl
    Implements IDetailInterface(Of DataRow)

    Private _isDirty As Boolean
    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of System.Data.DataRow).isDirty
        Get
            ' A row that was never loaded always counts as dirty. Null columns read as empty text,
            ' or an unticked box, so they match empty controls.
            If temp Is Nothing Then Return True
            ' GroupSelectionRequired is read the same way LoadData sets the box, so a null column
            ' matches an unticked box.
            If (temp.Item("Seq").ToString = Seq.Text) AndAlso (temp.Item("ProductType").ToString = cboType.Text) AndAlso (temp.Item("GroupName").ToString = cboGroup.Text) AndAlso (temp.Item("TreeType").ToString = cboTreeType.Text) AndAlso (temp.Item("OutputText").ToString = OutputText.Text) AndAlso (temp.Item("TreeText").ToString = TreeText.Text) AndAlso (temp.Item("SelectWhere").ToString = SelectWhere.Text) AndAlso ((Not IsDBNull(temp.Item("GroupSelectionRequired")) AndAlso CBool(temp.Item("GroupSelectionRequired"))) = chkSelectionRequired.Checked) Then Return False
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Holds the row given to the last LoadData. isDirty compares against it, while SaveData writes
    ''' to whatever row its caller passes.
    ''' </summary>
    Private temp As DataRow
    ''' <summary>
    ''' Stays True for the whole of LoadData, so setting control text there does not make
    ''' dovalidation flag half-filled fields.
    ''' </summary>
    Private _isloading As Boolean
    ''' <summary>
    ''' Name of a user setting. When it reads "true", IsValid shows a message box, and dovalidation
    ''' skips its live checks.
    ''' </summary>
    Const DisplayMsgValidation As String = "DisplayRWLParagraphControlValidationMessage"
    Public Sub LoadData(ByVal Data As System.Data.DataRow) Implements IDetailInterface(Of System.Data.DataRow).LoadData
        ' A Nothing row leaves temp and every control as they were.
        If Data Is Nothing Then Exit Sub
        _isloading = True
        temp = Data

        ' The lists are cleared first so that loading again does not add the same entries twice.
        cboType.Items.Clear()

        For Each sstr As String In crmDBA.DataAccess.GetRowGroup(GlobalApp.User.db.Tables("rwl"), "ProductType", "", "")
            cboType.Items.Add(sstr)
        Next
        cboGroup.Items.Clear()
        For Each sstr As String In crmDBA.DataAccess.GetRowGroup(GlobalApp.User.db.Tables("rwl"), "GroupName", "", "")
            cboGroup.Items.Add(sstr)
        Next
        ' BuildTree adds one SelectWhere entry per merge field, so the list must be emptied here
        ' or each load would repeat them.
        SelectWhere.Items.Clear()
        Seq.Text = crmDBA.DataAccess.dbnonull(Data.Item("Seq"))
        cboType.Text = crmDBA.DataAccess.dbnonull(Data.Item("ProductType"))
        cboGroup.Text = crmDBA.DataAccess.dbnonull(Data.Item("GroupName"))
        ' A null column leaves the box unticked.
        chkSelectionRequired.Checked = Not IsDBNull(Data.Item("GroupSelectionRequired")) AndAlso CBool(Data.Item("GroupSelectionRequired"))
        cboTreeType.Text = crmDBA.DataAccess.dbnonull(Data.Item("TreeType"))
        OutputText.Text = crmDBA.DataAccess.dbnonull(Data.Item("OutputText"))
        TreeText.Text = crmDBA.DataAccess.dbnonull(Data.Item("TreeText"))
        If Not IsDBNull(Data.Item("SelectWhere")) Then
            SelectWhere.Text = CStr(Data.Item("SelectWhere"))
        End If
        ' Reset disables this group, and each load enables it again.
        GroupBox1.Enabled = True
        BuildTree()
        _isloading = False
    End Sub
    Private _ReadOnly As Boolean
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of System.Data.DataRow).ReadOnly
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ScreenUtils.SetReadOnly(_ReadOnly, Me)
        End Set
    End Property
    ''' <summary>
    ''' Clears the old error icons, then checks four fields in turn, flagging each empty one and
    ''' noting its name. Seq is not trimmed, while the text fields are.
    ''' </summary>
    Public Function IsValid() As Boolean
        ErrorProvider1.Clear()
        Dim ret As Boolean = True
        Dim cnt As Integer = 0
        Dim missing As New System.Text.StringBuilder
        ' A leading line break puts the list of missing fields below the header. For example, with
        ' Group Name and Seq empty, cnt is 2 and the text reads "The following 2 items are
        ' required." followed by one name per line.
        missing.AppendLine()
        If cboType.Text.Trim.Length = 0 Then
            Me.ErrorProvider1.SetError(Me.cboType, "A Product Type is required.")
            missing.Append("Product Type")
            missing.AppendLine()
            ret = False
            cnt += 1
        End If
        If cboGroup.Text.Trim.Length = 0 Then
            Me.ErrorProvider1.SetError(Me.cboGroup, "A Group Name is required.")
            missing.Append("Group Name")
            missing.AppendLine()
            ret = False
            cnt += 1
        End If
        If TreeText.Text.Trim.Length = 0 Then
            Me.ErrorProvider1.SetError(Me.TreeText, "A Selection Title is required.")
            missing.Append("Selection Title")
            missing.AppendLine()
            ret = False
            cnt += 1
        End If
        If Seq.Text.Length = 0 Then
            Me.ErrorProvider1.SetError(Me.Seq, "A Sequence number is required.")
            missing.Append("Sequence number")
            missing.AppendLine()
            ret = False
            cnt += 1
        End If
        ' The setting is compared without regard to case, and its default "False" means no box is
        ' shown.
        If Not ret AndAlso GlobalApp.User.GetValue(DisplayMsgValidation, "False").ToLower = "true" Then
            GlobalFunctions.MsgBox(String.Format("The following {0} required.{1}", If(cnt = 1, "item is", cnt & " items are"), missing.ToString), MsgBoxStyle.Information, "invalid input", False)
        End If
        Return ret
    End Function
    Public Sub SaveData(ByVal Data As System.Data.DataRow) Implements IDetailInterface(Of System.Data.DataRow).SaveData
        ' Invalid input leaves the row untouched and returns without telling the caller, so a
        ' caller that needs to know must check IsValid itself.
        If Not IsValid() Then Return
        crmDBA.DataAccess.updateString(Data, "Seq", Seq.Text)
        crmDBA.DataAccess.updateString(Data, "ProductType", cboType.Text)
        crmDBA.DataAccess.updateString(Data, "GroupName", cboGroup.Text)
        crmDBA.DataAccess.updateString(Data, "TreeType", cboTreeType.Text)
        crmDBA.DataAccess.updateString(Data, "OutputText", OutputText.Text)
        crmDBA.DataAccess.updateString(Data, "TreeText", TreeText.Text)
        crmDBA.DataAccess.updateString(Data, "SelectWhere", SelectWhere.Text)
        crmDBA.DataAccess.updateBoolean(Data, "GroupSelectionRequired", chkSelectionRequired.Checked)
    End Sub

    Friend Sub Reset()
        GroupBox1.Enabled = False
    End Sub

    Private Sub FieldsTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FieldsTree.AfterSelect
        ' Only mouse selections append text, so moving through the tree with the keyboard or
        ' setting the selection in code adds nothing.
        If e.Action = TreeViewAction.ByMouse Then
            If Not e.Node.Tag Is Nothing AndAlso (e.Node.Tag.ToString <> String.Empty) Then OutputText.Text &= e.Node.Tag.ToString
        End If
    End Sub

    Private Sub BuildTree()
        Dim dsMergeFields As DataSet = GlobalFunctions.GetWordMergeFields()
        Dim treeN As TreeNode
        Dim treeChild As TreeNode
        Dim placeholder As String
        Dim sVal As String

        ' BeginUpdate and EndUpdate stop the tree redrawing while all nodes are rebuilt.
        FieldsTree.BeginUpdate()
        FieldsTree.Nodes.Clear()
        For Each dtMergeFields As DataTable In dsMergeFields.Tables
            ' Tables whose names start with "Remove" are left out, and so is each UID column
            ' below.
            If (Not dtMergeFields.TableName.StartsWith("Remove")) Then
                treeN = New TreeNode()
                treeN.Text = dtMergeFields.TableName

                For Each mergeField As DataColumn In dtMergeFields.Columns
                    If (mergeField.ColumnName <> "UID") Then
                        treeChild = New TreeNode()
                        ' The placeholder is upper-cased, so table Contact with column Name gives
                        ' "<<CONTACT.NAME>>".
                        placeholder = UCase("<<" + dtMergeFields.TableName + "." + mergeField.ColumnName + ">>")
                        sVal = ""
                        If dtMergeFields.Rows.Count > 0 Then
                            If dtMergeFields.Rows(0).Item(mergeField) Is DBNull.Value Then
                                sVal = ""
                            Else
                                sVal = CStr(dtMergeFields.Rows(0).Item(mergeField))
                            End If
                        End If
                        treeChild.Tag = placeholder
                        treeChild.Text = mergeField.ColumnName
                        treeN.Nodes.Add(treeChild)
                        ' Each placeholder is also offered in SelectWhere as a template such as
                        ' "<<CONTACT.NAME>>,=,value".
                        SelectWhere.Items.Add(placeholder & ",=,value")

                    End If
                Next
                FieldsTree.Nodes.Add(treeN)
            End If
        Next
        FieldsTree.EndUpdate()
    End Sub

    Private Sub dovalidation(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.TextChanged, TreeText.TextChanged, cboType.SelectedIndexChanged, Seq.ValueChanged, cboGroup.SelectedIndexChanged, cboGroup.TextChanged
        If _isloading Then Exit Sub
        ' Live checks run only when the setting reads "false" in any case, which is also the
        ' default. Any other value skips them, so errors then appear only through IsValid.
        If GlobalApp.User.GetValue(DisplayMsgValidation, "False").ToLower <> "false" Then Exit Sub
        IsValid()
    End Sub

End Class
End Namespace
