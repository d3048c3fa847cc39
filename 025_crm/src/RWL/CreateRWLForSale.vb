' Shows one tab per product, each holding a LetterControl built from that product's paragraph set,
' followed by a final custom tab. Paragraphs copied from a product tab are added to the custom
' tab's SelectParagraphs1 control, and that tab is then selected. Preview builds a document from
' the template file using either the selected product's control or the custom tab. When the form
' closes, the template file is deleted from the temp folder.
Imports Infragistics.Win.UltraWinTree

Namespace RWL
Public Class CreateRWLForSale
    Private _Products As New List(Of Processing.RWLproductData)
    Private _TemplateFilename As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal templateFileName As String, ByVal Products As List(Of Processing.RWLproductData))
        MyBase.New()
        InitializeComponent()
        _Products = Products
        _TemplateFilename = templateFileName
    End Sub

    ''' <summary>
    ''' Makes NewTabName unique by recursing until no tab text matches. "Loan" becomes "Loan 2" with
    ''' index 2, and if "Loan 2" also exists it becomes "Loan 3" with index 3. An unused name
    ''' returns unchanged, leaving newIndex as passed.
    ''' </summary>
    Private Function GetTabName(ByVal NewTabName As String, ByRef newIndex As Integer) As String
        For Each t As TabPage In TabControl.TabPages
            If t.Text = NewTabName Then
                Dim digits As Integer = 0
                ' Counts at most 9 trailing digits, so CInt cannot overflow Integer. With no
                ' digits, end_txt is empty, IsNumeric fails, and " 2" is appended.
                While digits < 9 AndAlso digits < NewTabName.Length AndAlso NewTabName(NewTabName.Length - 1 - digits) >= "0"c AndAlso NewTabName(NewTabName.Length - 1 - digits) <= "9"c
                    digits += 1
                End While
                Dim end_txt As String = NewTabName.Substring(NewTabName.Length - digits)
                If IsNumeric(end_txt) Then
                    Dim start_txt As String = NewTabName.Substring(0, NewTabName.Length - digits)
                    newIndex = CInt(end_txt) + 1
                    NewTabName = start_txt & newIndex.ToString
                Else
                    NewTabName = NewTabName & " 2"
                    newIndex = 2
                End If
                Return GetTabName(NewTabName, newIndex)
            End If
        Next
        Return NewTabName
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clear also removes CustomTabPage, which is re-added after the loop so it is always the
        ' last tab.
        TabControl.TabPages.Clear()

        For Each product As Processing.RWLproductData In _Products
            Dim newPage As TabPage = New TabPage
            Dim index As Integer = 0
            newPage.Text = GetTabName(product.PararaphSet, index)
            Dim paragraphs As New LetterControl
            paragraphs.DisplayCopyToCustomMenu = True
            newPage.Controls.Add(paragraphs)
            paragraphs.Dock = DockStyle.Fill
            TabControl.TabPages.Add(newPage)
            product.ParagraphControl = paragraphs
            ' The Tag lets btnPreview_Click recover the product from whichever tab is selected.
            newPage.Tag = product
            paragraphs.BuildScreen(product.PararaphSet, product.ProductID, index)
            AddHandler paragraphs.CopyToCustom, AddressOf CopyToCustom
            AddHandler paragraphs.CopyAllToCustom, AddressOf CopyAllToCustom
        Next

        TabControl.TabPages.Add(CustomTabPage)

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        If TabControl.SelectedTab.Equals(CustomTabPage) Then
            ' The custom tab takes the first product's ID, so _Products must not be empty here.
            SelectParagraphs1.ProductId = _Products(0).ProductID
            SelectParagraphs1.CreateDocument(_TemplateFilename, GlobalApp.ClientData.CurrentSalesInfoRow().Description)
            Exit Sub
        End If

        Dim product As Processing.RWLproductData = CType(TabControl.SelectedTab.Tag, Processing.RWLproductData)
        Dim prodrow As crmDBA.ClientDataSet.ClientProductsRow = GlobalApp.ClientData.GetProductByProductId(product.ProductID)
        Dim lender As String = Nothing
        If prodrow IsNot Nothing Then
            lender = prodrow.Provider
        End If

        ' The subtitle is the tab text, followed by ", " and the provider when the client product
        ' has a non-empty one.
        Dim printSubs As String = Nothing
        If lender IsNot Nothing AndAlso lender.Length > 0 Then
            printSubs = TabControl.SelectedTab.Text & ", " & lender
        Else
            printSubs = TabControl.SelectedTab.Text
        End If

        product.ParagraphControl.CreateDocument(_TemplateFilename, printSubs)


    End Sub

    Private Sub RWL_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The parameterless constructor leaves the filename Nothing, which equals "" in VB, so
        ' nothing is deleted.
        If _TemplateFilename = "" Then Exit Sub
        Kill(GlobalApp.DBsettings.TempFilePath & "\" & _TemplateFilename)
    End Sub

    Private Sub CopyToCustom(ByVal SelectedNodeParent As UltraTreeNode)
        SelectParagraphs1.AddNode(SelectedNodeParent)
        TabControl.SelectedTab = CustomTabPage
    End Sub

    Private Sub CopyAllToCustom(ByVal nodes As TreeNodesCollection)
        SelectParagraphs1.AddNode(nodes)
        TabControl.SelectedTab = CustomTabPage
    End Sub

End Class

End Namespace
