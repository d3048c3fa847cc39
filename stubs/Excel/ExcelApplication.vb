' Stand-in for the Excel program (a host program, not rebuilt), reached by late binding through
' CreateObject("Excel.Application") from 013_crmReports' ExcelReport. It holds only the members
' ExcelReport calls: workbooks of named sheets whose cells take values and formulas; SaveAs writes
' the workbook as an XML Spreadsheet 2003 file. Made visible, it shows each sheet's cells as a grid
' in a plain window; closing the window quits it. Formats, column widths and filters are accepted
' and not drawn.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Xml

Namespace Excel

    ''' <summary>
    ''' Keeps each workbook in memory as its sheets' sorted maps from row to column to value, filled
    ''' through Range, Cells and Formula and read back by SaveAs and by the grid that Visible
    ''' builds. Workbooks.Add must be called before Worksheets, because Active reads the last added
    ''' workbook and an empty list throws. Each workbook starts with one sheet, and later sheets go
    ''' before the active one. Quit drops every workbook, and closing the window calls it.
    ''' </summary>
    <ProgId("Excel.Application")> _
    Public Class Application
        Public DisplayAlerts As Boolean = True
        Public ScreenUpdating As Boolean = True
        Public UserControl As Boolean
        Public WindowState As Integer
        Private ReadOnly _Workbooks As New Workbooks
        Private _Window As Form

        ''' <summary>
        ''' Made visible, Excel shows its workbooks in a window, a tab a sheet in tab order, and
        ''' leaves the program to go on; closing the window quits Excel.
        ''' </summary>
        Public Property Visible() As Boolean
            Get
                Return _Window IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting Visible to False does nothing here, unlike Excel, which hides its
                ' window. A second True also leaves the open window's tabs as they were when it
                ' first opened.
                If Not value OrElse _Window IsNot Nothing Then Return
                _Window = New Form With {.Text = "Book1 - Excel", .Size = New System.Drawing.Size(800, 560)}
                Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
                For Each book As Workbook In _Workbooks.Items
                    For Each sheet As Worksheet In book.Worksheets.Items
                        Dim page As New TabPage(sheet.Name)
                        page.Controls.Add(sheet.Grid())
                        tabs.TabPages.Add(page)
                    Next
                Next
                _Window.Controls.Add(tabs)
                AddHandler _Window.FormClosed, Sub()
                                                   _Window = Nothing
                                                   Quit()
                                               End Sub
                _Window.Show()
            End Set
        End Property

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return _Workbooks
            End Get
        End Property

        ''' <summary>
        ''' The sheets of the active workbook, the one added last.
        ''' </summary>
        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return _Workbooks.Active.Worksheets
            End Get
        End Property

        Public Sub Quit()
            _Workbooks.Items.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim book As New Workbook
            Items.Add(book)
            Return book
        End Function

        Friend ReadOnly Property Active() As Workbook
            Get
                Return Items(Items.Count - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Private Const SS As String = "urn:schemas-microsoft-com:office:spreadsheet"
        Private ReadOnly _Worksheets As New Sheets
        Private _FileName As String

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return _Worksheets
            End Get
        End Property

        ''' <summary>
        ''' Closing with SaveChanges True saves to the file of the last SaveAs; otherwise changes
        ''' since then are dropped.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) AndAlso _FileName <> "" Then SaveAs(_FileName)
        End Sub

        ''' <summary>
        ''' Writes every sheet, in tab order, as an XML Spreadsheet 2003 workbook.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object)
            _FileName = CStr(Filename)
            Dim settings As New XmlWriterSettings
            settings.Indent = True
            Using w As XmlWriter = XmlWriter.Create(_FileName, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", SS)
                w.WriteAttributeString("xmlns", "ss", Nothing, SS)
                For Each sheet As Worksheet In _Worksheets.Items
                    w.WriteStartElement("Worksheet", SS)
                    w.WriteAttributeString("Name", SS, sheet.Name)
                    w.WriteStartElement("Table", SS)
                    For Each row As KeyValuePair(Of Integer, SortedDictionary(Of Integer, Object)) In sheet.Rows
                        w.WriteStartElement("Row", SS)
                        w.WriteAttributeString("Index", SS, row.Key.ToString)
                        For Each cell As KeyValuePair(Of Integer, Object) In row.Value
                            w.WriteStartElement("Cell", SS)
                            w.WriteAttributeString("Index", SS, cell.Key.ToString)
                            ' Formulas are stored and saved as plain text in a String Data element
                            ' and are never evaluated. Excel computes them and writes them to XML
                            ' Spreadsheet files in the cell's Formula attribute.
                            w.WriteStartElement("Data", SS)
                            w.WriteAttributeString("Type", SS, DataType(cell.Value))
                            w.WriteString(DataText(cell.Value))
                            w.WriteEndElement()
                            w.WriteEndElement()
                        Next
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        Private Shared Function DataType(ByVal value As Object) As String
            Select Case Type.GetTypeCode(value.GetType)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, _
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return "Number"
                Case TypeCode.DateTime
                    Return "DateTime"
                Case TypeCode.Boolean
                    Return "Boolean"
                Case Else
                    Return "String"
            End Select
        End Function

        Private Shared Function DataText(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), "1", "0")
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)
        Private _Active As Worksheet
        Private _Added As Integer

        Sub New()
            Add()
        End Sub

        ''' <summary>
        ''' As in Excel, the new sheet goes before the active sheet and becomes the active one.
        ''' </summary>
        Public Function Add() As Worksheet
            _Added += 1
            Dim sheet As New Worksheet("Sheet" & _Added)
            If _Active Is Nothing Then Items.Add(sheet) Else Items.Insert(Items.IndexOf(_Active), sheet)
            _Active = sheet
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Public Name As String
        Public ReadOnly PageSetup As New PageSetup
        Friend ReadOnly Rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))

        Friend Sub New(ByVal sheetName As String)
            Name = sheetName
        End Sub

        ''' <summary>
        ''' Range("B3"), Range("A1", "O50") or Range("A1:O50").
        ''' </summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim first As String = CStr(Cell1)
            Dim last As String = If(Cell2 Is Nothing, first, CStr(Cell2))
            If first.Contains(":") Then last = first.Split(":"c)(1) : first = first.Split(":"c)(0)
            Dim r1, c1, r2, c2 As Integer
            ParseCell(first, r1, c1)
            ParseCell(last, r2, c2)
            Return New Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
        End Function

        ''' <summary>
        ''' Columns("A:F") or Columns("B"): whole columns.
        ''' </summary>
        Public Function Columns(ByVal ColumnRange As Object) As Range
            Dim parts() As String = CStr(ColumnRange).Split(":"c)
            Dim r, c1, c2 As Integer
            ParseCell(parts(0), r, c1)
            ParseCell(parts(parts.Length - 1), r, c2)
            Return New Range(Me, 1, Math.Min(c1, c2), 1048576, Math.Max(c1, c2))
        End Function

        ''' <summary>
        ''' From the first to the last row and column that hold a value (A1 on an empty sheet).
        ''' </summary>
        Public ReadOnly Property UsedRange() As Range
            Get
                If Rows.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Dim c1 As Integer = Integer.MaxValue, c2 As Integer = 1
                For Each row As SortedDictionary(Of Integer, Object) In Rows.Values
                    For Each col As Integer In row.Keys
                        c1 = Math.Min(c1, col) : c2 = Math.Max(c2, col)
                    Next
                Next
                Dim firstRow As Integer = Integer.MaxValue, lastRow As Integer = 1
                For Each r As Integer In Rows.Keys
                    firstRow = Math.Min(firstRow, r) : lastRow = Math.Max(lastRow, r)
                Next
                Return New Range(Me, firstRow, c1, lastRow, c2)
            End Get
        End Property

        ''' <summary>
        ''' The cells from A1 to the last row and column that hold a value, as a read-only grid
        ''' headed by the column letters and row numbers.
        ''' </summary>
        Friend Function Grid() As DataGridView
            Dim view As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersWidth = 60}
            Dim lastCol As Integer = 1
            For Each cells As SortedDictionary(Of Integer, Object) In Rows.Values
                lastCol = Math.Max(lastCol, cells.Keys.Last)
            Next
            For col As Integer = 1 To lastCol
                Dim letters As String = ""
                Dim rest As Integer = col
                While rest > 0
                    letters = ChrW(AscW("A"c) + (rest - 1) Mod 26) & letters
                    rest = (rest - 1) \ 26
                End While
                view.Columns.Add(letters, letters)
            Next
            view.Rows.Add(If(Rows.Count = 0, 1, Rows.Keys.Last))
            For Each row As DataGridViewRow In view.Rows
                row.HeaderCell.Value = (row.Index + 1).ToString
            Next
            For Each row As KeyValuePair(Of Integer, SortedDictionary(Of Integer, Object)) In Rows
                For Each cell As KeyValuePair(Of Integer, Object) In row.Value
                    view.Rows(row.Key - 1).Cells(cell.Key - 1).Value = Convert.ToString(cell.Value)
                Next
            Next
            Return view
        End Function

        Friend Function GetValue(ByVal row As Integer, ByVal col As Integer) As Object
            Dim cells As SortedDictionary(Of Integer, Object) = Nothing
            If Rows.TryGetValue(row, cells) AndAlso cells.ContainsKey(col) Then Return cells(col)
            Return Nothing
        End Function

        ''' <summary>
        ''' Nothing, DBNull and "" empty the cell.
        ''' </summary>
        Friend Sub SetValue(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            Dim cells As SortedDictionary(Of Integer, Object) = Nothing
            If Not Rows.TryGetValue(row, cells) Then
                cells = New SortedDictionary(Of Integer, Object)
                Rows.Add(row, cells)
            End If
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
                cells.Remove(col)
                If cells.Count = 0 Then Rows.Remove(row)
            Else
                cells(col) = value
            End If
        End Sub

        ''' <summary>
        ''' "C12" gives row 12, column 3; a reference without digits ("C") gives row 1.
        ''' </summary>
        Private Shared Sub ParseCell(ByVal reference As String, ByRef row As Integer, ByRef col As Integer)
            reference = reference.Trim.Replace("$", "").ToUpperInvariant
            col = 0
            Dim i As Integer = 0
            While i < reference.Length AndAlso Char.IsLetter(reference(i))
                col = col * 26 + (AscW(reference(i)) - AscW("A"c) + 1)
                i += 1
            End While
            row = If(i < reference.Length, Integer.Parse(reference.Substring(i), CultureInfo.InvariantCulture), 1)
            If col = 0 Then Throw New COMException("Invalid cell reference " & reference)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _Sheet As Worksheet
        Private ReadOnly _Row1, _Col1, _Row2, _Col2 As Integer
        Public NumberFormat As Object
        Public RowHeight As Object
        Public ColumnWidth As Object
        Public HorizontalAlignment As Object
        Public WrapText As Object
        Public ReadOnly Font As New Font
        Public ReadOnly Borders As New Borders

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            _Sheet = sheet
            _Row1 = row1 : _Col1 = col1 : _Row2 = row2 : _Col2 = col2
        End Sub

        ''' <summary>
        ''' The cell at a 1-based row and column from the top-left of this range; setting it sets
        ''' the cell's value.
        ''' </summary>
        Public Property Cells(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim r As Integer = _Row1 + CInt(RowIndex) - 1, c As Integer = _Col1 + CInt(ColumnIndex) - 1
                Return New Range(_Sheet, r, c, r, c)
            End Get
            Set(ByVal value As Object)
                _Sheet.SetValue(_Row1 + CInt(RowIndex) - 1, _Col1 + CInt(ColumnIndex) - 1, value)
            End Set
        End Property

        ''' <summary>
        ''' The text of the top-left cell; setting it fills every cell of the range.
        ''' </summary>
        Public Property Formula() As Object
            Get
                Return _Sheet.GetValue(_Row1, _Col1)
            End Get
            Set(ByVal newFormula As Object)
                ' Excel shifts relative references for each cell of a range. Here every cell gets
                ' the same text, so "=A1" set on B1:B3 leaves "=A1" in all three.
                For r As Integer = _Row1 To _Row2
                    For c As Integer = _Col1 To _Col2
                        _Sheet.SetValue(r, c, newFormula)
                    Next
                Next
            End Set
        End Property

        Public Function ClearContents() As Object
            For Each r As Integer In New List(Of Integer)(_Sheet.Rows.Keys)
                If r >= _Row1 AndAlso r <= _Row2 Then
                    For c As Integer = _Col1 To _Col2
                        _Sheet.SetValue(r, c, Nothing)
                    Next
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' This does nothing here, whereas Excel sizes the columns or rows to their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return True
        End Function

        ''' <summary>
        ''' No filter is added here, unlike Excel; the arguments are ignored.
        ''' </summary>
        Public Function AutoFilter(Optional ByVal Field As Object = Nothing, Optional ByVal VisibleDropDown As Object = Nothing) As Object
            Return True
        End Function
    End Class

    Public Class Font
        Public Bold As Object
        Public Color As Object
        Public Size As Object
    End Class

    Public Class Borders
        Public Weight As Object
    End Class

    Public Class PageSetup
        Public Orientation As Object
    End Class

End Namespace
