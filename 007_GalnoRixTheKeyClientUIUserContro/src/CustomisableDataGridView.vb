Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Xml

''' <summary>
''' Hosts a DataGridView and a message panel inside the panel passed to ShowResults. It applies
''' per-user column settings from XML and reports layout changes only after the grid has been
''' entered.
''' </summary>
Public Class CustomisableDataGridView
    Implements ICustomisableGrid, IDisposable

#Region " Component Designer generated code "

    Private WithEvents _MyDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents _MyCustomiseColumnsLinkLabel As System.Windows.Forms.LinkLabel
    Private WithEvents _MySearchLabel As System.Windows.Forms.Label
    Private WithEvents _MyResultsLabel As System.Windows.Forms.Label
    Private WithEvents _MyMessagePanel As System.Windows.Forms.Panel

#End Region

#Region " Member variables "

    Private _MyResultContainer As System.Windows.Forms.Control
    Private _MyResultDataSet As System.Data.DataSet
    Private _MyResultType As CustomGridResultType
    Private _MySearchLabelText As String = String.Empty
    Private _MyCustomiseLabelText As String = "Click here to customise the result set"
    Private _MyResultsLabelText As String = "records found."

    Private _MyUserRef As String = String.Empty
    Private _MyResultsConfigXML As String = String.Empty
    Private _MyCustomGridConfigXMLFileName As String = String.Empty
    Private _MyGridContextMenu As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' Starts True and is set back to True by every ShowResults call. The grid's Enter
    ''' handler clears it, as does the end of ShowResults when the grid already has focus, so
    ''' width, order and sort changes made while settings are applied raise no change events.
    ''' </summary>
    Private _IsGridLoading As Boolean = True
    Private _AllowConfig As Boolean = True

#End Region

#Region " Disposal logic "

    ' To detect redundant calls 
    Private disposedValue As Boolean = False
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    Public Sub New()

        Me._MyDataGridView = New System.Windows.Forms.DataGridView
        With Me._MyDataGridView
            ' Columns are rebuilt from the bound table on every rebind.
            .AutoGenerateColumns = True
            .RowHeadersVisible = False
            .AllowUserToResizeColumns = True
            ' Users cannot edit cells; only code can.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AllowUserToOrderColumns = True
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .Dock = DockStyle.Fill
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .MultiSelect = False
            ' A click selects the whole row, which SelectedRows (GetValueFromGrid and the
            ' callers) reads; the clicked row stays selected after the mouse is released.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        End With

        Me._MyCustomiseColumnsLinkLabel = New LinkLabel
        With Me._MyCustomiseColumnsLinkLabel
            .Text = Me._MyCustomiseLabelText
            .AutoSize = True
            .Dock = DockStyle.Left
        End With

        Me._MySearchLabel = New Label
        With Me._MySearchLabel
            .Text = Me._MySearchLabelText
            .AutoSize = True
            .Dock = DockStyle.Left
        End With

        Me._MyResultsLabel = New Label
        With Me._MyResultsLabel
            ' blank for now. will be set when populated
            .AutoSize = True
            .Dock = DockStyle.Left
        End With

        Me._MyMessagePanel = New Panel
        With Me._MyMessagePanel
            .Dock = DockStyle.Top
            .Height = 30
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .Margin = New Padding(3, 10, 3, 10)
        End With

    End Sub

#Region " Events "

    ''' <summary>
    ''' Raised when single row is clicked
    ''' </summary>
    ''' <param name="rowIndex"></param>
    ''' <param name="dataRow"></param>
    ''' <remarks></remarks>
    Public Event GridRowClicked(ByVal rowIndex As Integer, ByVal dataRow As DataRow) Implements ICustomisableGrid.GridRowClicked

    ''' <summary>
    ''' Raised when single row is double-clicked
    ''' </summary>
    ''' <param name="rowIndex"></param>
    ''' <param name="dataRow"></param>
    ''' <remarks></remarks>
    Public Event GridRowDoubleClicked(ByVal rowIndex As Integer, ByVal dataRow As DataRow) Implements ICustomisableGrid.GridRowDoubleClicked

    ''' <summary>
    ''' Raised when "Customise Columns" link is clicked
    ''' </summary>
    ''' <param name="resultType"></param>
    ''' <remarks></remarks>
    Public Event CustomiseColumnsClicked(ByVal resultType As CustomGridResultType) Implements ICustomisableGrid.CustomiseColumnsClicked

    ''' <summary>
    ''' Raised when custom grid configuration is updated by a user
    ''' </summary>
    ''' <param name="resultType"></param>
    ''' <param name="configXML"></param>
    ''' <remarks></remarks>
    Public Event GridConfigUpdated(ByVal resultType As CustomGridResultType, ByVal configXML As String) Implements ICustomisableGrid.GridConfigUpdated

    ''' <summary>
    ''' Raised when column is moved to different position in the grid
    ''' </summary>
    ''' <param name="resultType"></param>
    ''' <param name="columnName"></param>
    ''' <param name="displayOrder"></param>
    ''' <remarks></remarks>
    Public Event GridColumnDisplayOrderChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal displayOrder As Integer) Implements ICustomisableGrid.GridColumnDisplayOrderChanged

    ''' <summary>
    ''' Raised when grid sorting order is changed
    ''' </summary>
    ''' <param name="resultType"></param>
    ''' <param name="columnName"></param>
    ''' <param name="sortOrder"></param>
    ''' <remarks></remarks>
    Public Event GridColumnSortingChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal sortOrder As String) Implements ICustomisableGrid.GridColumnSortingChanged

    ''' <summary>
    ''' Raised when grid column width is changed
    ''' </summary>
    ''' <param name="resultType"></param>
    ''' <param name="columnName"></param>
    ''' <param name="columnWidth"></param>
    ''' <remarks></remarks>
    Public Event GridColumnWidthChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal columnWidth As Integer) Implements ICustomisableGrid.GridColumnWidthChanged

    ''' <summary>
    ''' Raised when formatting is required to be done at cellLevel
    ''' </summary>
    ''' <param name="rowIndex"></param>
    ''' <param name="columnIndex"></param>
    ''' <param name="cellValue"></param>
    ''' <remarks></remarks>
    Public Event GridCellFormatting(ByVal rowIndex As Integer, ByVal columnIndex As Integer, ByVal cellValue As Object) Implements ICustomisableGrid.GridCellFormatting

#End Region

#Region " Properties "

    ''' <summary>
    ''' Text that appears on custom grid
    ''' to enable/disable grid configuration
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property CustomiseLabelText() As String Implements ICustomisableGrid.CustomiseLabelText
        Get
            Return Me._MyCustomiseLabelText
        End Get
        Set(ByVal value As String)
            ' Only the stored text changes. The link label picks it up on the next ShowResults
            ' call.
            Me._MyCustomiseLabelText = value
        End Set
    End Property

    ''' <summary>
    ''' Text that appears on custom grid 
    ''' to show/hide search results summary
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property SearchLabelText() As String Implements ICustomisableGrid.SearchLabelText
        Get
            Return Me._MySearchLabelText
        End Get
        Set(ByVal value As String)
            ' Only the stored text changes. The search label picks it up on the next
            ' ShowResults call.
            Me._MySearchLabelText = value
        End Set
    End Property

    ''' <summary>
    ''' Text that appears on custom grid firstResults label control
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property ResultsLabelText() As String Implements ICustomisableGrid.ResultsLabelText
        Get
            Return Me._MyResultsLabelText
        End Get
        Set(ByVal value As String)
            ' Only the stored text changes. The results label picks it up on the next
            ' ShowResults call.
            Me._MyResultsLabelText = value
        End Set
    End Property

    ''' <summary>
    ''' Is customisation allowed
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Property AllowConfig() As Boolean Implements ICustomisableGrid.AllowConfig
        Get
            Return Me._AllowConfig
        End Get
        Set(ByVal value As Boolean)
            Me._AllowConfig = value
        End Set
    End Property

    ''' <summary>
    ''' Available only after ShowResults
    ''' Careful to Cast before use into DataGridView
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Object</remarks>
    Public ReadOnly Property CustomisedDataView() As Object Implements ICustomisableGrid.CustomisedDataView
        Get
            ' Returns the same grid instance on every call. It is placed in a container only
            ' by ShowResults.
            Return Me._MyDataGridView
        End Get
    End Property

#End Region

#Region " Subs and methods "

    ''' <summary>
    ''' Configures custom grid based on config XML settings
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigureCustomGrid()

        Dim _ConfigColumnName As String
        Dim _VisibilityFlag As Boolean
        Dim _ResultXml As XmlDocument = New XmlDocument
        Dim _CustomGridXml As XmlDocument = New XmlDocument
        ' Both loads throw on malformed XML, and Load also throws if the file cannot be
        ' opened. ShowResults only calls this method when both the string and the file name
        ' are non-empty.
        _ResultXml.LoadXml(Me._MyResultsConfigXML)
        _CustomGridXml.Load(Me._MyCustomGridConfigXMLFileName)

        Dim _ParentNode As XmlNode = _ResultXml.DocumentElement

        'Set all column visibility to false by default
        Dim _CurrentColumn As DataGridViewColumn
        ' Everything is hidden first, so any column not named in ConfigurableColumns stays
        ' hidden.
        For Each _CurrentColumn In Me._MyDataGridView.Columns
            _CurrentColumn.Visible = False
        Next

        'Update column visibility as per preference
        Dim _ColumnNode As Xml.XmlNode
        _VisibilityFlag = False
        _ConfigColumnName = String.Empty

        For Each _ColumnNode In _ParentNode.SelectNodes("/GridColumns/ConfigurableColumns/Column")
            ' The XPath is absolute, so it is evaluated from the document root. Every Column
            ' needs "name" and "visible". A visible one also needs "header", "width", "sort",
            ' "displayorder" and a Format child. A missing attribute fails with a
            ' NullReferenceException on .Value.
            _ConfigColumnName = _ColumnNode.Attributes("name").Value
            ' The comparison is case-sensitive: only "true" shows the column, and "True" hides
            ' it.
            _VisibilityFlag = (_ColumnNode.Attributes("visible").Value = "true")
            ' Names in the XML that match no generated column are skipped.
            If Me._MyDataGridView.Columns(_ConfigColumnName) IsNot Nothing Then
                Me._MyDataGridView.Columns(_ConfigColumnName).Visible = _VisibilityFlag

                If _VisibilityFlag Then
                    Me._MyDataGridView.Columns(_ConfigColumnName).HeaderText = _ColumnNode.Attributes("header").Value
                    ' CInt throws on non-numeric text. The grid rejects a width below the
                    ' column's MinimumWidth.
                    Me._MyDataGridView.Columns(_ConfigColumnName).Width = CInt(_ColumnNode.Attributes("width").Value)
                    If _ColumnNode.Attributes("sort").Value = "asc" Then
                        ' Sort orders by one column and replaces any earlier sort, so the last
                        ' visible column marked asc or desc wins. Any other value leaves the
                        ' sort alone.
                        Me._MyDataGridView.Sort(Me._MyDataGridView.Columns(_ConfigColumnName), System.ComponentModel.ListSortDirection.Ascending)
                    ElseIf _ColumnNode.Attributes("sort").Value = "desc" Then
                        Me._MyDataGridView.Sort(Me._MyDataGridView.Columns(_ConfigColumnName), System.ComponentModel.ListSortDirection.Descending)
                    End If
                    ' Setting DisplayIndex shifts the other columns, so final positions depend
                    ' on the order of the XML nodes. Values must be from 0 to Columns.Count -
                    ' 1 or the grid throws.
                    Me._MyDataGridView.Columns(_ConfigColumnName).DisplayIndex = Convert.ToInt32(_ColumnNode.Attributes("displayorder").Value)
                    Me.FormatCustomGridCell(_ConfigColumnName, _ColumnNode.SelectSingleNode("Format"))
                End If

            End If
        Next

        'Update column visibility for non-configurable columns
        _ParentNode = _CustomGridXml.DocumentElement
        Dim _ResultIndex As Integer
        Dim _Column As XmlNode

        _ResultIndex = CInt(Me._MyResultType)
        ' This runs after the per-user pass, so a column listed here stays hidden even when
        ' the user's XML marks it visible. The id is the enum's integer value; a member with
        ' value 3 selects Result[@resultId='3'].
        For Each _Column In _ParentNode.SelectNodes("/GridConfig/HiddenColumns/Result[@resultId='" & _ResultIndex.ToString & "']/Column")
            If Me._MyDataGridView.Columns(_Column.Attributes("name").Value) IsNot Nothing Then
                Me._MyDataGridView.Columns(_Column.Attributes("name").Value).Visible = False
            End If
        Next

        _ResultXml = Nothing
        _CustomGridXml = Nothing

    End Sub

    ''' <summary>
    ''' Formats given column in Result
    ''' </summary>
    ''' <param name="columnName">string</param>
    ''' <param name="columnFormatNode">XML Node</param>
    ''' <remarks></remarks>
    Private Sub FormatCustomGridCell(ByVal columnName As String, ByVal columnFormatNode As XmlNode)

        Dim _ColumnHorizontalAlignment As String
        Dim _CellFormat As String

        ' The Format node and both attributes must exist, or this throws.
        _ColumnHorizontalAlignment = columnFormatNode.Attributes("align").Value
        _CellFormat = columnFormatNode.Attributes("displayformat").Value

        ' Any other alignment value leaves the column's current alignment unchanged.
        Select Case _ColumnHorizontalAlignment
            Case "left"
                Me._MyDataGridView.Columns(columnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Case "right"
                Me._MyDataGridView.Columns(columnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Case "center"
                Me._MyDataGridView.Columns(columnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End Select

        If _CellFormat = "none" Then
            Me._MyDataGridView.Columns(columnName).DefaultCellStyle.Format = String.Empty
        Else
            ' Any value other than "none" is used as a .NET format string. For example, "N2"
            ' shows 1234.5 as 1,234.50 in an English culture.
            Me._MyDataGridView.Columns(columnName).DefaultCellStyle.Format = _CellFormat
        End If

    End Sub

    ''' <summary>
    ''' Display customise options and return button clicked
    ''' </summary>
    ''' <param name="resultType">CustomGridResultType</param>
    ''' <param name="resultConfigXml">String</param>
    ''' <param name="defaultConfigXml">String</param>
    ''' <param name="customGridConfigXmlFileName">String</param>
    ''' <remarks></remarks>
    Public Sub ShowConfig(ByVal resultType As CustomGridResultType, ByVal resultConfigXml As String, ByVal defaultConfigXml As String, ByVal customGridConfigXmlFileName As String, ByVal isAdminMode As Boolean) Implements ICustomisableGrid.ShowConfig

        If Me._AllowConfig = False Then
            MessageBox.Show("Current settings do not allow configuration.", "Grid configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If isAdminMode Then
            ' In admin mode the stored XML becomes the default, so the comparison below is
            ' made against the default. The results are not redisplayed afterwards.
            Me._MyResultsConfigXML = defaultConfigXml
        End If

        Dim _CustomGridConfigurator As CustomGridConfigurator = New CustomGridConfigurator(resultType, resultConfigXml, defaultConfigXml, customGridConfigXmlFileName, isAdminMode)
        If Me._AllowConfig Then
            _CustomGridConfigurator.SaveButton.Text = "Save"
        Else
            _CustomGridConfigurator.SaveButton.Text = "OK"
        End If

        Dim _DialogResult As DialogResult = _CustomGridConfigurator.ShowDialog()
        If _DialogResult = Windows.Forms.DialogResult.OK Then

            If Me._AllowConfig = True Then
                ' An ordinal string comparison. GridConfigUpdated is raised only when the
                ' returned XML differs, but the results are still redisplayed either way.
                If String.Equals(Me._MyResultsConfigXML, _CustomGridConfigurator.GridConfigXmlToSave) = False Then
                    Me._MyResultsConfigXML = _CustomGridConfigurator.GridConfigXmlToSave
                    RaiseEvent GridConfigUpdated(resultType, Me._MyResultsConfigXML)
                End If
            Else
                Me._MyResultsConfigXML = _CustomGridConfigurator.GridConfigXmlToSave
            End If

            If Not isAdminMode Then
                ' Rebinds using the state stored by the last ShowResults call, so ShowResults
                ' must have run first. This also sets the loading flag again.
                ShowResults(Me._MyResultContainer, Me._MyResultDataSet, Me._MyResultType, Me._MyUserRef, Me._MyResultsConfigXML, Me._MyCustomGridConfigXMLFileName, Me._MyGridContextMenu)
            End If
        End If
        _CustomGridConfigurator.Dispose()

    End Sub

    ''' <summary>
    ''' Bind data to a custom grid
    ''' </summary>
    ''' <param name="resultContainer">Panel as ByRef</param>
    ''' <param name="resultDataSet">Dataset as Byref</param>
    ''' <param name="resultType">CustomGridResultType</param>
    ''' <param name="userRef">String</param>
    ''' <param name="resultConfigXml">String</param>
    ''' <param name="customGridConfigXmlFileName">String</param>
    ''' <remarks></remarks>
    Public Sub ShowResults(ByRef resultContainer As System.Windows.Forms.Panel, ByRef resultDataSet As System.Data.DataSet, ByVal resultType As CustomGridResultType, ByVal userRef As String, ByVal resultConfigXml As String, ByVal customGridConfigXmlFileName As String, Optional ByRef gridContextMenu As System.Windows.Forms.ContextMenu = Nothing) Implements ICustomisableGrid.ShowResults

        Me._MyResultContainer = resultContainer
        Me._MyResultDataSet = resultDataSet
        Me._MyResultType = resultType
        Me._MyUserRef = userRef
        Me._MyResultsConfigXML = resultConfigXml
        Me._MyCustomGridConfigXMLFileName = customGridConfigXmlFileName
        Me._MyGridContextMenu = gridContextMenu
        Me._IsGridLoading = True

        ' The grid is added once and reused on later calls. Its Name is set only on that first
        ' add.
        If resultContainer.Controls.Contains(Me._MyDataGridView) = False Then
            Me._MyDataGridView.TabIndex = 1
            Me._MyDataGridView.Name = resultType.ToString
            resultContainer.Controls.Add(Me._MyDataGridView)
        End If

        ' A menu is attached only when the grid has none, so a different menu passed on a
        ' later call is not used.
        If Me._MyDataGridView.ContextMenu Is Nothing Then
            If Me._MyGridContextMenu IsNot Nothing Then
                Me._MyDataGridView.ContextMenu = Me._MyGridContextMenu
            End If
        End If

        ' Reset datasource since the datagridview configuration section effectively
        ' changes column names which in turn invalidates the existing mapping
        If Me._MyDataGridView.DataSource IsNot Nothing Then
            Me._MyDataGridView.DataSource = Nothing
        End If

        Me._MyDataGridView.DataSource = resultDataSet
        ' Binds to the first table only. A data set with no tables throws here.
        ' AutoGenerateColumns names the columns after the DataColumns, and those are the names
        ' the XML must match.
        Me._MyDataGridView.DataMember = resultDataSet.Tables(0).TableName

        ' An empty name, or one that names no file, is caught here. The file itself is opened in
        ' ConfigureCustomGrid.
        Dim configFileExists As Boolean = IO.File.Exists(customGridConfigXmlFileName)
        If Not configFileExists Then
            MessageBox.Show("File does not exist : '" & customGridConfigXmlFileName & _
                            "'" & vbCrLf & "Default results will be displayed." & vbCrLf & _
                            "Please contact Key support to fix this problem.", "Missing custom grid config file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Nothing in this class sets this back to True, so customisation stays off for
            ' this instance until a caller sets AllowConfig again.
            Me._AllowConfig = False
        End If

        ' resultConfigXml must not be Nothing, or .Length throws.
        If resultConfigXml.Length > 0 AndAlso configFileExists Then
            Me.ConfigureCustomGrid()
        Else
            'If config xml is not passed in, then by logic default config xml will not be loaded
            Me._AllowConfig = False
        End If

        ' Layout changes are reported again at once if the grid already has focus.
        If Me._MyDataGridView.ContainsFocus Then
            Me._IsGridLoading = False
        End If

        ' The panel is added after the grid. WinForms docks the last-added control first, so
        ' the panel takes the top edge and the grid fills what is left.
        If resultContainer.Controls.Contains(Me._MyMessagePanel) = False Then
            Me._MyMessagePanel.TabIndex = 0
            resultContainer.Controls.Add(Me._MyMessagePanel)
        End If

        If Me._AllowConfig Then
            Me._MyCustomiseColumnsLinkLabel.Text = Me._MyCustomiseLabelText
            If Me._MyMessagePanel.Controls.Contains(Me._MyCustomiseColumnsLinkLabel) = False Then
                ' The labels all dock Left, so the order they are added in decides their
                ' left-to-right order.
                Me._MyMessagePanel.Controls.Add(Me._MyCustomiseColumnsLinkLabel)
            End If
        Else
            If Me._MyMessagePanel.Controls.Contains(Me._MyCustomiseColumnsLinkLabel) Then
                Me._MyMessagePanel.Controls.Remove(Me._MyCustomiseColumnsLinkLabel)
            End If
        End If

        If Not Me._MyResultsLabelText.Equals(String.Empty) Then
            ' AllowUserToAddRows is False, so Rows.Count is the data row count. With 12 rows
            ' and the default text the label reads "12 records found."
            Me._MyResultsLabel.Text = Me._MyDataGridView.Rows.Count.ToString & Space(1) & Me._MyResultsLabelText
        End If
        If Not Me._MyMessagePanel.Controls.Contains(Me._MyResultsLabel) Then
            Me._MyMessagePanel.Controls.Add(Me._MyResultsLabel)
        End If


        ' The search label is added only for non-empty text. Clearing the text later leaves
        ' the label and its old text in place.
        If Me._MySearchLabelText <> String.Empty Then
            Me._MySearchLabel.Text = Me._MySearchLabelText
            If Not Me._MyMessagePanel.Controls.Contains(Me._MySearchLabel) Then
                Me._MyMessagePanel.Controls.Add(Me._MySearchLabel)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Used to get a value from datagridview.
    ''' Current index of returned value is by column name
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="fieldName"></param>
    ''' <returns>fieldName as Generic type</returns>
    ''' <remarks></remarks>
    Public Function GetValueFromGrid(Of T As IConvertible)(ByVal fieldName As String) As T Implements ICustomisableGrid.GetValueFromGrid

        Try
            ' Reads the first selected row. With no selected row, SelectedRows(0) throws.
            ' MultiSelect is off, so at most one row is selected.
            Return CType(Me._MyDataGridView.SelectedRows(0).Cells(fieldName).Value, T)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Used to get a value from datagridview.
    ''' Current index of returned value is by column index
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="fieldIndex"></param>
    ''' <returns>fieldName as Generic type</returns>
    ''' <remarks></remarks>
    Public Function GetValueFromGrid(Of T As IConvertible)(ByVal fieldIndex As Integer) As T Implements ICustomisableGrid.GetValueFromGrid

        Try
            Return CType(Me._MyDataGridView.SelectedRows(0).Cells(fieldIndex).Value, T)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

#Region " Events for the DataGridView "

    Private Sub _MyDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _MyDataGridView.CellClick
        If e.RowIndex > -1 Then
            ' The row is selected whole (SelectionMode), so SelectedRows holds it, which
            ' GetValueFromGrid depends on.
            Me._MyDataGridView.Rows(e.RowIndex).Selected = True
            ' RowIndex is -1 for the header row, which is ignored. .Row is late-bound; it
            ' works because rows bound to a DataTable have a DataRowView as their
            ' DataBoundItem.
            RaiseEvent GridRowClicked(e.RowIndex, CType(Me._MyDataGridView.Rows(e.RowIndex).DataBoundItem.Row, DataRow))
        End If
    End Sub

    Private Sub _MyDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _MyDataGridView.CellDoubleClick
        If e.RowIndex > -1 Then
            Me._MyDataGridView.Rows(e.RowIndex).Selected = True
            RaiseEvent GridRowDoubleClicked(e.RowIndex, CType(Me._MyDataGridView.Rows(e.RowIndex).DataBoundItem.Row, DataRow))
        End If
    End Sub

    Private Sub _MyDataGridView_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles _MyDataGridView.ColumnDisplayIndexChanged
        If Me._IsGridLoading Then Exit Sub
        If Me._AllowConfig Then
            RaiseEvent GridColumnDisplayOrderChanged(Me._MyResultType, e.Column.Name, e.Column.DisplayIndex)
        End If
    End Sub

    Private Sub _MyDataGridView_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles _MyDataGridView.ColumnWidthChanged
        If Me._IsGridLoading Then Exit Sub
        If Me._AllowConfig Then
            RaiseEvent GridColumnWidthChanged(Me._MyResultType, e.Column.Name, e.Column.Width)
        End If
    End Sub

    Private Sub _MyDataGridView_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles _MyDataGridView.Sorted
        If Me._IsGridLoading Then Exit Sub
        If Me._AllowConfig Then
            ' Any sort order other than Ascending is reported as "desc".
            Dim _SortOrder As String = CStr(IIf(Me._MyDataGridView.SortOrder.ToString = "Ascending", "asc", "desc"))
            RaiseEvent GridColumnSortingChanged(Me._MyResultType, Me._MyDataGridView.SortedColumn.Name, _SortOrder)
        End If
    End Sub

    Private Sub _MyDataGridView_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _MyDataGridView.Enter
        ' Clears the loading flag; ShowResults also clears it when the grid has focus. Layout
        ' changes made before the grid first gets focus are not reported.
        Me._IsGridLoading = False
    End Sub

    Private Sub _MyDataGridView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _MyDataGridView.MouseClick
        If Not Me._MyDataGridView.ContextMenu Is Nothing Then
            If e.Button = MouseButtons.Right Then
                ' The menu opens at the click point, in the grid's own coordinates.
                Me._MyDataGridView.ContextMenu.Show(Me._MyDataGridView, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub _MyDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _MyDataGridView.KeyDown
        Select Case e.KeyCode
            ' Keys.Enter and Keys.Return are the same key code. Enter is reported as a
            ' double-click on the current row.
            Case Keys.Enter, Keys.Return
                If Me._MyDataGridView.CurrentCell IsNot Nothing Then
                    RaiseEvent GridRowDoubleClicked(Me._MyDataGridView.CurrentCell.RowIndex, CType(Me._MyDataGridView.Rows(Me._MyDataGridView.CurrentCell.RowIndex).DataBoundItem.Row, DataRow))
                End If
                ' Marking the key handled stops the grid from also moving to the next row.
                e.Handled = True
        End Select
    End Sub

    Private Sub _MyDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles _MyDataGridView.CellFormatting
        If e.RowIndex > -1 Then
            ' Raised every time a cell is painted, so handlers should be quick. The value is
            ' passed ByVal, so handlers cannot change what the cell shows.
            RaiseEvent GridCellFormatting(e.RowIndex, e.ColumnIndex, e.Value)
        End If
    End Sub

    Private Sub _MyDataGridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _MyDataGridView.KeyUp
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                If Me._MyDataGridView.CurrentCell IsNot Nothing Then
                    ' Reports the row the arrow key moved to, using the same event as a mouse
                    ' click.
                    RaiseEvent GridRowClicked(Me._MyDataGridView.CurrentCell.RowIndex, CType(Me._MyDataGridView.Rows(Me._MyDataGridView.CurrentCell.RowIndex).DataBoundItem.Row, DataRow))
                End If
                e.Handled = True
        End Select
    End Sub

#End Region

#Region " Causes "

    ''' <summary>
    ''' Raises the Customise Columns Clicked event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub _MyCustomiseColumnsLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles _MyCustomiseColumnsLinkLabel.LinkClicked
        ' Only raises the event; the dialog itself is shown by ShowConfig.
        RaiseEvent CustomiseColumnsClicked(Me._MyResultType)
    End Sub

#End Region

End Class
