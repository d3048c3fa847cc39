' Shows either an object of type T or an XML file as a tree of element names and text values, and
' can export that tree to a temporary CSV or XML file opened with its associated program. When
' built from an object, the object is serialized with XmlSerializer into the shared XmlDocument,
' which then feeds the tree and both exports. The property grid edits the object, and Save
' re-serializes it and rebuilds the tree. When built from or loaded with a file, the edit tab is
' removed, and whether that tab is present later decides what saving writes.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Windows.Forms
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization

Public Class GenericDataForm(Of T)

#Region "Globals"
    ''' <summary>
    ''' The single document behind the tree, the CSV export and the XML export; every loader
    ''' replaces its content before FillTreeView runs.
    ''' </summary>
    Dim _XDocument As New XmlDocument With {.XmlResolver = Nothing}
    Dim _CSVResults As System.Text.StringBuilder
    Dim _Xmlfile As String
    Dim _isTreeViewExpanded As Boolean
    Dim _data As T
    Dim _cancelintegration As Boolean = False

    ''' <summary>
    ''' Stays False unless the form was closed through the cancel button.
    ''' </summary>
    Public Function CancelIntegration() As Boolean
        Return _cancelintegration
    End Function
#End Region

#Region "Constructors"
    Private Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' No object backs a file, so the edit tab is removed; its absence is what
    ''' ButtonSaveReturnedData_Click checks to save this document instead of _data.
    ''' </summary>
    Public Sub New(XmlFile As String)
        InitializeComponent()
        _XDocument.Load(XmlFile)
        _Xmlfile = XmlFile
        FillTreeView()
        TabControl1.TabPages.Remove(TabPageEdit)
    End Sub

    Public Sub New(ByRef Data As T)
        InitializeComponent()
        innerload(Data)
    End Sub

    Private Sub innerload(ByRef Data As T)
        _data = Data
        Me.PropertyGrid1.SelectedObject = _data
        LoadXmlDocument()
        FillTreeView()
    End Sub

    ''' <summary>
    ''' Closing the writer flushes its buffered text into the memory stream; without it ToArray
    ''' could return incomplete XML. The bytes are decoded as UTF-8, StreamWriter's default
    ''' encoding.
    ''' </summary>
    Private Sub LoadXmlDocument()

        Dim serializer As New XmlSerializer(GetType(T))
        Dim stream = New MemoryStream()
        Dim writer = New StreamWriter(stream)
        serializer.Serialize(writer, _data)
        writer.Close()
        _XDocument.LoadXml(Encoding.UTF8.GetString(stream.ToArray()))
    End Sub
#End Region

#Region "Common stuff"

    ''' <summary>
    ''' Only the root is expanded, so its direct children show and deeper levels stay collapsed.
    ''' </summary>
    Private Sub FillTreeView()
        TreeView1.Nodes.Clear()
        Dim TreeNode = New TreeNode(_XDocument.DocumentElement.Name)
        FillTreeNodes(_XDocument.DocumentElement.ChildNodes, TreeNode)
        TreeView1.Nodes.Add(TreeNode)
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.Nodes(0).Expand()
        End If

    End Sub

    ''' <summary>
    ''' An element whose first child is text becomes a leaf such as "Id = 5" for
    ''' &lt;Id&gt;5&lt;/Id&gt;. Every other node, including an empty element, becomes a named node,
    ''' and the method recurses into its children.
    ''' </summary>
    Private Sub FillTreeNodes(NodeList As XmlNodeList, TreeNode As TreeNode)

        For Each Node As XmlNode In NodeList
            If Node.HasChildNodes AndAlso Node.FirstChild.NodeType = XmlNodeType.Text Then
                TreeNode.Nodes.Add(Node.Name + " = " + Node.InnerText)
            Else
                Dim childTreeNode = New TreeNode(Node.Name)
                TreeNode.Nodes.Add(childTreeNode)
                FillTreeNodes(Node.ChildNodes, childTreeNode)
            End If
        Next
    End Sub

#End Region

#Region "Convert To Csv"
    ''' <summary>
    ''' The .tmp extension is swapped for .csv so Process.Start opens the file with the program
    ''' associated with CSV files.
    ''' </summary>
    Private Sub ConvertToCSV()
        _CSVResults = New System.Text.StringBuilder
        FillConvertToCSV(_XDocument.DocumentElement.ChildNodes, _XDocument.DocumentElement.Name)
        Dim csvFileName = My.Computer.FileSystem.GetTempFileName().Replace(".tmp", ".csv")
        My.Computer.FileSystem.WriteAllText(csvFileName, _CSVResults.ToString(), False)

        System.Diagnostics.Process.Start(csvFileName)


    End Sub

    ''' <summary>
    ''' Each text-valued element gives one "path,value" row, with the path built from element names
    ''' joined by dots. Commas in the value become spaces, so root Data with
    ''' &lt;Customer&gt;&lt;Name&gt;A, B&lt;/Name&gt;&lt;/Customer&gt; yields "Data.Customer.Name,A
    ''' B".
    ''' </summary>
    Private Sub FillConvertToCSV(NodeList As XmlNodeList, Prefix As String)

        For Each Node As XmlNode In NodeList
            If Node.HasChildNodes AndAlso Node.FirstChild.NodeType = XmlNodeType.Text Then
                _CSVResults.Append(Prefix).Append(".").Append(Node.Name).Append(",").Append(Node.InnerText.Replace(",", " ")).AppendLine()
            Else
                FillConvertToCSV(Node.ChildNodes, Prefix & "." & Node.Name)
            End If
        Next

    End Sub

#End Region

#Region "Convert To XML"
    Private Sub toXML()
        ' This also replaces _Xmlfile, so the temp file becomes the form's current file path.
        _Xmlfile = My.Computer.FileSystem.GetTempFileName().Replace(".tmp", ".xml")
        _XDocument.Save(_Xmlfile)

        System.Diagnostics.Process.Start(_Xmlfile)
    End Sub

#End Region

    Private Sub ToolStripButtonToCSV_Click(sender As Object, e As EventArgs) Handles ToolStripButtonToCSV.Click
        ConvertToCSV()
    End Sub

    Private Sub ToolStripButtonToXml_Click(sender As Object, e As EventArgs) Handles ToolStripButtonToXml.Click
        toXML()
    End Sub

    ''' <summary>
    ''' The flag flips after the change, so the button text always names the next action.
    ''' </summary>
    Private Sub ToolStripButtonExpand_Click(sender As Object, e As EventArgs) Handles ToolStripButtonToggleTreeviewExpandState.Click

        TreeView1.BeginUpdate()
        If _isTreeViewExpanded Then
            TreeView1.CollapseAll()
            ToolStripButtonToggleTreeviewExpandState.Text = "Expand TreeView"
        Else
            TreeView1.ExpandAll()
            ToolStripButtonToggleTreeviewExpandState.Text = "Collapse TreeView"
        End If
        TreeView1.EndUpdate()
        _isTreeViewExpanded = Not _isTreeViewExpanded
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Save stays disabled until the grid reports an edit.
        ToolStripButtonSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The tree and exports reflect grid edits only after this re-serialization.
    ''' </summary>
    Private Sub ToolStripButtonSave_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSave.Click
        ToolStripButtonSave.Enabled = False
        _data = PropertyGrid1.SelectedObject
        LoadXmlDocument()
        FillTreeView()

    End Sub

    ''' <summary>
    ''' The chosen file is read twice: as an IntergrationReturnedData handed to
    ''' IntegrationsDiagnostics with loadSavedData set, and as raw XML for the tree.
    ''' </summary>
    Private Sub LoadSavedDataButton_Click(sender As Object, e As EventArgs) Handles ButtonLoadSavedData.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "XML files (*.xml)|*.xml"
        ofd.Multiselect = False
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim data As New GalnoRix.Intergration.IntergrationReturnedData
            data = data.LoadFromXMLfile(Of GalnoRix.Intergration.IntergrationReturnedData)(ofd.FileName)
            IntegrationsDiagnostics.ReturnedData = data
            IntegrationsDiagnostics.loadSavedData = True
            _XDocument.Load(ofd.FileName)
            _Xmlfile = ofd.FileName
            FillTreeView()
            TabControl1.TabPages.Remove(TabPageEdit)
        End If
    End Sub

    Private Sub ButtonSaveReturnedData_Click(sender As Object, e As EventArgs) Handles ButtonSaveReturnedData.Click
        Dim ofd As New SaveFileDialog
        ofd.Filter = "XML files (*.xml)|*.xml"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The edit tab is present only when the form was built from an object and no file has
            ' since been loaded.
            If TabControl1.TabPages.Contains(TabPageEdit) Then
                Dim ser = New XmlSerializer(GetType(T))
                Dim sw As New StreamWriter(ofd.FileName)
                ser.Serialize(sw, _data)
                sw.Close()
            Else
                ' The tree shows a loaded file rather than _data, so that document is written.
                _XDocument.Save(ofd.FileName)
            End If
        End If
    End Sub

    Private Sub ToolStripButtonCancel_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCancel.Click
        ' The flag is set before closing, so a caller that reads CancelIntegration after the form
        ' closes sees True.
        _cancelintegration = True
        Me.Close()
    End Sub
End Class
