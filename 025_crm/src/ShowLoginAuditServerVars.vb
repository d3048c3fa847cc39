' Shows an XML document as a one-level tree and lets the user save it to a file. On load, the root
' element's name becomes the top node and each child becomes an "item" node with its text beneath
' it.
Imports System.Xml

Public Class ShowLoginAuditServerVars

    Private xmldocument As XmlDocument

    Public Sub New(ByVal document As XmlDocument)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все функции инициализации после вызова InitializeComponent().
        Me.xmldocument = document
    End Sub

    Private Sub ShowLoginAuditServerVars_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim node As TreeNode = New TreeNode(xmldocument.DocumentElement.Name)
        Dim xmlNode As XmlNode

        For Each xmlNode In xmldocument.DocumentElement.ChildNodes
            fill(node, xmlNode)
        Next
        TreeView1.Nodes.Add(node)
    End Sub

    Private Sub fill(ByVal node As TreeNode, ByVal xmlNode As XmlNode)
        ' Each child must carry at least one attribute, because only the first attribute's text
        ' labels the node.
        Dim subNode As TreeNode = New TreeNode("item " & xmlNode.Attributes(0).InnerText)
        Dim subValue As TreeNode = New TreeNode(xmlNode.InnerText)
        subNode.Nodes.Add(subValue)
        node.Nodes.Add(subNode)
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Dim saveFileDialog As New Windows.Forms.SaveFileDialog
        saveFileDialog.Filter = "xml file (*.xml)|*.XML"
        If saveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Saves the document as it was received, because edits to the tree are never copied
            ' back into it.
            xmldocument.Save(saveFileDialog.FileName)
        End If
    End Sub
End Class
