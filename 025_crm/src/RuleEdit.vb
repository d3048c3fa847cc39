' Lists the Word merge fields from GetWordMergeFields in FieldsTree when the form loads. Each
' table becomes a parent node and each of its columns a child node, except tables whose names
' start with "Remove" and columns named UID. Each child's Tag holds the merge tag text.
Imports crmCommon.GlobalFunctions

Public Class RuleEdit

    Private Sub RuleEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildTree()
    End Sub
    Private Sub BuildTree()
        Dim ds As DataSet = GetWordMergeFields()

        ' Stays True throughout, so every table not starting with "Remove" is shown even with no
        ' rows, and every column node gets a Tag.
        Dim addTable_Flag As Boolean = True
        ' Stops the tree from repainting until the matching EndUpdate below, so the nodes appear
        ' together once all are added.
        FieldsTree.BeginUpdate()

        Dim col As DataColumn
        For Each tab As DataTable In ds.Tables

            If (addTable_Flag Or (tab.Rows.Count > 0)) And (Not tab.TableName.StartsWith("Remove")) Then
                Dim TNode As New TreeNode
                TNode.Text = tab.TableName

                For Each col In tab.Columns
                    If col.ColumnName <> "UID" Then

                        Dim CNode As New TreeNode
                        ' For table Customer and column Name this gives "<<CUSTOMER.NAME>>".
                        Dim tag As String = UCase("<<" + tab.TableName + "." + col.ColumnName + ">>")
                        Dim val As String = ""

                        If tab.Rows.Count > 0 Then
                            If tab.Rows(0)(col) Is DBNull.Value Then
                                val = ""
                            Else
                                val = CType((tab.Rows(0)(col)), String)
                            End If
                        End If

                        If addTable_Flag Then
                            CNode.Tag = tag
                        End If
                        CNode.Text = col.ColumnName
                        TNode.Nodes.Add(CNode)

                    End If
                Next
                FieldsTree.Nodes.Add(TNode)
            End If

        Next
        FieldsTree.EndUpdate()
    End Sub

End Class
