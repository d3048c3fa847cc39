' Shows the letter paragraphs of one paragraph set as a two-level tree of group headers and
' paragraphs, lets the user tick paragraphs, and merges the chosen text into a Word template as a
' Reason Why Letter. BuildScreen must run first: through the ProductId setter it loads the print
' dataset that paragraph merging, automatic pre-ticking and the Word view all read.
' ValidateParagraphs marks incomplete groups in salmon, and Tree1_AfterCheck clears that mark.
' CreateDocument refuses to build until every group passes. Context-menu handlers reorder, remove
' or copy top-level sections, and the copy handlers hand the nodes to the host through events.
Imports Infragistics.Win.UltraWinTree
Imports crmDBA
Namespace RWL
Public Class LetterControl


    ''' <summary>
    ''' Raised with the top-level section that holds the current selection, so the host can copy
    ''' that section elsewhere, for example through AddNode.
    ''' </summary>
    Public Event CopyToCustom(ByVal SelectedNodeParent As UltraTreeNode)
    ''' <summary>
    ''' Raised with every top-level node of this tree so the host can copy all sections at once.
    ''' </summary>
    Public Event CopyAllToCustom(ByVal SelectedNodeParent As Infragistics.Win.UltraWinTree.TreeNodesCollection)
    Public Event ParagraphSelected As SelectedTreeNodeEventHandler
    Public Event GroupSelected As SelectedGroupNameTreeNodeEventHandler
    ''' <summary>
    ''' Loaded by the ProductId setter. BuildScreen merges paragraph text against it, the Word view
    ''' prints from it, and SetCheckValue skips automatic ticking while it is Nothing.
    ''' </summary>
    Private _ClientDataSetForPrint As DataSet
    Private _ProductID As String
    Private _DisplayCopyToCustomMenu As Boolean
    Private _DisplayRemoveSectionMenu As Boolean
    Private _DisplayRemoveAllParagraphs As Boolean
    Private _DisplayMoveUpMenu As Boolean
    Private _DisplayMoveDownMenu As Boolean
    ''' <summary>
    ''' Positions within a SelectWhere value split on commas, which SelectParagraph reads as field,
    ''' operator, value.
    ''' </summary>
    Private Enum lookupPart
        DataField = 0
        CompareOperator = 1
        CompareValue = 2
    End Enum


    ''' <summary>
    ''' VB string comparison treats Nothing as equal to String.Empty, so a ProductId that is Nothing
    ''' also counts as not from a product.
    ''' </summary>
    Private Function isFromProduct() As Boolean

        Return (Not ProductId = String.Empty)

    End Function

    ''' <summary>
    ''' Returns True only when the tree has groups and each group passes. A group passes when none
    ''' of its non-hyperlink paragraphs has GroupSelectionRequired "True", or when at least one of
    ''' its paragraphs is ticked. An empty tree returns False. Passing groups are painted white and
    ''' failing ones salmon.
    ''' </summary>
    Private Function ValidateParagraphs() As Boolean
        Dim groupName As String

        Dim groupValid As Boolean = True
        Dim GroupHasMatchingQuestion As Boolean = False
        Dim hasAnyAnswers As Boolean = False
        If Tree1.Nodes.Count > 0 Then

            Dim rwlNode As UltraTreeNode
            Dim rwlChildNode As UltraTreeNode
            For Each rwlNode In Tree1.Nodes
                ' Starts each group as passing; it flips to failing below only when a paragraph
                ' demands a selection.
                hasAnyAnswers = True
                GroupHasMatchingQuestion = False
                For Each rwlChildNode In rwlNode.Nodes
                    ' Hyperlink nodes are always printed and never ticked, so they cannot demand a
                    ' selection and are skipped here.
                    If rwlChildNode.NodeStyleResolved <> Infragistics.Win.UltraWinTree.NodeStyle.Hyperlink Then
                        Dim dr As DataRow = TreeDataHolder.ToDataRow(rwlChildNode.Tag)
                        If Not dr Is Nothing Then
                            groupName = dr("GroupSelectionRequired").ToString
                            If groupName = "True" Then
                                GroupHasMatchingQuestion = True
                                hasAnyAnswers = False
                                Exit For
                            End If
                        End If
                    End If
                Next
                If GroupHasMatchingQuestion Then

                    Dim rwlChild As UltraTreeNode
                    ' This scan includes hyperlink nodes, but they are never ticked, so in
                    ' practice only checkbox or option nodes satisfy the group.
                    For Each rwlChild In rwlNode.Nodes
                        If rwlChild.CheckedState = CheckState.Checked Then
                            hasAnyAnswers = True
                            Exit For
                        End If
                    Next
                End If
                If hasAnyAnswers Then

                    rwlNode.Override.NodeAppearance.BackColor = Color.White
                Else

                    rwlNode.Override.NodeAppearance.BackColor = Color.Salmon
                    ' groupValid is still True only for the first failing group, so the view
                    ' scrolls to the topmost problem and not the last one.
                    If groupValid Then

                        rwlNode.BringIntoView(True)
                    End If
                    groupValid = False
                End If
            Next
        Else


            groupValid = False

        End If
        Return groupValid
    End Function
    ''' <summary>
    ''' The user is blocked with a message until ValidateParagraphs passes. The ticked paragraphs
    ''' and all hyperlink (print-only) paragraphs are then joined in tree order, each followed by
    ''' two line breaks, and that text replaces the &lt;&lt;RWL&gt;&gt; marker in the template. The
    ''' letter opens as a modal window and is disposed once that window closes.
    ''' </summary>
    Friend Sub CreateDocument(ByVal templateFilename As String, ByVal description As String)

        If ValidateParagraphs() = False Then
            If Tree1.Nodes.Count > 0 Then
                GlobalFunctions.MsgBox("Please complete highlighted question", MsgBoxStyle.Information, "The Key", False)
            Else

                GlobalFunctions.MsgBox("Please add some paragraphs to this tab", MsgBoxStyle.Information, "The Key", False)

            End If
            Exit Sub
        End If

        Dim RWLText As New System.Text.StringBuilder

        'The problem is that this event can be executed twice. For different questions and the second time show this popup
        GlobalFunctions.AddNoteBoxWithAuditing(str:="Please print your RWL documents and confirm to Underwriter once printed. Once completed and accepted, an extract will be sent to OneSystem Broker.", title:="Reason Why Letter Completed")
        For Each rwlNode As UltraTreeNode In Tree1.Nodes
            For Each rwlchildNode As UltraTreeNode In rwlNode.Nodes
                If rwlchildNode.CheckedState = CheckState.Checked Or rwlchildNode.NodeStyleResolved = NodeStyle.Hyperlink Then
                    Dim dataHolder = TreeDataHolder.ToTreeDataHolder(rwlchildNode.Tag)
                    ' Tags that do not convert to a TreeDataHolder are skipped, so such a node
                    ' adds no text.
                    If dataHolder Is Nothing Then Continue For
                    RWLText.Append(dataHolder.Text)
                    RWLText.AppendLine.AppendLine()
                End If
            Next
        Next
        Dim docTitle As String
        Dim template As WordView
        Dim savetPdf As Boolean
        ' A per-user setting. Only the exact string "True" turns on PDF saving, and it defaults to
        ' off when the value is absent.
        savetPdf = GlobalApp.User.GetValue("RWLsavetToPDF", "False") = "True"
        docTitle = "Reason Why Letter (" + description + ")"
        ' Reads the email of the first client row, so a client table with no rows would fail here
        ' before the view is built.
        Dim email As String = GlobalApp.ClientData.DB.Client(0).Email_1
        template = New WordView(_ClientDataSetForPrint, WordView.RunMode.Document, GlobalApp.DBsettings.TempFilePath + "\" + templateFilename, docTitle, ProductId, "", email, savetPdf, False)
        template.CleanNotUsed = False
        ' SetUp loads and merges the template before the paragraphs go in, without showing the
        ' window (its Load then finds it done): a window shown and hidden first stays disabled
        ' when it is then shown as a dialog under Mono.
        template.SetUp()
        ' Replace and Highlight act on the document that SetUp has already loaded, so they must
        ' come after it.
        template.Replace("<<RWL>>", RWLText.ToString)
        template.Highlight()


        ' An existing document for this product, when there is one, is appended to the letter
        ' after the paragraphs go in.
        Dim existingMBLSourceResultsDoc As ClientDataSet.DocumentsRow = GetMBLSourceResultsDoc()
        If Not existingMBLSourceResultsDoc Is Nothing Then
            template.MergeHtmlDocument(existingMBLSourceResultsDoc)
        End If

        ' Completion time and the MI event are recorded before the dialog opens, so they are
        ' stored even if the user closes it without printing.
        GlobalApp.ClientData.RWLCompleted = Now
        GlobalApp.AddMI(cMI.MiEventTypes.RwlCreated, "")
        template.ShowDialog()
        template.Dispose()
        template = Nothing
    End Sub
    ''' <summary>
    ''' Looks up documents of type 105 for the current product and returns the first match, or
    ''' Nothing when none exists.
    ''' </summary>
    Private Function GetMBLSourceResultsDoc() As ClientDataSet.DocumentsRow
        Dim filter = "ProductID ='" & ProductId & "' AND Type = 105"
        Dim documents = GlobalApp.ClientData.DB.Documents.Select(filter)
        If Not documents Is Nothing AndAlso documents.Length > 0 Then
            Return CType(documents(0), ClientDataSet.DocumentsRow)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Any tick change clears the salmon mark on the changed node's group without running
    ''' validation again. The mark comes back only when ValidateParagraphs next runs.
    ''' </summary>
    Private Sub Tree1_AfterCheck(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Tree1.AfterCheck


        Dim selectedGroup As UltraTreeNode
        selectedGroup = e.TreeNode
        If selectedGroup.Level > 0 Then
            selectedGroup = selectedGroup.Parent
        End If

        selectedGroup.Override.NodeAppearance.BackColor = Color.White

    End Sub
    ''' <summary>
    ''' Group headers carry the string tag "Header". Selecting one raises GroupSelected with its
    ''' text and empties the preview, while selecting a paragraph raises ParagraphSelected and shows
    ''' its cleaned text.
    ''' </summary>
    Private Sub AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles Tree1.AfterSelect
        If e.NewSelections.Count <= 0 Then Exit Sub
        If e.NewSelections(0).Tag Is Nothing Then Exit Sub

        If e.NewSelections(0).Tag.ToString = "Header" Then
            RaiseEvent GroupSelected(e.NewSelections(0).Text.ToString)
            ParaText.Text = String.Empty
        Else
            Dim dataHolder As TreeDataHolder
            dataHolder = TreeDataHolder.ToTreeDataHolder(e.NewSelections(0).Tag)
            RaiseEvent ParagraphSelected(dataHolder)
            ParaText.Text = FillParagraph(dataHolder)
        End If

    End Sub

    ''' <summary>
    ''' Removes only the exact markers &lt;RED&gt; and &lt;BOLD&gt; for the on-screen preview and
    ''' adds a trailing line break. Other markup in the text stays as it is.
    ''' </summary>
    Private Function FillParagraph(ByVal ParagraphNode As TreeDataHolder) As String
        Dim newText As Text.StringBuilder
        newText = New Text.StringBuilder(ParagraphNode.Text)
        newText.Replace("<RED>", "")
        newText.Replace("<BOLD>", "")
        newText.AppendLine()
        Return newText.ToString

    End Function

    ''' <summary>
    ''' Expects selectWhere as at least three comma-separated parts: a merge field, "=" or
    ''' "&lt;&gt;", and a value. The field is resolved through MailMerge before a case-sensitive
    ''' string comparison. For example "X,=,Yes" returns True only when X resolves to "Yes". Any
    ''' other operator returns False, and extra parts after the third are ignored.
    ''' </summary>
    Private Function SelectParagraph(ByVal selectWhere As String) As Boolean

        Dim parts() As String
        Dim field As String
        Dim test As String
        Dim compare As String


        parts = selectWhere.Split(CChar(","))

        field = parts(lookupPart.DataField)

        field = New MailMerge(ProductId, GlobalApp.User, GlobalApp.ClientData).replaceText(field, False)
        test = parts(lookupPart.CompareValue)
        compare = parts(lookupPart.CompareOperator)
        Select Case compare
            Case "="
                If field = test Then
                    Return True
                End If
            Case "<>"

                If field <> test Then
                    Return True
                End If
        End Select

        Return False

    End Function

    ''' <summary>
    ''' Setting ProductId first matters, because its setter loads the print dataset that the merge
    ''' and pre-ticking steps below depend on.
    ''' </summary>
    Friend Sub BuildScreen(ByVal paragraphSet As String, ByVal ProductId As String, Optional ByVal index As Integer = 0)

        Me.ProductId = ProductId

        Tree1.Nodes.Clear()


        Dim RWLProductRow As ClientDataSet.ClientProductsRow
        RWLProductRow = GlobalApp.ClientData.GetProductByProductId(ProductId)
        If Not RWLProductRow Is Nothing Then
            Dim descriptionText As String
            descriptionText = Nothing
            ' The label shows "Provider" alone, or "Provider, Short description" when a short
            ' description exists.
            If RWLProductRow.Description_Short.Length = 0 Then
                descriptionText = RWLProductRow.Provider
            Else

                descriptionText = RWLProductRow.Provider + ", " + RWLProductRow.Description_Short
            End If
            DescriptionLabel.Text = descriptionText
            PanelDescription.Visible = True
        End If


        ' Each group node uses the group name as both text and key, and the "Header" tag is what
        ' AfterSelect and the other handlers use to tell groups from paragraphs.
        For Each rwlGroup As String In DataAccess.GetRowGroup(Processing.ParagraphsDataSet.Tables("rwl"), "GroupName", "ProductType=" + DataAccess.dbS(paragraphSet), "Seq")
            Dim treeGroup As UltraTreeNode
            treeGroup = New UltraTreeNode(rwlGroup, rwlGroup)
            treeGroup.Tag = "Header"

            ' Single quotes are doubled so that group and set names containing apostrophes stay
            ' valid inside the DataTable.Select filter. Rows are ordered by Seq.
            Dim dataRow() As DataRow = Processing.ParagraphsDataSet.Tables("rwl").Select("ProductType = '" & paragraphSet.Replace("'", "''") & "' AND GroupName ='" & rwlGroup.Replace("'", "''") & "'", "Seq")

            Dim rwlDataRow As DataRow
            For Each rwlDataRow In dataRow
                Dim treeNode As UltraTreeNode
                treeNode = New UltraTreeNode
                treeNode.Text = CType(rwlDataRow("TreeText"), String)

                Dim treeInfo As New TreeDataHolder(rwlDataRow)

                ' With a product, merge fields in the output text are filled from the client data
                ' now. Without one, the raw text is kept.
                If isFromProduct() Then
                    treeInfo.Text = Client.MergeText(rwlDataRow("outputText").ToString, _ClientDataSetForPrint)
                Else
                    treeInfo.Text = rwlDataRow("outputText").ToString
                End If

                treeNode.Tag = treeInfo
                treeGroup.Nodes.Add(treeNode)
            Next
            Tree1.Nodes.Add(treeGroup)

        Next

        ' Runs only after every node is built. Node styles have to be set first so that
        ' SetCheckValue ticks nodes that already show a checkbox or option.
        Dim rwlGroupNode As UltraTreeNode
        Dim rwlNode As UltraTreeNode
        Dim rwlTreeInfo As TreeDataHolder
        For Each rwlGroupNode In Tree1.Nodes
            For Each rwlNode In rwlGroupNode.Nodes
                rwlTreeInfo = CType(rwlNode.Tag, TreeDataHolder)
                SetNodeControl(rwlTreeInfo.RWLDataRow("TreeType").ToString, rwlNode)
                If isFromProduct() Then
                    SetCheckValue(DataAccess.dbnonull(rwlTreeInfo.RWLDataRow("SelectWhere")), rwlNode)
                End If
            Next
        Next

        Tree1.ExpandAll(ExpandAllType.Always)
        ' Highlights groups that still need a choice as soon as the screen is built.
        ValidateParagraphs()
    End Sub


    ''' <summary>
    ''' Hyperlink is the default. "print only", "screen only" and any unknown value all stay
    ''' Hyperlink, and an unknown value also shows a message. Hyperlink nodes are always printed by
    ''' CreateDocument.
    ''' </summary>
    Private Sub SetNodeControl(ByVal value As String, ByVal n As UltraTreeNode)
        n.Override.NodeStyle = NodeStyle.Hyperlink
        Select Case value
            Case "option"
                n.Override.NodeStyle = NodeStyle.Option
            Case "checkbox"
                n.Override.NodeStyle = NodeStyle.CheckBox
            Case "print only"
                n.Override.NodeStyle = NodeStyle.Hyperlink
            Case "screen only"
            Case Else
                GlobalFunctions.MsgBox("Error - Unknown TreeType " + value, MsgBoxStyle.Information, "The Key", False)
        End Select
    End Sub


    ''' <summary>
    ''' Ticks a node automatically when its SelectWhere rule matches the client data. It does
    ''' nothing for an empty rule, when no print dataset is loaded, or when the node is already
    ''' ticked, and it never unticks a node.
    ''' </summary>
    Private Sub SetCheckValue(ByVal value As String, ByVal n As UltraTreeNode)
        If value = "" Then Exit Sub
        If _ClientDataSetForPrint Is Nothing Then
            Exit Sub
        End If

        If SelectParagraph(value) = False Then
            Exit Sub
        End If
        If n.CheckedState = CheckState.Checked Then
            Exit Sub
        End If

        n.CheckedState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' Returns the top-level section that holds the selection: the selected node itself, or its
    ''' parent when a paragraph is selected. It returns Nothing when nothing is selected.
    ''' </summary>
    Private Function GetSelectedParent() As UltraTreeNode
        If Tree1.SelectedNodes.Count > 0 Then
            Dim rwlNode As UltraTreeNode
            rwlNode = Tree1.SelectedNodes.Item(0)
            If rwlNode.Level > 0 Then
                rwlNode = rwlNode.Parent
            End If
            Return rwlNode
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds a clone, so the source tree keeps its own node. A clash of node keys raises
    ''' ArgumentException. The key is taken from the message text: for "Key already exists, key:
    ''' Fees" the message names the section "Fees". A message that cleans up to an empty string gets
    ''' a general duplicate message instead.
    ''' </summary>
    Friend Sub AddNode(ByVal node As UltraTreeNode)
        Try
            Tree1.Nodes.Add(node.Clone)
            Tree1.ExpandAll()

        Catch ex As ArgumentException
            Dim paragraphGuid As String = ex.Message.Replace("Key already exists, key: ", "")
            Dim displayBuilder As New Text.StringBuilder
            If paragraphGuid <> String.Empty Then
                displayBuilder.Append("Unable to copy the section '")
                displayBuilder.Append(paragraphGuid)
                displayBuilder.Append("' to Custom as this is already present.")
            Else
                displayBuilder.Append("The section you are copying contains items that are already present in the custom RWL.")
            End If

            GlobalFunctions.MsgBox(displayBuilder.ToString, MsgBoxStyle.Information, "The Key", False)
        End Try

    End Sub

    ''' <summary>
    ''' Each node goes through the single-node AddNode, so one duplicate only skips that section and
    ''' the rest are still added.
    ''' </summary>
    Friend Sub AddNode(ByVal nodes As Infragistics.Win.UltraWinTree.TreeNodesCollection)
        Dim node As UltraTreeNode
        For Each node In nodes
            AddNode(node)
        Next
    End Sub
#Region "Manual CustomRWL Management"

    ''' <summary>
    ''' Only top-level sections move. Removing and reinserting one slot earlier keeps the node
    ''' object and its children. The first section stays where it is.
    ''' </summary>
    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        Dim rwlNode As UltraTreeNode
        rwlNode = GetSelectedParent()
        If Not rwlNode Is Nothing Then
            Dim index As Integer
            index = rwlNode.Index
            If index > 0 Then

                Tree1.Nodes.Remove(rwlNode)
                Tree1.Nodes.Insert(index - 1, rwlNode)
            End If
        Else
            GlobalFunctions.MsgBox("No item selected", MsgBoxStyle.Information, "The Key", False)
        End If

    End Sub

    Private Sub CopyToCustomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToCustomToolStripMenuItem.Click
        If Not GetSelectedParent() Is Nothing Then
            RaiseEvent CopyToCustom(GetSelectedParent())
        Else
            GlobalFunctions.MsgBox("No item selected", MsgBoxStyle.Information, "The Key", False)
        End If
    End Sub

    ''' <summary>
    ''' The last section stays where it is. Otherwise the node is reinserted one slot later.
    ''' </summary>
    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        Dim rwlNode As UltraTreeNode
        rwlNode = GetSelectedParent()
        If Not rwlNode Is Nothing Then
            Dim index As Integer
            index = rwlNode.Index
            If index < (Tree1.Nodes.Count - 1) Then

                Tree1.Nodes.Remove(rwlNode)
                Tree1.Nodes.Insert(index + 1, rwlNode)
            End If
        Else
            GlobalFunctions.MsgBox("No item selected", MsgBoxStyle.Information, "The Key", False)
        End If

    End Sub

    ''' <summary>
    ''' GetSelectedParent is called again for the prompt and the removal, so both use whatever is
    ''' selected when they run.
    ''' </summary>
    Private Sub RemoveSectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSectionToolStripMenuItem.Click


        If Not GetSelectedParent() Is Nothing Then
            If GlobalFunctions.MsgBox("Are you sure you want to remove section " + GetSelectedParent.Text, MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                Tree1.Nodes.Remove(GetSelectedParent())
            End If
        Else
            GlobalFunctions.MsgBox("No item selected", MsgBoxStyle.Information, "The Key", False)
        End If
    End Sub

    ''' <summary>
    ''' Setting a non-Nothing value turns on the section context menu and, when client data is
    ''' loaded, reloads the print dataset for that product. Setting Nothing changes neither.
    ''' </summary>
    Public Property ProductId() As String
        Get

            Return _ProductID

        End Get
        Set(ByVal value As String)
            _ProductID = value
            If Not _ProductID Is Nothing Then
                Tree1.ContextMenuStrip = ContextMenuMoveSection
            End If
            If Not GlobalApp.ClientData Is Nothing Then
                If Not _ProductID Is Nothing Then
                    _ClientDataSetForPrint = GlobalApp.ClientData.getDataSetForPrint(_ProductID, GlobalApp.User)
                End If
            End If
        End Set

    End Property

    ''' <summary>
    ''' One flag controls both the copy-one and copy-all menu items.
    ''' </summary>
    Public Property DisplayCopyToCustomMenu() As Boolean
        Get
            Return _DisplayCopyToCustomMenu
        End Get
        Set(ByVal value As Boolean)
            _DisplayCopyToCustomMenu = value

            CopyToCustomToolStripMenuItem.Visible = value
            CopyAllParagraphsToCustomToolStripMenuItem.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the flag and shows or hides the matching context-menu item. The other Display
    ''' properties below work the same way.
    ''' </summary>
    Public Property DisplayRemoveSectionMenu() As Boolean
        Get
            Return _DisplayRemoveSectionMenu
        End Get
        Set(ByVal value As Boolean)
            _DisplayRemoveSectionMenu = value
            RemoveSectionToolStripMenuItem.Visible = value
        End Set
    End Property

    Public Property DisplayRemoveAllParagraphs() As Boolean

        Get
            Return _DisplayRemoveAllParagraphs
        End Get

        Set(ByVal value As Boolean)
            _DisplayRemoveAllParagraphs = value
            RemoveAllParagraphsToolStripMenuItem.Visible = value
        End Set

    End Property


    Public Property DisplayMoveUpMenu() As Boolean
        Get
            Return _DisplayMoveUpMenu
        End Get
        Set(ByVal value As Boolean)
            _DisplayMoveUpMenu = value
            MoveUpToolStripMenuItem.Visible = value
        End Set
    End Property

    Public Property DisplayMoveDownMenu() As Boolean
        Get
            Return _DisplayMoveDownMenu
        End Get
        Set(ByVal value As Boolean)
            _DisplayMoveDownMenu = value
            MoveDownToolStripMenuItem.Visible = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Passes the live node collection, so the receiver sees the current order and contents of this
    ''' tree.
    ''' </summary>
    Private Sub CopyAllParagraphsToCustomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllParagraphsToCustomToolStripMenuItem.Click
        RaiseEvent CopyAllToCustom(Tree1.Nodes)
    End Sub

    ''' <summary>
    ''' Clears every section at once after a Yes/No confirmation. Nothing is stored for undo.
    ''' </summary>
    Private Sub RemoveAllParagraphsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllParagraphsToolStripMenuItem.Click

        If System.Windows.Forms.MessageBox.Show("Are you sure you want to delete all the Sections from Custom RWL?", String.Empty, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.Tree1.Nodes.Clear()
        End If

    End Sub
End Class
End Namespace
