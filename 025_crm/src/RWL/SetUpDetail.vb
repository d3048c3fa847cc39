Imports crmDBA

Namespace RWL
Public Class SetUpDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dataset that row lookups, adds and deletes work on. It starts as an empty DataSet and is
    ''' pointed at User.db by RefreashData and ButtonAddProduct_Click.
    ''' </summary>
    Private _RWLDataSet As DataSet = New DataSet
    ''' <summary>
    ''' UID of the paragraph selected in the tree. It is empty when a group heading or nothing is
    ''' selected, and GetParagraphRow reads it.
    ''' </summary>
    Private _CurrentEditingRowUID As String = ""
    ''' <summary>
    ''' Group of the last selection. btnAdd_Click uses it so that a new paragraph joins the selected
    ''' group.
    ''' </summary>
    Private _CurrentGroup As String = ""
    ''' <summary>
    ''' True while a group heading is selected, which makes DeleteButton_Click delete the whole
    ''' group instead of one paragraph.
    ''' </summary>
    Private isCurrentNodeAGroupHeading As Boolean = False

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Refills the filter combo with the values DataAccess.GetRowGroup returns for the ProductType
    ''' column, skipping empty strings.
    ''' </summary>
    Private Sub LoadComboList()
        cboFilterByType.Items.Clear()
        Dim s As String
        For Each s In DataAccess.GetRowGroup(User.db.Tables("rwl"), "ProductType", "", "")
            If s.Length > 0 Then
                cboFilterByType.Items.Add(s)
            End If
        Next

    End Sub

    Private Sub SetUpDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadComboList()
        ' The XML export button is shown only to support users.
        If User.IsSupport Then
            CreateXMLButton.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilding the tree drops the selected node, so the selected UID, group and the status text
    ''' are cleared to match.
    ''' </summary>
    Private Sub RefreashData(Optional ByVal productType As String = "")
        ' The field is re-pointed at User.db on every rebuild, so later row lookups see the
        ' current shared data.
        _RWLDataSet = User.db
        SelectParagraphs.BuildScreen(productType, Nothing, 0)
        ToolStripStatusLabelDescription.Text = String.Empty
        _CurrentEditingRowUID = String.Empty
        _CurrentGroup = String.Empty
        isCurrentNodeAGroupHeading = False
    End Sub

    ''' <summary>
    ''' Returns the tree's ProductId as text, or "" if reading it throws.
    ''' </summary>
    Private Function GetCurrentSelection() As String

        Try
            Return SelectParagraphs.ProductId.ToString

        Catch ex As Exception
            GetCurrentSelection = ""
        End Try

        Return ""

    End Function


#Region " Paragraph Maintenance - Code "


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only a product type is required here, because a paragraph does not have to be selected
        ' to add one.
        If Not isValid(False) Then
            Return
        End If
        Dim dr As System.Data.DataRow

        dr = _RWLDataSet.Tables("rwl").NewRow()
        dr("uid") = DataAccess.uniqueKey()
        dr("ProductType") = cboFilterByType.Text
        dr("GroupName") = "[Rename Group Name]"
        ' When a group or one of its paragraphs is selected, the new row goes into that group;
        ' otherwise it gets the placeholder name.
        If _CurrentGroup <> String.Empty Then
            dr("GroupName") = _CurrentGroup
        End If
        dr("Seq") = 99
        dr("GroupSelectionRequired") = False
        dr("TreeType") = "checkbox"
        dr("OutputText") = ""
        dr("TreeText") = "[Rename Selection Title]"
        dr("SelectWhere") = ""

        Dim frm As ParagraphDetail = New ParagraphDetail()
        frm.LoadData(dr)
        frm.Text = "Add Paragraph Detail"
        frm.DisableProductType()

        ' A row from NewRow stays detached until Rows.Add, so a cancelled dialog leaves the table
        ' unchanged.
        If frm.ShowDialog() = DialogResult.OK Then
            frm.SaveData(dr)
            _RWLDataSet.Tables("rwl").Rows.Add(dr)
        End If
        dr = Nothing
        ' The rebuild runs even on cancel, which also clears the current selection.
        RefreashData(cboFilterByType.Text)
    End Sub


    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not isValid() Then
            Return
        End If

        Dim frm As CreateRWLForProduct = New CreateRWLForProduct()

        frm.ShowDialog()
        frm = Nothing
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not isValid() Then
            Return
        End If

        RefreashData(cboFilterByType.Text)

    End Sub

    Private Sub btnAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllText.Click
        If Not isValid() Then
            Return
        End If

        Dim notes As String = String.Empty
        Dim frm As ShowNoteText
        ' The empty filter selects every row, sorted by seq. Each OutputText is followed by two
        ' line breaks, so paragraphs are separated by a blank line.
        For Each dr As System.Data.DataRow In User.GetRWLdataset(cboFilterByType.Text).Tables("RWL").Select("", "seq")
            notes = notes & dr("OutputText").ToString & vbCrLf & vbCrLf
        Next

        frm = New ShowNoteText
        frm.Notes = notes
        frm.ShowDialog()
        frm = Nothing
    End Sub

    Private Sub cboFilterByType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilterByType.SelectedIndexChanged
        If Not isValid(False) Then
            Return
        End If

        ' A new product type rebuilds the tree and resets the selection fields.
        RefreashData(cboFilterByType.Text)

    End Sub

#End Region

    Private Sub CreateXMLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateXMLButton.Click
        Dim rwlMaster As New DataSet("Master")
        ' Merge fills a separate dataset named Master, so the suffixes below change only that
        ' dataset and not User.db.
        rwlMaster.Merge(User.db.Tables("rwl"))

        For Each dr As System.Data.DataRow In rwlMaster.Tables("rwl").Rows
            ' Deleted rows are skipped because reading their fields throws. For example, type
            ' "Home" with UID "abc" is written as "Home (Default)" and "abcM".
            If Not dr.RowState = DataRowState.Deleted Then
                dr("ProductType") = dr("ProductType").ToString & " (Default)"
                dr("UID") = dr("UID").ToString + "M"
            End If
        Next

        ' ConfigFilePath is joined directly to the file name, so it must end with a path
        ' separator.
        Dim fileName As String = FileLocations.ConfigFilePath & "rwl.xml"
        Try
            ' WriteSchema puts the table schema into the file along with the rows.
            rwlMaster.WriteXml(fileName, System.Data.XmlWriteMode.WriteSchema)
            MsgBox("File created " & fileName, MsgBoxStyle.Information, "The Key", False)
        Catch ex As Exception
            LogError("Error creating file " & fileName & vbCrLf & ex.Message(), False, True)
        End Try

    End Sub

    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        ' The type is remembered because LoadComboList clears the combo. FindStringExact returns
        ' -1 if the type is gone, which leaves nothing selected.
        Dim sProductType As String = cboFilterByType.Text
        Dim frm As CopyParagraphs = New CopyParagraphs()
        frm.ShowDialog()
        frm = Nothing
        LoadComboList()
        cboFilterByType.SelectedIndex = cboFilterByType.FindStringExact(sProductType)
    End Sub

    Private Sub SelectParagraphs_GroupSelected(ByVal GroupName As String) Handles SelectParagraphs.GroupSelected
        ' The paragraph UID is cleared, so edit and single delete fail validation while a heading
        ' is selected.
        _CurrentEditingRowUID = String.Empty
        _CurrentGroup = GroupName
        ToolStripStatusLabelDescription.Text = GroupName
        isCurrentNodeAGroupHeading = True
    End Sub

    Private Sub SelectParagraphs_ParagraphSelected(ByVal paragraph As TreeDataHolder) Handles SelectParagraphs.ParagraphSelected
        If paragraph IsNot Nothing Then
            ' The UID is set first because GetParagraphRow on the next line looks the row up by
            ' it.
            _CurrentEditingRowUID = paragraph.RWLDataRow.Item("UID").ToString()
            ToolStripStatusLabelDescription.Text = "Paragraph number=" & GetParagraphRow.Item("Seq").ToString & " | Required=" & GetParagraphRow.Item("GroupSelectionRequired").ToString
            isCurrentNodeAGroupHeading = False
            _CurrentGroup = paragraph.RWLDataRow.Item("GroupName").ToString()
        Else
            ' With no paragraph, only the UID and status are cleared; the group and heading flag
            ' keep their values.
            _CurrentEditingRowUID = String.Empty
            ToolStripStatusLabelDescription.Text = String.Empty
        End If

    End Sub

#Region " Paragraph Logic "

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not isValid() Then
            Return
        End If

        Dim frm As ParagraphDetail = New ParagraphDetail()
        ' The row is found again by UID on each call, and SaveData writes into that same row in
        ' place.
        frm.LoadData(GetParagraphRow)
        frm.Text = "Edit Paragraph Detail"
        frm.DisableProductType()
        If frm.ShowDialog() = DialogResult.OK Then
            frm.SaveData(GetParagraphRow)
            RefreashData(cboFilterByType.Text)
        End If
    End Sub

    Private Function GetParagraphRow(ByVal uid As String) As DataRow
        ' Select returns an array and element (0) is taken, so a non-empty UID must match a row in
        ' the rwl table.
        If String.IsNullOrEmpty(uid) Then Return Nothing
        Return _RWLDataSet.Tables("rwl").Select("UID = '" & uid & "'")(0)
    End Function

    Private Function GetParagraphRow() As DataRow
        Return GetParagraphRow(_CurrentEditingRowUID)
    End Function

    Private Function isValid(ByVal validateParagraph As Boolean) As Boolean
        ' With validateParagraph False, only the product type is checked.
        If cboFilterByType.Text = "" Then
            MsgBox("Please select a product type", MsgBoxStyle.Information, "The Key", False)
            Return False
        End If

        If validateParagraph AndAlso GetParagraphRow() Is Nothing Then
            MsgBox("Please select a paragraph", MsgBoxStyle.Information, "The Key", False)
            Return False
        End If

        Return True
    End Function

    Private Function isValid() As Boolean
        Return isValid(True)
    End Function

    Private Function GetGroup() As List(Of String)

        Dim dt As New Generic.List(Of String)
        ' Single quotes are doubled for the filter expression, so O'Brien becomes 'O''Brien'.
        Dim q As String = "ProductType ='" & cboFilterByType.Text.Replace("'", "''") & "'"
        ' Reads from Processing.ParagraphsDataSet, not _RWLDataSet, and keeps each group name
        ' once, in the order it is first seen.
        Dim rows() As DataRow = Processing.ParagraphsDataSet.Tables("RWL").Select(q)

        For Each dr As DataRow In rows
            If Not dt.Contains(dr("GroupName").ToString) Then
                dt.Add(dr("GroupName").ToString)
            End If
        Next

        Return dt
    End Function

    Private Function GetGroupParagraphs(ByVal group As String) As DataRow()
        ' Matches both the product type and the group, escaping quotes the same way as GetGroup.
        Dim q As String = "ProductType ='" & cboFilterByType.Text.Replace("'", "''") & "' AND GroupName ='" & group.Replace("'", "''") & "'"
        Return Processing.ParagraphsDataSet.Tables("RWL").Select(q)
    End Function

    Private Function GetGroupName() As String
        ' A heading selection gives its own name; otherwise the selected paragraph's group is
        ' used, or an empty string when nothing is selected.
        If isCurrentNodeAGroupHeading Then
            Return _CurrentGroup
        End If

        Dim dr As DataRow = GetParagraphRow()
        If dr IsNot Nothing Then
            Return dr("GroupName").ToString()
        End If

        Return String.Empty
    End Function

    Private Sub DeleteParagraph()
        If Not isValid() Then Return

        Try
            Dim dr As DataRow = GetParagraphRow()
            If dr Is Nothing Then Return

            Dim m As String = "Are you sure you want to delete Paragraph " & dr("Seq").ToString & "?"

            ' Button2 is the default, so pressing Enter answers No.
            If MessageBox.Show(m, "RWL", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' Delete only marks the row; nothing is saved here.
                dr.Delete()
                dr = Nothing

                _CurrentEditingRowUID = ""
                RefreashData(cboFilterByType.Text)
            End If

        Catch ex As Exception
            MsgBox("Error deleteing record - " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub


    Private Sub DeleteSelection()
        ' isValid(False) is used because a heading selection has no paragraph UID.
        If Not isValid(False) Then Return

        Try
            Dim sGroupName As String = GetGroupName()
            If sGroupName = String.Empty Then Return

            Dim m As String = "Are you sure you want to delete all paragraphs in the group " & sGroupName & "?"

            If MessageBox.Show(m, "RWL", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim paragraph As DataRow

                ' The rows come from GetGroupParagraphs, so they are marked deleted in
                ' Processing.ParagraphsDataSet.
                For Each paragraph In GetGroupParagraphs(sGroupName)
                    paragraph.Delete()
                Next

                _CurrentEditingRowUID = ""
                RefreashData(cboFilterByType.Text)

            End If

        Catch ex As Exception
            MsgBox("Error deleteing record - " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The heading flag set by the tree events decides whether one paragraph or the whole group
        ' is deleted.
        If isCurrentNodeAGroupHeading Then
            'whole selection
            DeleteSelection()
        Else
            'selected paragraph
            DeleteParagraph()
        End If
    End Sub

#End Region

    Private Sub ButtonAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddProduct.Click


        ' Create and show ( use ShowDialog) the form.
        ' 
        Dim frm As New AddNewProductType()

        ' The combo lists types taken from rows, so a new type needs a placeholder row before it
        ' can appear. Selecting it raises SelectedIndexChanged, which rebuilds the tree.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _RWLDataSet = User.db
            Dim dr As System.Data.DataRow

            dr = _RWLDataSet.Tables("rwl").NewRow()
            dr("uid") = DataAccess.uniqueKey()
            dr("ProductType") = frm.NewProductName
            dr("GroupName") = "[Rename Group Name]"
            dr("Seq") = 1
            dr("GroupSelectionRequired") = False
            dr("TreeType") = "checkbox"
            dr("OutputText") = ""
            dr("TreeText") = "[Rename Selection Title]"
            dr("SelectWhere") = ""

            _RWLDataSet.Tables("rwl").Rows.Add(dr)
            LoadComboList()
            cboFilterByType.SelectedIndex = cboFilterByType.FindStringExact(frm.NewProductName)

        End If
    End Sub

    Private Sub ButtonDeleteProductType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteProductType.Click

        If String.IsNullOrEmpty(cboFilterByType.Text) Then
            MsgBox("Please select a Product Type.", MsgBoxStyle.Information, "The Key", False)
            Return
        End If


        Try
            Dim m As String = "Are you sure you want to delete the Product Type [" & cboFilterByType.Text & "] and all its paragraphs?"

            If MessageBox.Show(m, "RWL", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim paragraph As DataRow

                ' Every row of the type is marked deleted, using the same quote escaping as
                ' GetGroup.
                For Each paragraph In _RWLDataSet.Tables("rwl").Select("ProductType='" & cboFilterByType.Text.Replace("'", "''") & "'")
                    paragraph.Delete()
                Next

                ' Saving happens before the rebuild. The tree is then rebuilt with an empty type,
                ' and the reloaded combo no longer lists the deleted type.
                User.Save()
                RefreashData()
                LoadComboList()

            End If

        Catch ex As Exception
            MsgBox("Error deleteing record - " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try

    End Sub

End Class
End Namespace
