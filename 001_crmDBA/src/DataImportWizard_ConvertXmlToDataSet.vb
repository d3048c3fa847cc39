' Flattens an XML file into a one-row DataTable named XML_Data, with one column for each text
' value or attribute found. Process loads the document and resets the state, then ProcessNodeList
' walks the tree recursively and builds a column name from the element path. AddColumn creates and
' types each column and writes the value into the single shared row. An optional name list limits
' which element values are kept; HasColumn checks each name against it through the Shared
' _columnName.
Imports System.Xml

Public Class DataImportWizard_ConvertXmlToDataSet

#Region "Private Member Variables"

    Private _ReturnDataSet As DataSet
    Private _DataRow As DataRow
    Private _columnNames() As String
    Private Shared _columnName As String
    Private _renamedNames As New System.Collections.Generic.List(Of String)

#End Region

#Region "Public SUb and Functions"

    ''' <summary>
    ''' Convert the supplied Xml file into a flat DataSet.
    ''' </summary>
    ''' <param name="fileName" type="string">
    ''' <para>Name of the file to be processed</para>
    ''' </param>
    ''' <returns>Dataset out of Xml nodes</returns>
    Public Function Process(ByVal fileName As String) As System.Data.DataSet
        Return Process(fileName, New String() {})
    End Function

    Public Function Process(ByVal fileName As String, ByVal columnNames() As String) As System.Data.DataSet
        Dim doc As New XmlDocument
        ' The node list is taken before Load, but it is live, so it holds the loaded top-level
        ' nodes by the time it is walked.
        Dim NodeList As XmlNodeList = doc.ChildNodes

        ' Keeps the loader from fetching external resources such as DTDs.
        doc.XmlResolver = Nothing
        doc.Load(fileName)
        _ReturnDataSet = New DataSet()
        _ReturnDataSet.Tables.Add(New DataTable("XML_Data"))
        _renamedNames.Clear()

        _columnNames = columnNames

        ProcessNodeList(NodeList, String.Empty)

        Return _ReturnDataSet
    End Function

#End Region

#Region "Private Sub and Functions"

    Private Sub AddColumn(ByVal Name As String, ByVal Value As String, Optional ByVal Count As Integer = 0)
        ' Repeated names get numeric suffixes. The second "id" renames the existing column to
        ' "id1" and adds "id2". Later repeats are found in _renamedNames, so they start at 2 and
        ' count up on each clash, giving "id3".
        If Count = 0 AndAlso _renamedNames.Contains(Name) Then
            Count = 2
        End If
        Dim FullName As String = Name
        If Count > 0 Then
            FullName += Count.ToString
        End If

        Try
            ' A value that parses as a date makes a Date column; any other value makes a String
            ' column.
            If IsDate(Value) Then
                _ReturnDataSet.Tables(0).Columns.Add(FullName, GetType(Date))
            Else
                _ReturnDataSet.Tables(0).Columns.Add(FullName, GetType(String))
            End If
        Catch ex As DuplicateNameException
            If Count = 0 Then
                Try
                    _ReturnDataSet.Tables(0).Columns(Name).ColumnName = Name + "1"
                    _renamedNames.Add(Name)
                Catch exInner As DuplicateNameException
                End Try
                Count += 1
            End If
            Count += 1
            AddColumn(Name, Value, Count)
            Exit Sub
        End Try

        ' All columns share one row, which is created when the first column is added and kept in
        ' _DataRow.
        If _ReturnDataSet.Tables(0).Rows.Count = 0 Then
            _DataRow = _ReturnDataSet.Tables(0).NewRow
            _ReturnDataSet.Tables(0).Rows.Add(_DataRow)
        End If

        If FullName.Length > 0 Then
            _DataRow(FullName) = Value
        End If
    End Sub

    Private Sub ProcessNodeList(ByVal list As XmlNodeList, ByVal Prefix As String)
        Dim index As Integer
        For index = 0 To list.Count - 1
            Dim node As XmlNode = list(index)
            ' Only nodes that carry a value, such as text, are written; elements have none, and
            ' declarations and comments are skipped.
            If Not IsNothing(node.Value) AndAlso node.NodeType <> XmlNodeType.XmlDeclaration AndAlso node.NodeType <> XmlNodeType.Comment Then
                If _columnNames.Length > 0 Then
                    _columnName = Prefix
                    If (Array.Exists(_columnNames, AddressOf HasColumn)) Then
                        AddColumn(Prefix, node.Value)
                    End If
                Else
                    AddColumn(Prefix, node.Value)
                End If

            End If

            If Not IsNothing(node.Attributes) Then
                If node.Attributes.Count > 0 Then
                    Dim count As Integer
                    For count = 0 To node.Attributes.Count - 1
                        Dim attribute As XmlAttribute
                        attribute = node.Attributes.Item(count)
                        ' Attribute columns are named after the owning node's parent, not the
                        ' built path, and the name filter does not apply to them.
                        AddColumn(node.ParentNode.Name + "_" + attribute.Name, attribute.Value)
                    Next
                End If
            End If

            ' Traced example: with no declaration the document has one child, so
            ' <order><id>5</id><name>x</name></order> yields columns "id" and "name". With a
            ' declaration the document has two children, and the columns become "order_id" and
            ' "order_name".
            If list.Count = 1 Then
                If node.HasChildNodes Then
                    ProcessNodeList(node.ChildNodes, Prefix)
                End If
            ElseIf Prefix.Length = 0 Then
                If node.HasChildNodes Then
                    ProcessNodeList(node.ChildNodes, node.Name)
                End If
            Else
                If node.HasChildNodes Then
                    ProcessNodeList(node.ChildNodes, Prefix + "_" + node.Name)
                End If
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Predicate for Array.Exists that compares case-insensitively against the name stored in
    ''' _columnName just before the call.
    ''' </summary>
    Private Shared Function HasColumn(ByVal columnName As String) As Boolean

        Return String.Compare(columnName, _columnName, True) = 0

    End Function
End Class
