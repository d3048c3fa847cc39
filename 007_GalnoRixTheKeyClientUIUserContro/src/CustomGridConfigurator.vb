' Runs a dialog where the user picks which configurable columns of a result grid are shown, in
' what order, and with what heading, width, type, format, alignment and sort, then writes that
' choice back as GridColumns XML. The constructor loads two documents: the per-result column
' config from a string, and a metadata file holding drop-down choices and hidden columns. From
' these it fills three tables: available (visible='false'), selected (visible='true'), and the
' editable grid table, which the buttons keep row for row in step with the selected one, including
' the shared DisplayOrder numbering. The _ListBoxChanging and _GridRowChanging flags stop the list
' box and grid selection handlers from re-triggering each other. Save stores the XML for
' GridConfigXmlToSave and closes with OK; closing any other way prompts when the grid table has
' unaccepted changes.
Imports System.Text
Imports System.Data.Sql
Imports System.Linq
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Xml.Linq
Imports System.Xml

Public Class CustomGridConfigurator

#Region "Members and Properties"
    ''' <summary>
    ''' Its integer form is the resultId used to pick hidden columns from the metadata and written
    ''' as resultId on save; its name is written as resultType.
    ''' </summary>
    Private _MyResultType As CustomGridResultType
    ''' <summary>
    ''' Config XML being edited: the caller's XML, or the default in admin mode or after Restore;
    ''' replaced by the generated XML on a successful save and returned by GridConfigXmlToSave.
    ''' </summary>
    Private _MyResultConfigXML As String
    Private _MyDefaultConfigXML As String

    ''' <summary>
    ''' Path of the metadata XML file, loaded with XmlDocument.Load in LoadXml.
    ''' </summary>
    Private _MyCustomGridConfigXMLFileName As String
    ''' <summary>
    ''' When True the dialog starts from the default XML and hides the Restore button.
    ''' </summary>
    Private _IsAdminMode As Boolean

    ''' <summary>
    ''' Parsed form of _MyResultConfigXML, read by the populate methods and by Save when it copies
    ''' hidden columns.
    ''' </summary>
    Private _MyConfigXmlDOM As XmlDocument
    ''' <summary>
    ''' Parsed metadata: drop-down choices under /GridConfig/MetaData and per-result hidden column
    ''' lists under /GridConfig/HiddenColumns.
    ''' </summary>
    Private _MyConfigMetadataXmlDOM As XmlDocument

    ''' <summary>
    ''' Columns with visible='false' that the user can add; its single table backs
    ''' AvailableColumnsListBox, sorted by the "heading &lt;name&gt;" text.
    ''' </summary>
    Private _AvailableColumnsDataset As New DataSet

    ''' <summary>
    ''' Columns chosen for display; backs SelectedColumnsListBox sorted by DisplayOrder, so list
    ''' index order equals the DisplayOrder order that MoveUp and MoveDown rely on.
    ''' </summary>
    Private _SelectedColumnsDataset As New DataSet

    ''' <summary>
    ''' Editable grid rows, one per selected column; its HasChanges drives the close prompt and its
    ''' rows are what Save writes as visible columns.
    ''' </summary>
    Private _MyColumnsAndFormatDataSet As New DataSet

    ''' <summary>
    ''' Drop-down sources built from metadata by ConfigureGridDropDownDataSource; each per-type set
    ''' feeds the Format cell of rows with that type.
    ''' </summary>
    Private _TypesDataSet As DataSet = New DataSet
    Private _StringFormatDataSet As DataSet = New DataSet
    Private _NumberFormatDataSet As DataSet = New DataSet
    Private _DateFormatDataSet As DataSet = New DataSet
    Private _BooleanFormatDataSet As DataSet = New DataSet

    Private _AlignmentDataSet As DataSet = New DataSet
    Private _SortingDataSet As DataSet = New DataSet

    ''' <summary>
    ''' Set while the list box is driving the grid selection, so RowEnter does not push the
    ''' selection back to the list box.
    ''' </summary>
    Private _ListBoxChanging As Boolean
    ''' <summary>
    ''' Set while the grid is driving the list box selection, and during repositioning, so
    ''' SelectedIndexChanged returns at once.
    ''' </summary>
    Private _GridRowChanging As Boolean

    ''' <summary>
    ''' True only inside the remove handlers; lets CellValidating skip the uniqueness error, because
    ''' the removed column's heading has just been added to the available table that
    ''' ColumnHeadingExists also searches.
    ''' </summary>
    Private _IsColumnBeingRemoved As Boolean

    ''' <summary>
    ''' Read by the caller after DialogResult OK; before a save it still holds the XML that was
    ''' loaded.
    ''' </summary>
    Public ReadOnly Property GridConfigXmlToSave() As String
        Get
            Return _MyResultConfigXML
        End Get
    End Property

#End Region

#Region "Constructor(s)"
    ''' <summary>
    ''' Only builds the controls; the data-loading overload chains here first so the controls exist
    ''' before they are bound.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    Public Sub New(ByVal resultType As CustomGridResultType, ByVal resultConfigXml As String, ByVal defaultConfigXml As String, ByVal customGridConfigXmlFileName As String, ByVal isAdminMode As Boolean)

        Me.New()

        _IsAdminMode = isAdminMode

        _MyResultType = resultType
        _MyResultConfigXML = resultConfigXml
        ' In admin mode the caller's config is ignored and editing starts from the default.
        If _IsAdminMode Then
            _MyResultConfigXML = defaultConfigXml
        End If
        _MyDefaultConfigXML = defaultConfigXml
        _MyCustomGridConfigXMLFileName = customGridConfigXmlFileName

        ' Order matters: both documents must be parsed before any populate call, the drop-down
        ' datasets must exist before they are assigned to the grid columns, and the grid is filled
        ' last so its combo columns already have their lists. Passing True makes each populate
        ' method create its table schema once.
        LoadXml()

        PopulateAvailableColumns(True)
        PopulateSelectedColumns(True)

        ConfigureGridDropDownDataSource()

        AssignGridDropDownDataSource()

        PopulateGrid(True)

    End Sub

#End Region

#Region "Helpers"
    ''' <summary>
    ''' Reparses both documents from current state; called at construction and again by Restore
    ''' after _MyResultConfigXML is swapped for the default. Setting XmlResolver to Nothing stops
    ''' external references such as DTDs from being fetched while parsing. A malformed string or a
    ''' missing file throws to the caller.
    ''' </summary>
    Private Sub LoadXml()
        _MyConfigXmlDOM = New XmlDocument
        _MyConfigXmlDOM.XmlResolver = Nothing

        _MyConfigMetadataXmlDOM = New XmlDocument
        _MyConfigMetadataXmlDOM.XmlResolver = Nothing

        _MyConfigXmlDOM.LoadXml(_MyResultConfigXML)
        _MyConfigMetadataXmlDOM.Load(_MyCustomGridConfigXMLFileName)
    End Sub

    Private Sub AssignGridDropDownDataSource()

        ' The value stored in each combo cell comes from the table's name or value column, and the
        ' text shown comes from its format column.
        TypeColumn.DataSource = _TypesDataSet.Tables("Type")
        TypeColumn.DisplayMember = "format"
        TypeColumn.ValueMember = "name"

        AlignmentColumn.DataSource = _AlignmentDataSet.Tables("Align")
        AlignmentColumn.DisplayMember = "format"
        AlignmentColumn.ValueMember = "value"

        SortedColumn.DataSource = _SortingDataSet.Tables("Sort")
        SortedColumn.DisplayMember = "format"
        SortedColumn.ValueMember = "value"

    End Sub

    Private Sub ConfigureGridDropDownDataSource()

        ' Each query's matched elements become a DataSet whose table names come from the child
        ' element names, which is why Tables("Type") is read from this set and
        ' Tables("DisplayFormat") from the per-type sets.
        _TypesDataSet = GetDataSetFromXml("/GridConfig/MetaData/Types")
        _StringFormatDataSet = GetDataSetFromXml("/GridConfig/MetaData/Types/Type[@name='System.String']")
        _NumberFormatDataSet = GetDataSetFromXml("/GridConfig/MetaData/Types/Type[@name='System.Int32']")
        _DateFormatDataSet = GetDataSetFromXml("/GridConfig/MetaData/Types/Type[@name='System.DateTime']")
        _BooleanFormatDataSet = GetDataSetFromXml("/GridConfig/MetaData/Types/Type[@name='System.Boolean']")

        _AlignmentDataSet = GetDataSetFromXml("/GridConfig/MetaData/Alignment")
        _SortingDataSet = GetDataSetFromXml("/GridConfig/MetaData/Sorting")

    End Sub

    ''' <summary>
    ''' Concatenates the outer XML of every node matching XPathExpr and lets DataSet.ReadXml infer a
    ''' schema from it: repeated child elements become a table named after the element, and their
    ''' attributes become columns. For example, a Types element holding several Type elements yields
    ''' a table "Type" whose name and format columns the Type combo column binds to.
    ''' </summary>
    Private Function GetDataSetFromXml(ByVal XPathExpr As String) As DataSet

        Dim XmlBuilder As New StringBuilder
        Dim ds As New DataSet

        For Each xn As XmlNode In _MyConfigMetadataXmlDOM.DocumentElement.SelectNodes(XPathExpr)
            XmlBuilder.Append(xn.OuterXml)
        Next

        ds.ReadXml(New System.IO.StringReader(XmlBuilder.ToString()))

        Return ds

    End Function

    ''' <summary>
    ''' Fills the editable grid from config columns with visible='true' that are not hidden for this
    ''' result. True creates the eight-column schema once; False only empties the rows, so the
    ''' existing binding and grid columns stay. Every row is accepted as it is added, so the loaded
    ''' state counts as unchanged and FormClosing prompts only after the user alters something.
    ''' </summary>
    Private Sub PopulateGrid(ByVal CreateColumns As Boolean)

        If CreateColumns Then
            _MyColumnsAndFormatDataSet.Tables.Add(New DataTable("ColumnsAndFormatTable"))
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("ColumnName")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Heading")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Type")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Format")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Alignment")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Width")
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("Sorted")
            ' Typed as Int32 so sorting is numeric: orders 2 and 10 sort as 2, 10 rather than as
            ' the text "10", "2".
            _MyColumnsAndFormatDataSet.Tables(0).Columns.Add("DisplayOrder", GetType(Int32))
        Else
            _MyColumnsAndFormatDataSet.Clear()
        End If

        ColumnHeadingsAndFormatDataGridView.DataSource = _MyColumnsAndFormatDataSet.Tables(0)


        For Each xn As XmlNode In _MyConfigXmlDOM.DocumentElement.SelectNodes("/GridColumns/ConfigurableColumns/Column[@visible='true']")
            If Not IsColumnHidden(xn.Attributes("name").Value) Then
                ' Header, width, sort and displayorder come from the Column element; type,
                ' displayformat and align come from its first child, which Save writes as the
                ' Format element. A missing attribute makes .Value throw NullReferenceException.
                _MyColumnsAndFormatDataSet.Tables(0).Rows.Add(xn.Attributes("name").Value, xn.Attributes("header").Value, xn.FirstChild.Attributes("type").Value, xn.FirstChild.Attributes("displayformat").Value, xn.FirstChild.Attributes("align").Value, xn.Attributes("width").Value, xn.Attributes("sort").Value, xn.Attributes("displayorder").Value)
                _MyColumnsAndFormatDataSet.AcceptChanges()

            End If
        Next

        _MyColumnsAndFormatDataSet.Tables(0).DefaultView.Sort = "displayorder"

        ColumnHeadingsAndFormatDataGridView.AutoGenerateColumns = True
        ' The raw column name stays in the table for lookups but is not shown in the grid.
        ColumnHeadingsAndFormatDataGridView.Columns("ColumnName").Visible = False

    End Sub

    ''' <summary>
    ''' Fills the available table and its list box with config columns marked visible='false',
    ''' skipping hidden ones.
    ''' </summary>
    Private Sub PopulateAvailableColumns(ByVal CreateColumns As Boolean)

        If CreateColumns Then
            _AvailableColumnsDataset.Tables.Add(New DataTable("AvailableColumns"))
            _AvailableColumnsDataset.Tables(0).Columns.Add("ColumnName")
            _AvailableColumnsDataset.Tables(0).Columns.Add("ColumnHeading")
            _AvailableColumnsDataset.Tables(0).Columns.Add("ColumnHeadingAndName")
            _AvailableColumnsDataset.Tables(0).Columns.Add("Type")
            _AvailableColumnsDataset.Tables(0).Columns.Add("Format")
            _AvailableColumnsDataset.Tables(0).Columns.Add("Alignment")
            _AvailableColumnsDataset.Tables(0).Columns.Add("Width")
            _AvailableColumnsDataset.Tables(0).Columns.Add("Sorted")
            _AvailableColumnsDataset.Tables(0).Columns.Add("DisplayOrder", GetType(Int32))

            ' Items can only be cleared before DataSource is set, because a bound list box rejects
            ' direct changes to Items; the False path clears the table instead.
            AvailableColumnsListBox.Items.Clear()
        Else
            _AvailableColumnsDataset.Clear()
        End If

        For Each xn As XmlNode In _MyConfigXmlDOM.DocumentElement.SelectNodes("/GridColumns/ConfigurableColumns/Column[@visible='false']")
            If Not IsColumnHidden(xn.Attributes("name").Value) Then
                ' The display text joins heading and name: header "Amount" and name "amt" give
                ' "Amount <amt>". Other handlers rebuild this exact text to match list items to
                ' grid rows.
                _AvailableColumnsDataset.Tables(0).Rows.Add(xn.Attributes("name").Value, xn.Attributes("header").Value, xn.Attributes("header").Value & " <" & xn.Attributes("name").Value & ">", xn.FirstChild.Attributes("type").Value, xn.FirstChild.Attributes("displayformat").Value, xn.FirstChild.Attributes("align").Value, xn.Attributes("width").Value, xn.Attributes("sort").Value, xn.Attributes("displayorder").Value)

            End If
        Next

        ' Alphabetical by display text; the sort applies to the DefaultView that the list box
        ' binds to.
        _AvailableColumnsDataset.Tables(0).DefaultView.Sort = "ColumnHeadingAndName"
        AvailableColumnsListBox.DataSource = _AvailableColumnsDataset.Tables(0)
        AvailableColumnsListBox.DisplayMember = "ColumnHeadingAndName"
        AvailableColumnsListBox.ValueMember = "ColumnName"

    End Sub

    ''' <summary>
    ''' Same pattern as PopulateAvailableColumns but for visible='true' columns, giving the same
    ''' rows that PopulateGrid puts in the grid table.
    ''' </summary>
    Private Sub PopulateSelectedColumns(ByVal CreateColumns As Boolean)

        If CreateColumns Then
            _SelectedColumnsDataset.Tables.Add(New DataTable("SelectedColumns"))
            _SelectedColumnsDataset.Tables(0).Columns.Add("ColumnName")
            _SelectedColumnsDataset.Tables(0).Columns.Add("ColumnHeading")
            _SelectedColumnsDataset.Tables(0).Columns.Add("ColumnHeadingAndName")
            _SelectedColumnsDataset.Tables(0).Columns.Add("Type")
            _SelectedColumnsDataset.Tables(0).Columns.Add("Format")
            _SelectedColumnsDataset.Tables(0).Columns.Add("Alignment")
            _SelectedColumnsDataset.Tables(0).Columns.Add("Width")
            _SelectedColumnsDataset.Tables(0).Columns.Add("Sorted")
            _SelectedColumnsDataset.Tables(0).Columns.Add("DisplayOrder", GetType(Int32))

            SelectedColumnsListBox.Items.Clear()
        Else
            _SelectedColumnsDataset.Clear()
        End If

        For Each xn As XmlNode In _MyConfigXmlDOM.DocumentElement.SelectNodes("/GridColumns/ConfigurableColumns/Column[@visible='true']")
            If Not IsColumnHidden(xn.Attributes("name").Value) Then
                _SelectedColumnsDataset.Tables(0).Rows.Add(xn.Attributes("name").Value, xn.Attributes("header").Value, xn.Attributes("header").Value & " <" & xn.Attributes("name").Value & ">", xn.FirstChild.Attributes("type").Value, xn.FirstChild.Attributes("displayformat").Value, xn.FirstChild.Attributes("align").Value, xn.Attributes("width").Value, xn.Attributes("sort").Value, xn.Attributes("displayorder").Value)
            End If

        Next

        ' Sorting by displayorder keeps the list index order equal to the grid order.
        _SelectedColumnsDataset.Tables(0).DefaultView.Sort = "displayorder"
        SelectedColumnsListBox.DataSource = _SelectedColumnsDataset.Tables(0)
        SelectedColumnsListBox.DisplayMember = "ColumnHeadingAndName"
        SelectedColumnsListBox.ValueMember = "ColumnName"

    End Sub

    ''' <summary>
    ''' Looks up the metadata's hidden list for this result's integer id and reports whether
    ''' columnName is in it. Hidden columns never appear in either list or in the grid, but Save
    ''' copies them back unchanged. Each call reruns the XPath query.
    ''' </summary>
    Private Function IsColumnHidden(ByVal columnName As String) As Boolean

        Dim xn As XmlNode

        For Each xn In _MyConfigMetadataXmlDOM.DocumentElement.SelectNodes("/GridConfig/HiddenColumns/Result[@resultId='" & Convert.ToInt32(_MyResultType).ToString & "']/Column")
            If xn.Attributes("name").Value = columnName Then
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Checks a proposed heading against every grid row except RowIndexToSkip (the row being
    ''' edited), then against all available columns, ignoring case and surrounding spaces, so "
    ''' Amount " clashes with "amount". Including the available list means a removed column can
    ''' later be re-added without creating a duplicate heading.
    ''' </summary>
    Private Function ColumnHeadingExists(ByVal NewColumnName As String, ByVal RowIndexToSkip As Integer) As Boolean
        Dim HeadingExists As Boolean = False

        For Each row As DataGridViewRow In ColumnHeadingsAndFormatDataGridView.Rows
            If row.Index <> RowIndexToSkip AndAlso _
                String.Equals(row.Cells("HeadingColumn").Value.ToString.ToLower.Trim, NewColumnName.ToLower.Trim) Then
                HeadingExists = True
                Exit For
            End If
        Next

        If Not HeadingExists Then
            For Each row As DataRow In _AvailableColumnsDataset.Tables(0).Rows
                If String.Equals(row("ColumnHeading").ToString.ToLower.Trim, NewColumnName.ToLower.Trim) Then
                    HeadingExists = True
                    Exit For
                End If
            Next
        End If

        Return HeadingExists

    End Function

#End Region

#Region "Event Handlers and Other procedures"

    Private Sub AddAllButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddAllButton.Click
        If AvailableColumnsListBox.Items.Count > 0 AndAlso MessageBox.Show("Do you wish to add all available columns?", "Add all available columns?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim drv As DataRowView, i As Integer, iMax As Integer = 0
            i = 1
            ' Compute returns DBNull for an empty table, so iMax stays 0 and numbering starts at
            ' 1.
            If _SelectedColumnsDataset.Tables(0).Compute("Max(DisplayOrder)", String.Empty) IsNot DBNull.Value Then
                iMax = CType(_SelectedColumnsDataset.Tables(0).Compute("Max(DisplayOrder)", String.Empty), Integer)
            End If

            ' Added columns are appended after the current maximum in list order: with a maximum
            ' of 4 and three available columns, they receive 5, 6 and 7.
            For Each drv In AvailableColumnsListBox.Items
                _SelectedColumnsDataset.Tables(0).Rows.Add(drv.Row("ColumnName").ToString, drv.Row("ColumnHeading").ToString, drv.Row("ColumnHeadingAndName").ToString, drv.Row("Type").ToString, drv.Row("Format").ToString, drv.Row("Alignment").ToString, drv.Row("Width").ToString, drv.Row("Sorted").ToString, iMax + i)
                ' The row must already be in the selected table, because AddItemToGrid copies it
                ' from there.
                AddItemToGrid(drv.Row("ColumnName").ToString)
                i = i + 1
            Next
            ' New grid rows need their Format cell's list set for their type.
            ReassignFormatColumn()
            ' Cleared only after the loop, since the list box items being enumerated are views of
            ' these rows.
            _AvailableColumnsDataset.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub RemoveAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllButton.Click
        If SelectedColumnsListBox.Items.Count > 0 AndAlso MessageBox.Show("Do you wish to remove all columns?", "Remove all columns?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim drv As DataRowView
            _IsColumnBeingRemoved = True
            For Each drv In SelectedColumnsListBox.Items

                ' Returned columns get sort "none" and order 0, the same values Save writes for
                ' unselected columns.
                _AvailableColumnsDataset.Tables(0).Rows.Add(drv.Row("ColumnName").ToString, drv.Row("ColumnHeading").ToString, drv.Row("ColumnHeadingAndName").ToString, drv.Row("Type").ToString, drv.Row("Format").ToString, drv.Row("Alignment").ToString, drv.Row("Width").ToString, "none", 0)
            Next
            ' The flag is still set while the grid rows go, so any heading validation this
            ' triggers skips the uniqueness error.
            _MyColumnsAndFormatDataSet.Tables(0).Rows.Clear()
            _SelectedColumnsDataset.Tables(0).Rows.Clear()
            _IsColumnBeingRemoved = False
        End If

    End Sub

    Private Sub AddSelectedButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddSelectedButton.Click
        If AvailableColumnsListBox.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim i As Integer
        ' Names are gathered first and rows removed afterwards, because SelectedItems is a view
        ' over the available rows and removing them inside the loop would change it.
        Dim RowsToRemove As New List(Of String)
        Dim iMax As Integer = 0
        i = 1
        If _SelectedColumnsDataset.Tables(0).Compute("Max(DisplayOrder)", String.Empty) IsNot DBNull.Value Then
            iMax = CType(_SelectedColumnsDataset.Tables(0).Compute("Max(DisplayOrder)", String.Empty), Integer)
        End If

        Dim drv As DataRowView
        For Each drv In AvailableColumnsListBox.SelectedItems
            _SelectedColumnsDataset.Tables(0).Rows.Add(drv.Row("ColumnName").ToString, drv.Row("ColumnHeading").ToString, drv.Row("ColumnHeadingAndName").ToString, drv.Row("Type").ToString, drv.Row("Format").ToString, drv.Row("Alignment").ToString, drv.Row("Width").ToString, drv.Row("Sorted").ToString, iMax + i)
            i = i + 1
            RowsToRemove.Add(drv.Row("ColumnName").ToString)
        Next

        Dim s As String
        For Each s In RowsToRemove
            ' Select filters by name and the first match is removed, then its copy in the selected
            ' table is pushed into the grid.
            _AvailableColumnsDataset.Tables(0).Rows.Remove(_AvailableColumnsDataset.Tables(0).Select("ColumnName='" & s & "'")(0))
            AddItemToGrid(s)
        Next
        ReassignFormatColumn()
    End Sub

    Private Sub RemoveSelectedButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveSelectedButton.Click
        If SelectedColumnsListBox.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        _IsColumnBeingRemoved = True
        Dim RowsToRemove As New List(Of String)

        Dim drv As DataRowView
        For Each drv In SelectedColumnsListBox.SelectedItems
            _AvailableColumnsDataset.Tables(0).Rows.Add(drv.Row("ColumnName").ToString, drv.Row("ColumnHeading").ToString, drv.Row("ColumnHeadingAndName").ToString, drv.Row("Type").ToString, drv.Row("Format").ToString, drv.Row("Alignment").ToString, drv.Row("Width").ToString, "none", 0)
            ' Names are collected for the same reason as in AddSelectedButton_Click: SelectedItems
            ' views the rows about to be removed.
            RowsToRemove.Add(drv.Row("ColumnName").ToString)
        Next

        Dim s As String
        For Each s In RowsToRemove
            _SelectedColumnsDataset.Tables(0).Rows.Remove(_SelectedColumnsDataset.Tables(0).Select("ColumnName='" & s & "'")(0))
            ' Each grid row is removed by name, so the grid and the selected table keep the same
            ' set of columns.
            RemoveItemFromGrid(s)
        Next

        ' Renumbers both tables 1..n in display order, closing the gaps left by removed columns so
        ' the ±1 neighbour lookup in MoveUp/MoveDown finds a row.
        ReassignDisplayOrderForSelectedColumns()
        ReassignFormatColumn()
        _IsColumnBeingRemoved = False
    End Sub

    ''' <summary>
    ''' Select returns an array, so changing DisplayOrder inside each loop does not reorder the rows
    ''' being walked. The two tables end up with matching numbers only because they hold the same
    ''' columns in the same relative order.
    ''' </summary>
    Private Sub ReassignDisplayOrderForSelectedColumns()

        Dim iDisplayOrder As Integer = 1
        For Each drChildRows As DataRow In _SelectedColumnsDataset.Tables(0).Select(String.Empty, "DisplayOrder ASC")
            drChildRows.Item("DisplayOrder") = iDisplayOrder
            iDisplayOrder = iDisplayOrder + 1
        Next

        iDisplayOrder = 1
        For Each dr As DataRow In _MyColumnsAndFormatDataSet.Tables(0).Select(String.Empty, "DisplayOrder ASC")
            dr.Item("DisplayOrder") = iDisplayOrder
            iDisplayOrder = iDisplayOrder + 1
        Next

    End Sub

    Private Sub RemoveItemFromGrid(ByVal ColumnName As String)

        ' Throws if no grid row has that name, since indexing an empty Select result fails.
        _MyColumnsAndFormatDataSet.Tables(0).Rows.Remove(_MyColumnsAndFormatDataSet.Tables(0).Select("ColumnName='" & ColumnName & "'")(0))

    End Sub

    ''' <summary>
    ''' Copies a selected-table row into the grid table, leaving out the combined display text. The
    ''' DisplayOrder string is converted back to Int32 by the typed column. The new row counts as a
    ''' change, so closing will prompt.
    ''' </summary>
    Private Sub AddItemToGrid(ByVal ItemToAdd As String)

        Dim dr As DataRow
        dr = _SelectedColumnsDataset.Tables(0).Select("ColumnName='" & ItemToAdd & "'")(0)
        If dr IsNot Nothing Then
            _MyColumnsAndFormatDataSet.Tables(0).Rows.Add(dr("ColumnName").ToString, dr("ColumnHeading").ToString, dr("Type").ToString, dr("Format").ToString, dr("Alignment").ToString, dr("Width").ToString, dr("Sorted").ToString, dr("DisplayOrder").ToString)

        End If

    End Sub

    ''' <summary>
    ''' Builds the new GridColumns XML by hand. Only if that finishes does it store the XML, accept
    ''' the grid changes and close with OK. On any exception the message is shown, the dialog stays
    ''' open and _MyResultConfigXML keeps its previous value.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        If _MyColumnsAndFormatDataSet.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Please select at least one column for the configuration", "Save configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim writerSettings = New XmlWriterSettings()

        writerSettings.Encoding = System.Text.Encoding.UTF8
        writerSettings.ConformanceLevel = ConformanceLevel.Auto
        writerSettings.Indent = True
        writerSettings.NewLineHandling = Xml.NewLineHandling.Entitize

        Dim sb As New StringBuilder

        Try
            ' WriteRaw bypasses the writer's escaping, so only headings are escaped here
            ' (SecurityElement.Escape turns & < > " ' into entities); other values are written as
            ' stored. The output follows the layout the populate methods read: Column elements
            ' whose first child is Format.
            Using writer As XmlWriter = XmlWriter.Create(sb, writerSettings)
                writer.WriteRaw("<GridColumns resultId=""" & Convert.ToInt32(_MyResultType).ToString & """ resultType=""" & _MyResultType.ToString & """>")

                writer.Flush()
                writer.WriteRaw("<ConfigurableColumns>")

                writer.Flush()
                ' ToTable copies the view in its sorted order, so visible columns are written by
                ' ascending DisplayOrder; the sort is cleared afterwards.
                _MyColumnsAndFormatDataSet.Tables(0).DefaultView.Sort = "DisplayOrder ASC"

                For Each dr As DataRow In _MyColumnsAndFormatDataSet.Tables(0).DefaultView.ToTable.Rows
                    writer.WriteRaw("<Column name=""" & dr("ColumnName") & """ header=""" & System.Security.SecurityElement.Escape(dr("Heading").ToString) & """ width=""" & dr("Width") & """ sort=""" & dr("Sorted").ToString.ToLower & """ visible=""" & "true" & """ displayorder=""" & dr("DisplayOrder") & """>")
                    writer.WriteRaw("<Format type=""" & dr("Type") & """ displayformat=""" & dr("Format") & """ align=""" & dr("Alignment") & """/>")
                    writer.WriteRaw("</Column>")
                    writer.Flush()
                Next

                _MyColumnsAndFormatDataSet.Tables(0).DefaultView.Sort = String.Empty
                ' Available columns are written as unselected, with sort none and display order 0.
                For Each dr As DataRow In _AvailableColumnsDataset.Tables(0).Rows
                    writer.WriteRaw("<Column name=""" & dr("ColumnName") & """ header=""" & System.Security.SecurityElement.Escape(dr("ColumnHeading").ToString) & """ width=""" & dr("Width") & """ sort=""" & "none" & """ visible=""" & "false" & """ displayorder=""" & "0" & """>")
                    writer.WriteRaw("<Format type=""" & dr("Type") & """ displayformat=""" & dr("Format") & """ align=""" & dr("Alignment") & """/>")
                    writer.WriteRaw("</Column>")
                    writer.Flush()
                Next

                Dim nodeLoader As XmlElement = _MyConfigMetadataXmlDOM.DocumentElement
                Dim _ColumnsXmlDOM As XmlElement = _MyConfigXmlDOM.DocumentElement
                ' Hidden columns for this result are copied unchanged from the loaded config, so
                ' editing never drops them; a hidden name with no matching config column is
                ' skipped.
                For Each xn As XmlNode In nodeLoader.SelectNodes("/GridConfig/HiddenColumns/Result[@resultId='" & Convert.ToInt32(_MyResultType).ToString & "']/Column")
                    Dim xmlPath As String = "/GridColumns/ConfigurableColumns/Column[@name='" & xn.Attributes("name").Value & "']"
                    Dim column As XmlNode = _ColumnsXmlDOM.SelectSingleNode(xmlPath)
                    If column IsNot Nothing Then
                        writer.WriteRaw(column.OuterXml)
                        writer.Flush()
                    End If
                Next
                writer.WriteRaw("</ConfigurableColumns>")

                writer.Flush()
                writer.WriteRaw("</GridColumns>")
                writer.Flush()
                writer.Close()
            End Using

            _MyResultConfigXML = sb.ToString()

            ' Marks the grid rows as unchanged so the FormClosing prompt about lost changes is not
            ' shown when Me.Close runs just below. The grid is unbound first: Mono's grid writes
            ' its current cell back into the row when the accept resets the rows, which marked the
            ' row changed again.
            ColumnHeadingsAndFormatDataGridView.DataSource = Nothing
            _MyColumnsAndFormatDataSet.AcceptChanges()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Error occurred while saving configuration. Error details as below :" & vbCrLf & vbCrLf & ex.Message, "Save configuration failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the single selected column with the one ordered just above it. It exits when nothing
    ''' is selected, when the first item is selected, or when several items are selected.
    ''' </summary>
    Private Sub MoveUpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        Dim currentListBoxIndex As Integer
        Dim currentDisplayOrder As Integer
        Dim newDisplayOrder As Integer
        Dim selectedListBoxItem As DataRowView
        Dim strSelectedItem As String

        If SelectedColumnsListBox.SelectedIndex <= 0 Then
            Exit Sub
        End If
        If SelectedColumnsListBox.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        strSelectedItem = SelectedColumnsListBox.SelectedValue.ToString

        selectedListBoxItem = CType(SelectedColumnsListBox.SelectedItem, DataRowView)
        currentDisplayOrder = CType(selectedListBoxItem.Row("DisplayOrder"), Integer)

        newDisplayOrder = currentDisplayOrder - 1
        ' The neighbour is updated before the selected row; in the other order two rows would
        ' briefly share newDisplayOrder and the lookup could pick the selected row. Example:
        ' selected at 3, the row at 2 becomes 3, then the selected row becomes 2.
        _SelectedColumnsDataset.Tables(0).Select("DisplayOrder=" & newDisplayOrder)(0).Item("DisplayOrder") = currentDisplayOrder
        _SelectedColumnsDataset.Tables(0).Select("ColumnName='" & strSelectedItem & "'")(0).Item("DisplayOrder") = newDisplayOrder

        ' The list view re-sorts on DisplayOrder, so the selection is moved to follow the item to
        ' its new index.
        currentListBoxIndex = SelectedColumnsListBox.SelectedIndex
        SelectedColumnsListBox.SetSelected(currentListBoxIndex, False)
        SelectedColumnsListBox.SetSelected(currentListBoxIndex - 1, True)

        ' Copies the new orders into the grid table, whose sorted view then moves the grid row as
        ' well.
        Me.RepositionItemsInGrid()

        ReassignFormatColumn()

    End Sub

    ''' <summary>
    ''' Mirror of MoveUp: exits when nothing is selected, the last item is selected, or several are
    ''' selected, then swaps with the row at the next order.
    ''' </summary>
    Private Sub MoveDownButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        Dim currentListBoxIndex As Integer
        Dim currentDisplayOrder As Integer
        Dim newDisplayOrder As Integer

        Dim selectedListBoxItem As DataRowView
        Dim strSelectedItem As String

        If SelectedColumnsListBox.SelectedIndex = -1 _
            Or SelectedColumnsListBox.SelectedIndex = (SelectedColumnsListBox.Items.Count - 1) Then
            Exit Sub
        End If
        If SelectedColumnsListBox.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        strSelectedItem = SelectedColumnsListBox.SelectedValue.ToString

        selectedListBoxItem = CType(SelectedColumnsListBox.SelectedItem, DataRowView)
        currentDisplayOrder = CType(selectedListBoxItem.Row("DisplayOrder"), Integer)

        newDisplayOrder = currentDisplayOrder + 1
        ' Same ordering reason as in MoveUp: the neighbour at current+1 takes the current order
        ' first.
        _SelectedColumnsDataset.Tables(0).Select("DisplayOrder=" & newDisplayOrder)(0).Item("DisplayOrder") = currentDisplayOrder
        _SelectedColumnsDataset.Tables(0).Select("ColumnName='" & strSelectedItem & "'")(0).Item("DisplayOrder") = newDisplayOrder

        currentListBoxIndex = SelectedColumnsListBox.SelectedIndex
        SelectedColumnsListBox.SetSelected(currentListBoxIndex, False)
        SelectedColumnsListBox.SetSelected(currentListBoxIndex + 1, True)

        Me.RepositionItemsInGrid()

        ReassignFormatColumn()

    End Sub

    ''' <summary>
    ''' Copies each list item's DisplayOrder onto the grid row with the same name. Both sync flags
    ''' are raised so the row and selection changes caused by the grid re-sorting do not feed back
    ''' into the list box.
    ''' </summary>
    Private Sub RepositionItemsInGrid()
        Dim strColumnName As String = String.Empty
        Dim newDisplayOrder As Integer = 0

        _ListBoxChanging = True
        _GridRowChanging = True

        For Each drv As DataRowView In SelectedColumnsListBox.Items
            strColumnName = drv.Row("ColumnName").ToString
            ' The string is converted back to Integer by implicit conversion.
            newDisplayOrder = drv.Row("DisplayOrder").ToString
            _MyColumnsAndFormatDataSet.Tables(0).Select("ColumnName='" & strColumnName & "'")(0).Item("DisplayOrder") = newDisplayOrder

        Next
        _ListBoxChanging = False
        _GridRowChanging = False

    End Sub

    Private Sub ColumnHeadingsAndFormatDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColumnHeadingsAndFormatDataGridView.CellEndEdit

        ' Clears any message left by CellValidating once editing ends.
        ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    ''' <summary>
    ''' Validates heading and width edits before they are committed; setting e.Cancel keeps the user
    ''' in the cell.
    ''' </summary>
    Private Sub ColumnHeadingsAndFormatDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColumnHeadingsAndFormatDataGridView.CellValidating

        If ColumnHeadingsAndFormatDataGridView.Columns(e.ColumnIndex).Name = "HeadingColumn" Then
            If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = "Column heading must not be empty"
                MessageBox.Show(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText, "Column heading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            Else
                If ColumnHeadingExists(e.FormattedValue.ToString(), e.RowIndex) Then

                    If Not _IsColumnBeingRemoved Then
                        ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = "Column heading must be unique. A column with that heading already exists in the selected or available columns list!"
                        MessageBox.Show(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText, "Column heading", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If

                End If
            End If

        ElseIf ColumnHeadingsAndFormatDataGridView.Columns(e.ColumnIndex).Name = "WidthColumn" Then

            Try
                If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                    ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = "Column width must not be empty"
                    MessageBox.Show(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText, "Column width", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If

                ' IsNumeric accepts text such as "1.5", which Convert.ToInt32 then rejects with
                ' FormatException, caught below with the same message; "0" or "-3" fail the
                ' positive check.
                If Not IsNumeric(e.FormattedValue.ToString()) OrElse Convert.ToInt32(e.FormattedValue.ToString()) <= 0 Then
                    ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = "Column width must numeric and greater than 0"
                    MessageBox.Show(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText, "Column width", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If

            Catch expt As FormatException
                ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText = "Column width must numeric and greater than 0"
                MessageBox.Show(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).ErrorText, "Column width", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Keeps at most one column sorted, and keeps the list text in step with heading edits.
    ''' </summary>
    Private Sub ColumnHeadingsAndFormatDataGridView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColumnHeadingsAndFormatDataGridView.CellValueChanged

        Dim strListBoxItemText As String
        If e.RowIndex > -1 Then
            If e.ColumnIndex = ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells("SortedColumn").ColumnIndex Then
                Dim currentRowIndexToSkip = e.RowIndex
                ' Choosing a sort on one row resets every other row to "none". Those resets fire
                ' this handler again, but with "none", so nothing cascades.
                If ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "none" Then
                    For Each row As DataGridViewRow In ColumnHeadingsAndFormatDataGridView.Rows
                        If row.Index <> currentRowIndexToSkip AndAlso row.Cells("SortedColumn").Value <> "none" Then
                            row.Cells("SortedColumn").Value = "none"
                        End If
                    Next
                End If
            ElseIf e.ColumnIndex = ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells("HeadingColumn").ColumnIndex Then

                ' Compares against the selected list item, which RowEnter keeps on the edited row,
                ' and rewrites the selected table's display text: renaming "Amount" to "Total" on
                ' column amt gives "Total <amt>".
                strListBoxItemText = CType(SelectedColumnsListBox.SelectedItem, DataRowView).Row("ColumnHeadingAndName").ToString
                Dim strGridViewRowText As String = ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & " <" & ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(0).Value & ">"

                If strListBoxItemText <> strGridViewRowText Then
                    _SelectedColumnsDataset.Tables(0).Select("ColumnName='" & ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(0).Value & "'")(0).Item("ColumnHeadingAndName") = strGridViewRowText
                End If
            End If
        End If

    End Sub

    Private Sub ColumnHeadingsAndFormatDataGridView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnHeadingsAndFormatDataGridView.CurrentCellDirtyStateChanged
        Dim CurrentCellPoint = ColumnHeadingsAndFormatDataGridView.CurrentCellAddress
        ' Commits the sort combo at once, so CellValueChanged runs as soon as a value is picked
        ' rather than when the cell is left.
        If CurrentCellPoint.X = ColumnHeadingsAndFormatDataGridView.Rows(ColumnHeadingsAndFormatDataGridView.CurrentCellAddress.Y).Cells("SortedColumn").ColumnIndex And ColumnHeadingsAndFormatDataGridView.IsCurrentCellDirty Then
            ColumnHeadingsAndFormatDataGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Left empty so the grid's default error dialog is not shown, for example when a stored value
    ''' is not in a combo list.
    ''' </summary>
    Private Sub ColumnHeadingsAndFormatDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ColumnHeadingsAndFormatDataGridView.DataError
    End Sub

    ''' <summary>
    ''' Selects the list item whose text starts with this row's "heading &lt;name&gt;", unless the
    ''' list box caused the row change. FindString is a case-insensitive prefix match and returns -1
    ''' when nothing matches, which leaves the list with no selection.
    ''' </summary>
    Private Sub ColumnHeadingsAndFormatDataGridView_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColumnHeadingsAndFormatDataGridView.RowEnter

        If _ListBoxChanging Then
            Exit Sub
        End If

        _GridRowChanging = True
        SelectedColumnsListBox.ClearSelected()
        SelectedColumnsListBox.SelectedIndex = SelectedColumnsListBox.FindString(ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(1).Value & " <" & ColumnHeadingsAndFormatDataGridView.Rows(e.RowIndex).Cells(0).Value & ">")
        _GridRowChanging = False

    End Sub

    ''' <summary>
    ''' Gives one row's Format cell the list of formats for its type, because the choices differ by
    ''' type; each list is the DisplayFormat table inferred from that type's metadata. For a type
    ''' outside the four cases, the cell keeps its previous source.
    ''' </summary>
    Private Sub CreateCurrentRowFormatColumn(ByVal ColumnType As String, ByVal CurrentRowIndex As Int32)

        Dim formatDropDown As DataGridViewComboBoxCell = ColumnHeadingsAndFormatDataGridView.Rows(CurrentRowIndex).Cells("FormatColumn")

        Select Case ColumnType
            Case "System.String"
                formatDropDown.DataSource = _StringFormatDataSet.Tables("DisplayFormat")
            Case "System.DateTime"
                formatDropDown.DataSource = _DateFormatDataSet.Tables("DisplayFormat")
            Case "System.Boolean"
                formatDropDown.DataSource = _BooleanFormatDataSet.Tables("DisplayFormat")
            Case "System.Int32"
                formatDropDown.DataSource = _NumberFormatDataSet.Tables("DisplayFormat")
        End Select

        formatDropDown.DisplayMember = "format"
        formatDropDown.ValueMember = "value"

    End Sub

    ''' <summary>
    ''' Drops references to the datasets and documents once the dialog has closed.
    ''' </summary>
    Private Sub GridConfiguration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        _AvailableColumnsDataset = Nothing
        _SelectedColumnsDataset = Nothing
        _MyColumnsAndFormatDataSet = Nothing

        _TypesDataSet = Nothing
        _StringFormatDataSet = Nothing
        _NumberFormatDataSet = Nothing
        _DateFormatDataSet = Nothing
        _BooleanFormatDataSet = Nothing

        _AlignmentDataSet = Nothing
        _SortingDataSet = Nothing

        _MyConfigXmlDOM = Nothing
        _MyConfigMetadataXmlDOM = Nothing

    End Sub

    ''' <summary>
    ''' Asks before closing only when the grid table has changes not yet accepted, and answering No
    ''' cancels the close. Cancel and the window's own close button both come through here.
    ''' </summary>
    Private Sub CustomGridConfigurator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If _MyColumnsAndFormatDataSet.HasChanges Then
            e.Cancel = MessageBox.Show("Are you sure you wish to exit the configuration? All changes will be lost.", "Close configuration", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No

        End If

    End Sub

    ''' <summary>
    ''' Format lists are assigned once the form loads, and the result type's id and name are shown.
    ''' Restore is hidden in admin mode, where the dialog already starts from the default.
    ''' </summary>
    Private Sub GridConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ReassignFormatColumn()

        IdValueLabel.Text = Convert.ToInt32(_MyResultType).ToString
        NameValueLabel.Text = _MyResultType.ToString

        If _IsAdminMode Then
            RestoreButton.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Refreshes each grid row's Format list from its Type value. It stops at the first row whose
    ''' type is Nothing, so rows after that one keep their old lists.
    ''' </summary>
    Private Sub ReassignFormatColumn()
        Dim currentType As String
        For Each row As DataGridViewRow In ColumnHeadingsAndFormatDataGridView.Rows
            currentType = row.Cells("TypeColumn").Value
            If currentType Is Nothing Then
                Exit Sub
            End If
            CreateCurrentRowFormatColumn(currentType, row.Index)
        Next
    End Sub

    ''' <summary>
    ''' Moves the grid to the row matching the chosen list item, unless the grid caused the change.
    ''' The grid scrolls only if that row is off screen. Setting CurrentCell raises RowEnter, which
    ''' returns early because _ListBoxChanging is set.
    ''' </summary>
    Private Sub SelectedColumnsListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectedColumnsListBox.SelectedIndexChanged
        Dim strGridViewRowText As String

        If _GridRowChanging Then Exit Sub

        _ListBoxChanging = True

        For Each gridRow As DataGridViewRow In ColumnHeadingsAndFormatDataGridView.Rows
            strGridViewRowText = gridRow.Cells(1).Value & " <" & gridRow.Cells(0).Value & ">"
            If SelectedColumnsListBox.Text.IndexOf(strGridViewRowText) > -1 Then
                Dim firstRow As Int32 = ColumnHeadingsAndFormatDataGridView.FirstDisplayedScrollingRowIndex
                If firstRow >= 0 And Not gridRow.Displayed Then
                    ColumnHeadingsAndFormatDataGridView.FirstDisplayedScrollingRowIndex = gridRow.Index
                End If
                gridRow.Selected = True
                ColumnHeadingsAndFormatDataGridView.CurrentCell = gridRow.Cells("HeadingColumn")
                Exit For
            End If
        Next
        _ListBoxChanging = False
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' After confirmation, replaces the working XML with the default and reloads everything in
    ''' place, passing False so the existing tables, bindings and grid columns are reused.
    ''' GridConfigXmlToSave then returns the default XML until a save replaces it.
    ''' </summary>
    Private Sub RestoreButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreButton.Click

        If MessageBox.Show("Are you sure you wish to revert to the default configuration?", "Restore configuration", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            _MyResultConfigXML = _MyDefaultConfigXML
            LoadXml()
            PopulateAvailableColumns(False)

            _MyColumnsAndFormatDataSet.Clear()
            PopulateSelectedColumns(False)

            PopulateGrid(False)
            ' The rebuilt grid rows need their Format lists assigned again.
            ReassignFormatColumn()

        End If

    End Sub
#End Region

End Class
