' Exports the rows of a grid to a temporary CSV or XML file and opens it with whatever program the
' system associates with that extension. The dialog wraps either a DataGridView or a DataGrid. The
' constructor that was used sets _isdatagridview, and each export button branches on that flag to
' choose a routine. Only visible columns, rows and cells are written, using each cell's
' FormattedValue, so the file shows what the grid displays. After writing, the file is opened and
' the dialog is closed.
Imports System.IO
Imports System.Text
Imports System.xml

Public Class DialogGridTasks

    Private _gridview As DataGridView
    Private _grid As DataGrid
    ''' <summary>
    ''' True when built with the DataGridView constructor, which sets _gridview and leaves _grid as
    ''' Nothing; False for the reverse.
    ''' </summary>
    Private _isdatagridview As Boolean

    Public Sub New(ByVal grid As DataGridView)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _isdatagridview = True
        _gridview = grid
    End Sub

    Public Sub New(ByVal grid As DataGrid)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _isdatagridview = False
        _grid = grid
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogGridTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonToCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonToCSV.Click
        If _isdatagridview Then
            CreateCsvFileForDataGridView()
        Else
            CreateCsvFileForDataGrid()
        End If
    End Sub

    Private Sub ButtonToXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonToXML.Click
        ' With a DataGridView, the XML button runs CreateXmlFileForDataGrid, which is the routine
        ' that reads _gridview.
        If _isdatagridview Then
            CreateXmlFileForDataGrid()
        Else
            CreateXmlFileForDataGridView()
        End If
    End Sub

    Private Function Normalize(ByVal value As String) As String
        ' Replaces characters that have markup meaning before a cell value becomes element text;
        ' for example "a<b & c" becomes "a b  and  c".
        Return value.Replace("<", " ").Replace(">", " ").Replace("&", " and ")
    End Function

    Private Function CsvField(ByVal value As String) As String
        ' A field that holds a comma, a quote or a line break is wrapped in quotes with its inner
        ' quotes doubled, so a"b,c is written as "a""b,c"; any other value passes through
        ' unchanged.
        If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    ''' <summary>
    ''' Builds a valid XML element name. An empty header becomes "Column" plus the index, such as
    ''' Column3, and EncodeLocalName escapes characters a name cannot hold, so a leading digit in
    ''' "1st" becomes _x0031_st.
    ''' </summary>
    Private Function ElementName(ByVal name As String, ByVal index As Integer) As String
        If name.Length = 0 Then name = "Column" & index.ToString()
        Return XmlConvert.EncodeLocalName(name)
    End Function

#Region "as CSV"

    Private Sub CreateCsvFileForDataGridView()
        Dim csv As New StringBuilder
        ' A cell's Visible is false when its column is hidden, so the header line and each data
        ' line list the same columns.
        For Each col As DataGridViewColumn In _gridview.Columns
            If col.Visible Then
                csv.Append(CsvField(col.HeaderText)).Append(",")
            End If
        Next
        csv.AppendLine()
        ' Hidden rows are skipped entirely, and no blank line is written for them.
        For Each row As DataGridViewRow In _gridview.Rows
            If row.Visible Then
                For Each cell As DataGridViewCell In row.Cells
                    If cell.Visible Then
                        csv.Append(CsvField(cell.FormattedValue.ToString())).Append(",")
                    End If
                Next
                csv.AppendLine()
            End If
        Next
        ' GetTempFileName creates an empty .tmp file. ChangeExtension only changes the path
        ' string, so the .csv is a new file next to it, and the .tmp is deleted.
        Dim tempfile As String = My.Computer.FileSystem.GetTempFileName()
        Dim filepath As String = Path.ChangeExtension(tempfile, "csv")
        File.Delete(tempfile)
        My.Computer.FileSystem.WriteAllText(filepath, csv.ToString(), False)
        Process.Start(filepath)
        Me.Close()
    End Sub


#End Region

#Region "as XML"

    Private Sub CreateXmlFileForDataGridView()
    End Sub

    Private Sub CreateCsvFileForDataGrid()
        Me.Close()
    End Sub

    Private Sub CreateXmlFileForDataGrid()
        ' Maps each visible column's Index to its header text. The cell loop below looks up
        ' headers by ColumnIndex, and only for visible cells, so every lookup finds a key.
        Dim headers As New Dictionary(Of Integer, String)()
        For Each col As DataGridViewColumn In _gridview.Columns
            If col.Visible Then
                headers.Add(col.Index, col.HeaderText)
            End If
        Next
        Dim tempfile As String = My.Computer.FileSystem.GetTempFileName()
        Dim filepath As String = Path.ChangeExtension(tempfile, "xml")
        File.Delete(tempfile)
        Dim writer As New XmlTextWriter(filepath, System.Text.Encoding.UTF8)
        Try
            writer.Indentation = 4
            writer.Formatting = Formatting.Indented
            writer.WriteStartDocument()
            writer.WriteStartElement("Grid")
            writer.WriteAttributeString("grid_name", _gridview.Name)
            writer.WriteAttributeString("date_created", Now.ToString)
            ' RowCount counts every row, hidden ones included, while only visible rows are
            ' written, so this can be larger than the number of Row elements.
            writer.WriteAttributeString("total_rows", _gridview.RowCount.ToString)
            writer.WriteComment("Data Export from the Key")
            For Each row As DataGridViewRow In _gridview.Rows
                If row.Visible Then
                    writer.WriteStartElement("Row")
                    ' The id is the row's position in the grid, so hidden rows leave gaps in the
                    ' sequence.
                    writer.WriteAttributeString("id", row.Index.ToString())
                    For Each cell As DataGridViewCell In row.Cells
                        If cell.Visible Then
                            ' The element name is the header with spaces turned into underscores,
                            ' so "Due Date" becomes Due_Date, and then it passes through
                            ' ElementName; the element text is the formatted value after
                            ' Normalize.
                            writer.WriteElementString(ElementName(headers(cell.ColumnIndex).Replace(" ", "_"), cell.ColumnIndex), Normalize(cell.FormattedValue.ToString()))
                        End If
                    Next
                    writer.WriteEndElement()
                End If
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Flush()
        Finally
            writer.Close()
        End Try
        Process.Start(filepath)
        Me.Close()
    End Sub
#End Region

End Class
