' Stand-in for the Word program (a host program, not rebuilt): the text of a document as Word keeps
' it, one run of characters in which a carriage return ends each paragraph, and the ranges, paragraphs,
' tables, frames and text boxes that 025_crm's IDDdoc builds its document through. Character
' formatting (bold, underline, size, symbol font) sits on each character; paragraph formatting
' (alignment, indent, shading, borders, frame width) on the paragraph's closing mark, as in Word.
Imports System.Collections.Generic
Imports System.IO

Namespace Word

    Friend Class CharFormat
        Public Bold As Boolean
        Public Underline As Boolean
        Public Size As Single
        Public FontName As String
        Public Picture As String
        Public Table As Table
        ' Paragraph formatting, read from the paragraph mark.
        Public Alignment As Integer
        Public Indent As Integer
        Public Shading As Integer = -1
        Public FrameWidth As Single
        Public Borders As New Dictionary(Of Integer, Boolean)
        Public TextBoxes As New List(Of TextStore)

        Public Function Clone() As CharFormat
            Dim copy As CharFormat = CType(MemberwiseClone(), CharFormat)
            copy.Borders = New Dictionary(Of Integer, Boolean)(Borders)
            copy.TextBoxes = New List(Of TextStore)
            copy.Picture = Nothing
            copy.Table = Nothing
            Return copy
        End Function
    End Class

    ''' <summary>
    ''' A body of text: the document's, a table cell's or a text box's. It always ends with a
    ''' paragraph mark that no edit removes.
    ''' </summary>
    Friend Class TextStore
        Public ReadOnly Chars As New List(Of Char)
        Public ReadOnly Formats As New List(Of CharFormat)
        Public ReadOnly Document As Document

        Public Sub New(ByVal document As Document)
            Me.Document = document
            Chars.Add(ControlChars.Cr)
            Formats.Add(New CharFormat)
        End Sub

        Public ReadOnly Property Length As Integer
            Get
                Return Chars.Count
            End Get
        End Property

        ''' <summary>
        ''' Inserts text at a position, line breaks becoming paragraph marks; the new characters take
        ''' the formatting of the one they are inserted before. Returns the length inserted.
        ''' </summary>
        Public Function Insert(ByVal position As Integer, ByVal text As String, Optional ByVal format As CharFormat = Nothing) As Integer
            text = text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
            Dim model As CharFormat = If(format, FormatAt(position))
            For i As Integer = 0 To text.Length - 1
                Chars.Insert(position + i, text(i))
                Formats.Insert(position + i, model.Clone())
                If format IsNot Nothing Then
                    Formats(position + i).Picture = format.Picture
                    Formats(position + i).Table = format.Table
                End If
            Next
            Return text.Length
        End Function

        Public Sub Remove(ByVal start As Integer, ByVal count As Integer)
            Chars.RemoveRange(start, count)
            Formats.RemoveRange(start, count)
        End Sub

        ''' <summary>
        ''' The formatting a character inserted at the position takes: the next character's, or the
        ''' last one's at the end.
        ''' </summary>
        Public Function FormatAt(ByVal position As Integer) As CharFormat
            Return Formats(Math.Max(0, Math.Min(position, Length - 1)))
        End Function

        Public Function Text(ByVal start As Integer, ByVal [end] As Integer) As String
            Return New String(Chars.GetRange(start, [end] - start).ToArray)
        End Function

        ''' <summary>
        ''' The start of the paragraph holding the position, and the position after its mark.
        ''' </summary>
        Public Function ParagraphStart(ByVal position As Integer) As Integer
            Dim p As Integer = Math.Min(position, Length - 1) - 1
            While p >= 0 AndAlso Chars(p) <> ControlChars.Cr
                p -= 1
            End While
            Return p + 1
        End Function

        Public Function ParagraphEnd(ByVal position As Integer) As Integer
            Dim p As Integer = Math.Max(position, 0)
            While Chars(p) <> ControlChars.Cr
                p += 1
            End While
            Return p + 1
        End Function
    End Class

    Public Class Range
        Friend ReadOnly Store As TextStore
        Private m_Start As Integer
        Private m_End As Integer

        Friend Sub New(ByVal store As TextStore, ByVal start As Integer, ByVal [end] As Integer)
            Me.Store = store
            m_Start = Math.Max(0, Math.Min(start, store.Length))
            m_End = Math.Max(m_Start, Math.Min([end], store.Length))
        End Sub

        Public ReadOnly Property Start As Integer
            Get
                Return m_Start
            End Get
        End Property

        Public ReadOnly Property [End] As Integer
            Get
                Return m_End
            End Get
        End Property

        ''' <summary>
        ''' Setting the text replaces the range; the body's last paragraph mark stays, so text set on
        ''' the last paragraph goes in front of it. The range then covers the new text.
        ''' </summary>
        Public Property Text As String
            Get
                Return Store.Text(m_Start, m_End)
            End Get
            Set(ByVal value As String)
                Dim last As Integer = Math.Min(m_End, Store.Length - 1)
                Dim format As CharFormat = Store.FormatAt(m_Start).Clone()
                If last > m_Start Then Store.Remove(m_Start, last - m_Start)
                m_End = m_Start + Store.Insert(m_Start, If(value, ""), format)
            End Set
        End Property

        Public WriteOnly Property Bold As Integer
            Set(ByVal value As Integer)
                ForEachChar(Sub(f) f.Bold = value <> 0)
            End Set
        End Property

        Public WriteOnly Property Underline As Integer
            Set(ByVal value As Integer)
                ForEachChar(Sub(f) f.Underline = value <> 0)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Friend Sub ForEachChar(ByVal change As Action(Of CharFormat))
            For i As Integer = m_Start To m_End - 1
                change(Store.Formats(i))
            Next
        End Sub

        ''' <summary>
        ''' The marks of the paragraphs the range touches, which hold their formatting.
        ''' </summary>
        Friend Sub ForEachParagraph(ByVal change As Action(Of CharFormat))
            For Each para As Paragraph In Paragraphs
                change(Store.Formats(Store.ParagraphEnd(para.StartPosition) - 1))
            Next
        End Sub

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return New Paragraphs(Me)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Sub(index, visible) ForEachParagraph(Sub(f) f.Borders(index) = visible))
            End Get
        End Property

        Public Sub InsertParagraphAfter()
            m_End += Store.Insert(m_End, vbCr, Store.FormatAt(m_End - 1).Clone())
        End Sub

        ''' <summary>
        ''' Inserts the character of the symbol font at the start of the range.
        ''' </summary>
        Public Sub InsertSymbol(ByVal CharacterNumber As Integer, Optional ByVal Font As Object = Nothing)
            Dim format As CharFormat = Store.FormatAt(m_Start).Clone()
            If Font IsNot Nothing AndAlso Not TypeOf Font Is Reflection.Missing Then format.FontName = CStr(Font)
            m_End += Store.Insert(m_Start, Chr(CharacterNumber), format)
        End Sub
    End Class

    Public Class Font
        Private ReadOnly m_Range As Range

        Friend Sub New(ByVal range As Range)
            m_Range = range
        End Sub

        Public WriteOnly Property Size As Single
            Set(ByVal value As Single)
                m_Range.ForEachChar(Sub(f) f.Size = value)
            End Set
        End Property
    End Class

    Public Class Paragraph
        Private ReadOnly m_Store As TextStore
        Friend ReadOnly StartPosition As Integer

        Friend Sub New(ByVal store As TextStore, ByVal start As Integer)
            m_Store = store
            StartPosition = start
        End Sub

        ''' <summary>
        ''' The paragraph's text with its mark.
        ''' </summary>
        Public ReadOnly Property Range As Range
            Get
                Return New Range(m_Store, StartPosition, m_Store.ParagraphEnd(StartPosition))
            End Get
        End Property

        ''' <summary>
        ''' 0 left, 1 centred, 2 right, 3 justified.
        ''' </summary>
        Public WriteOnly Property Alignment As Integer
            Set(ByVal value As Integer)
                Range.ForEachParagraph(Sub(f) f.Alignment = value)
            End Set
        End Property

        Public Sub Indent()
            Range.ForEachParagraph(Sub(f) f.Indent += 1)
        End Sub
    End Class

    Public Class Paragraphs
        Implements IEnumerable

        Private ReadOnly m_Range As Range

        Friend Sub New(ByVal range As Range)
            m_Range = range
        End Sub

        Private Function Items() As List(Of Paragraph)
            Dim found As New List(Of Paragraph)
            Dim store As TextStore = m_Range.Store
            Dim p As Integer = store.ParagraphStart(m_Range.Start)
            Do
                found.Add(New Paragraph(store, p))
                p = store.ParagraphEnd(p)
            Loop While p < m_Range.End AndAlso p < store.Length
            Return found
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As Paragraph
            Get
                Return Items()(index - 1)
            End Get
        End Property

        ''' <summary>
        ''' A new empty paragraph after the range (at the end of the document for its content).
        ''' </summary>
        Public Function Add(Optional ByVal Range As Object = Nothing) As Paragraph
            Dim store As TextStore = m_Range.Store
            Dim position As Integer = Math.Min(m_Range.End, store.Length)
            store.Insert(position, vbCr, store.FormatAt(position - 1).Clone())
            Return New Paragraph(store, If(position = 0, 0, store.ParagraphEnd(position - 1)))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items().GetEnumerator()
        End Function
    End Class

    Public Class Border
        Private ReadOnly m_Set As Action(Of Boolean)

        Friend Sub New(ByVal [set] As Action(Of Boolean))
            m_Set = [set]
        End Sub

        Public Property LineStyle As Integer = 1
        Public Property LineWidth As Integer = 4

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                m_Set(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Word's borders by index: -1 top, -2 left, -3 bottom, -4 right, -5 and -6 the inside ones.
    ''' </summary>
    Public Class Borders
        Private ReadOnly m_Set As Action(Of Integer, Boolean)

        Friend Sub New(ByVal [set] As Action(Of Integer, Boolean))
            m_Set = [set]
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Border
            Get
                Return New Border(Sub(visible) m_Set(index, visible))
            End Get
        End Property
    End Class

    Public Class Shading
        Private ReadOnly m_Set As Action(Of Integer)

        Friend Sub New(ByVal [set] As Action(Of Integer))
            m_Set = [set]
        End Sub

        ''' <summary>
        ''' A colour as Word gives it, &amp;HBBGGRR.
        ''' </summary>
        Public WriteOnly Property BackgroundPatternColor As Integer
            Set(ByVal value As Integer)
                m_Set(value)
            End Set
        End Property
    End Class

    Public Class InlineShapes
        Private ReadOnly m_Range As Range

        Friend Sub New(ByVal range As Range)
            m_Range = range
        End Sub

        ''' <summary>
        ''' Puts the picture at the start of the range; it is kept in the document when saved.
        ''' </summary>
        Public Function AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = Nothing, Optional ByVal SaveWithDocument As Object = Nothing) As Object
            If Not File.Exists(FileName) Then Throw New Runtime.InteropServices.COMException("This is not a valid file name: " & FileName)
            Dim format As CharFormat = m_Range.Store.FormatAt(m_Range.Start).Clone()
            format.Picture = FileName
            m_Range.Store.Insert(m_Range.Start, ChrW(&HFFFC), format)
            Return Nothing
        End Function
    End Class

    Public Class Cell
        Friend ReadOnly Store As TextStore
        Friend TopMargin As Single = -1, BottomMargin As Single = -1, LeftMargin As Single = -1
        Friend Shading As Integer = -1

        Friend Sub New(ByVal document As Document)
            Store = New TextStore(document)
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Store, 0, Store.Length)
            End Get
        End Property

        ''' <summary>
        ''' Makes the cell's text the document's selection.
        ''' </summary>
        Public Sub [Select]()
            Store.Document.ActiveWindow.Selection.SetRange(Range)
        End Sub

        Public WriteOnly Property TopPadding As Single
            Set(ByVal value As Single)
                TopMargin = value
            End Set
        End Property

        Public WriteOnly Property BottomPadding As Single
            Set(ByVal value As Single)
                BottomMargin = value
            End Set
        End Property

        Public WriteOnly Property LeftPadding As Single
            Set(ByVal value As Single)
                LeftMargin = value
            End Set
        End Property
    End Class

    Public Class Column
        Public Sub AutoFit()
            ' Column widths follow their content when the document is laid out.
        End Sub
    End Class

    Public Class Row
        Private ReadOnly m_Cells As Cell()

        Friend Sub New(ByVal cells As Cell())
            m_Cells = cells
        End Sub

        Public ReadOnly Property Shading As Shading
            Get
                Return New Shading(Sub(colour) Array.ForEach(m_Cells, Sub(c) c.Shading = colour))
            End Get
        End Property
    End Class

    Public Class Table
        Friend ReadOnly Cells As Cell(,)
        Friend ReadOnly BorderVisible As New Dictionary(Of Integer, Boolean)
        Friend TopMargin As Single = -1, BottomMargin As Single = -1
        Public Property PreferredWidth As Single

        Friend Sub New(ByVal document As Document, ByVal rows As Integer, ByVal columns As Integer)
            ReDim Cells(rows - 1, columns - 1)
            For r As Integer = 0 To rows - 1
                For c As Integer = 0 To columns - 1
                    Cells(r, c) = New Cell(document)
                Next
            Next
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return Cells(Row - 1, Column - 1)
        End Function

        Public ReadOnly Property Rows(ByVal index As Integer) As Row
            Get
                Dim cellsOfRow(Cells.GetLength(1) - 1) As Cell
                For c As Integer = 0 To cellsOfRow.Length - 1
                    cellsOfRow(c) = Cells(index - 1, c)
                Next
                Return New Row(cellsOfRow)
            End Get
        End Property

        Public ReadOnly Property Columns(ByVal index As Integer) As Column
            Get
                If index < 1 OrElse index > Cells.GetLength(1) Then Throw New Runtime.InteropServices.COMException("The requested member of the collection does not exist.")
                Return New Column
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Sub(index, visible) BorderVisible(index) = visible)
            End Get
        End Property

        Public WriteOnly Property TopPadding As Single
            Set(ByVal value As Single)
                TopMargin = value
            End Set
        End Property

        Public WriteOnly Property BottomPadding As Single
            Set(ByVal value As Single)
                BottomMargin = value
            End Set
        End Property
    End Class

    Public Class Tables
        Private ReadOnly m_Range As Range

        Friend Sub New(ByVal range As Range)
            m_Range = range
        End Sub

        ''' <summary>
        ''' The table takes the place of the range's paragraph, as a paragraph of its own.
        ''' </summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            Dim store As TextStore = Range.Store
            Dim table As New Table(store.Document, NumRows, NumColumns)
            Dim format As CharFormat = store.FormatAt(Range.Start).Clone()
            format.Table = table
            store.Insert(Range.Start, ChrW(7), format)
            store.Insert(Range.Start + 1, vbCr, store.FormatAt(Range.Start + 1).Clone())
            Return table
        End Function
    End Class

    ''' <summary>
    ''' A frame over a range shades its paragraphs across the given width; the frame of a text box
    ''' holds the box's own text.
    ''' </summary>
    Public Class Frame
        Private ReadOnly m_Range As Range

        Friend Sub New(ByVal range As Range)
            m_Range = range
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return m_Range
            End Get
        End Property

        Public WriteOnly Property Width As Single
            Set(ByVal value As Single)
                m_Range.ForEachParagraph(Sub(f) f.FrameWidth = value)
            End Set
        End Property

        Public ReadOnly Property Shading As Shading
            Get
                Return New Shading(Sub(colour) m_Range.ForEachParagraph(Sub(f) f.Shading = colour))
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return m_Range.Borders
            End Get
        End Property
    End Class

    Public Class Frames
        Public Function Add(ByVal Range As Range) As Frame
            Return New Frame(Range)
        End Function
    End Class

    Public Class Shape
        Private ReadOnly m_Box As TextStore

        Friend Sub New(ByVal box As TextStore)
            m_Box = box
        End Sub

        Public Function ConvertToFrame() As Frame
            Return New Frame(New Range(m_Box, 0, 0))
        End Function
    End Class

    Public Class Shapes
        Private ReadOnly m_Document As Document

        Friend Sub New(ByVal document As Document)
            m_Document = document
        End Sub

        ''' <summary>
        ''' A text box anchored to the paragraph of the anchor range; its text is written at the
        ''' start of that paragraph, in the margin.
        ''' </summary>
        Public Function AddTextbox(ByVal Orientation As Integer, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single, Optional ByVal Anchor As Object = Nothing) As Shape
            Dim box As New TextStore(m_Document)
            Dim range As Range = If(TryCast(Anchor, Range), m_Document.Content)
            range.Store.Formats(range.Store.ParagraphEnd(range.Start) - 1).TextBoxes.Add(box)
            Return New Shape(box)
        End Function
    End Class

    Public Class Selection
        Private m_Range As Range

        Friend Sub SetRange(ByVal range As Range)
            m_Range = range
        End Sub

        Public Sub Collapse(Optional ByVal Direction As Object = Nothing)
            m_Range = New Range(m_Range.Store, m_Range.Start, m_Range.Start)
        End Sub

        Public Sub InsertSymbol(ByVal CharacterNumber As Integer, Optional ByVal Font As Object = Nothing)
            m_Range.InsertSymbol(CharacterNumber, Font)
        End Sub
    End Class

    Public Class Window
        Public ReadOnly Selection As New Selection
    End Class

    ''' <summary>
    ''' A4 in points, with inch margins.
    ''' </summary>
    Public Class PageSetup
        Public Property PageWidth As Single = 595.3
        Public Property PageHeight As Single = 841.9
        Public Property LeftMargin As Single = 72
        Public Property RightMargin As Single = 72
        Public Property TopMargin As Single = 72
        Public Property BottomMargin As Single = 72
    End Class

End Namespace
