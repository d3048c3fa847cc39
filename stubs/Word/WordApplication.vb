' Stand-in for the Word program (a host program, not rebuilt), reached by late binding through
' CreateObject("Word.Application") from MSWordModule (open a document to show or print it) and
' 025_crm's IDDdoc (build the IDD document and save it). It holds only the members they call.
' SaveAs writes a Word 2003 XML document (WordprocessingML) with the text, its formatting, tables
' and pictures; Open reads the text of a Word XML, .docx, RTF or text file. Made visible, it shows
' each open document's text in a plain window; closing the window closes the document.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml

Namespace Word

    <ProgId("Word.Application")> _
    Public Class Application
        Private ReadOnly m_Documents As New Documents
        Private m_Visible As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                Return m_Documents
            End Get
        End Property

        ''' <summary>
        ''' Made visible, Word shows its documents until the user closes them, and ends.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                ' Setting Visible to True blocks here until the user has closed each document's
                ' window. Those documents are then closed, and Visible reads back False. In Word
                ' the setter returns at once and Word stays visible.
                If value Then m_Documents.ShowAll() : m_Visible = False
            End Set
        End Property

        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
            ' SaveChanges is ignored, and every open document closes without saving or a prompt.
            ' Word honours the argument (save, discard or prompt) and also ends its process.
            m_Documents.CloseAll()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly m_Open As New List(Of Document)

        ''' <summary>
        ''' Template is ignored, so the new document starts empty and unformatted. Word bases it on
        ''' the given template, or Normal by default.
        ''' </summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Document
            Dim doc As New Document("")
            m_Open.Add(doc)
            Return doc
        End Function

        Public Function Open(ByVal FileName As String, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing) As Document
            If Not File.Exists(FileName) Then Throw New COMException("This file could not be found. (" & FileName & ")")
            ' Only the paragraphs' text is loaded, without formatting, tables or pictures.
            ' ConfirmConversions, ReadOnly and AddToRecentFiles are ignored, whereas Word applies
            ' them.
            Dim doc As New Document(Path.GetFullPath(FileName))
            doc.Content.Text = String.Join(vbCr, Document.ReadParagraphs(FileName).ToArray)
            m_Open.Add(doc)
            Return doc
        End Function

        ''' <summary>
        ''' Each open document's text in a window of its own, one after another. The program waits
        ''' on Word, so each window is modal; closing it closes its document.
        ''' </summary>
        Friend Sub ShowAll()
            For Each doc As Document In m_Open.ToArray
                Using window As New Form With {.Text = Path.GetFileName(doc.FullName) & " - Word", .Size = New Size(640, 560)}
                    window.Controls.Add(New TextBox With {.Name = "Text", .Multiline = True, .ReadOnly = True, .TabStop = False, .BackColor = Color.White, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, _
                                                         .Text = doc.Content.Text.TrimEnd(ControlChars.Cr).Replace(ControlChars.Cr, vbCrLf)})
                    window.ShowDialog()
                End Using
                doc.Close()
            Next
            m_Open.Clear()
        End Sub

        Friend Sub CloseAll()
            For Each doc As Document In m_Open.ToArray
                doc.Close()
            Next
            m_Open.Clear()
        End Sub
    End Class

    Public Class Document
        Private Const W As String = "http://schemas.microsoft.com/office/word/2003/wordml"
        Private Const V As String = "urn:schemas-microsoft-com:vml"

        Friend ReadOnly Body As TextStore
        Private m_FullName As String
        Private m_Closed As Boolean
        Public ReadOnly Property ActiveWindow As New Window
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Frames As New Frames

        Friend Sub New(ByVal fullName As String)
            m_FullName = fullName
            Body = New TextStore(Me)
        End Sub

        ''' <summary>
        ''' The document's file, or its title while unsaved; a closed document throws, as Word does.
        ''' </summary>
        Public ReadOnly Property FullName As String
            Get
                If m_Closed Then Throw New COMException("The object invoked has disconnected from its clients.")
                ' Every unsaved document is called Document1 here, where Word numbers them
                ' Document1, Document2 and so on.
                Return If(m_FullName = "", "Document1", m_FullName)
            End Get
        End Property

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Body, 0, Body.Length)
            End Get
        End Property

        Public Function Range(Optional ByVal Start As Object = Nothing, Optional ByVal [End] As Object = Nothing) As Range
            Dim s As Integer = If(Start Is Nothing OrElse TypeOf Start Is Reflection.Missing, 0, CInt(Start))
            Dim e As Integer = If([End] Is Nothing OrElse TypeOf [End] Is Reflection.Missing, Body.Length, CInt([End]))
            Return New Range(Body, s, e)
        End Function

        Public ReadOnly Property Shapes As Shapes
            Get
                Return New Shapes(Me)
            End Get
        End Property

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' Close only marks the document closed, and SaveChanges is ignored. The document stays
            ' in Documents until ShowAll or CloseAll. Word removes it from Documents and can save
            ' it or prompt first.
            m_Closed = True
        End Sub

        ''' <summary>
        ''' Prints the text, a paragraph a line, on the default printer.
        ''' </summary>
        Public Sub PrintOut(Optional ByVal Background As Object = Nothing)
            ' Background is ignored, and printing finishes before the call returns. Each paragraph
            ' is drawn as a single unwrapped Arial 11 line, so a long one runs past the right
            ' margin. Word prints the laid-out document, in the background by default.
            Dim lines As New Queue(Of String)(Content.Text.Replace(ChrW(7), "").Split(ControlChars.Cr))
            Using print As New PrintDocument
                print.DocumentName = FullName
                AddHandler print.PrintPage, Sub(sender, e)
                                                Using font As New System.Drawing.Font("Arial", 11)
                                                    Dim y As Single = e.MarginBounds.Top
                                                    While lines.Count > 0 AndAlso y + font.Height <= e.MarginBounds.Bottom
                                                        e.Graphics.DrawString(lines.Dequeue(), font, Brushes.Black, e.MarginBounds.Left, y)
                                                        y += font.Height
                                                    End While
                                                End Using
                                                e.HasMorePages = lines.Count > 0
                                            End Sub
                print.Print()
            End Using
        End Sub

#Region "Files"

        ''' <summary>
        ''' The paragraphs' text of a Word XML or .docx file (w:p, with w:tab and w:br), of an RTF
        ''' file, or of a text file.
        ''' </summary>
        Friend Shared Function ReadParagraphs(ByVal fileName As String) As List(Of String)
            Dim doc As New XmlDocument
            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            If bytes.Length > 1 AndAlso bytes(0) = AscW("P"c) AndAlso bytes(1) = AscW("K"c) Then
                Using archive As ZipArchive = ZipFile.OpenRead(fileName), stream As Stream = archive.GetEntry("word/document.xml").Open()
                    doc.Load(stream)
                End Using
            Else
                Dim text As String = File.ReadAllText(fileName)
                If text.StartsWith("{\rtf") Then
                    Using rtf As New System.Windows.Forms.RichTextBox
                        rtf.Rtf = text
                        Return New List(Of String)(rtf.Lines)
                    End Using
                End If
                If Not text.TrimStart.StartsWith("<") Then Return New List(Of String)(text.Replace(vbCrLf, vbLf).Split(CChar(vbLf)))
                doc.LoadXml(text)
            End If
            Dim nsm As New XmlNamespaceManager(doc.NameTable)
            nsm.AddNamespace("w", doc.DocumentElement.NamespaceURI)
            Dim paragraphs As New List(Of String)
            For Each p As XmlNode In doc.SelectNodes("//w:body//w:p", nsm)
                Dim line As New StringBuilder
                For Each node As XmlNode In p.SelectNodes(".//w:t|.//w:tab|.//w:br", nsm)
                    line.Append(If(node.LocalName = "t", node.InnerText, If(node.LocalName = "tab", vbTab, vbLf)))
                Next
                paragraphs.Add(line.ToString)
            Next
            Return paragraphs
        End Function

        ''' <summary>
        ''' Saves the document as Word 2003 XML and makes that file the document's name.
        ''' </summary>
        Public Sub SaveAs(ByVal FileName As String, Optional ByVal FileFormat As Object = Nothing)
            ' FileFormat is ignored, and the file is always Word 2003 XML whatever its extension.
            ' Word saves in the format FileFormat names.
            Using writer As XmlWriter = XmlWriter.Create(FileName, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                writer.WriteStartDocument(True)
                writer.WriteProcessingInstruction("mso-application", "progid=""Word.Document""")
                writer.WriteStartElement("w", "wordDocument", W)
                writer.WriteAttributeString("xmlns", "v", Nothing, V)
                writer.WriteStartElement("w", "body", W)
                WriteStore(writer, Body)
                writer.WriteStartElement("w", "sectPr", W)
                writer.WriteStartElement("w", "pgSz", W)
                writer.WriteAttributeString("w", "w", W, Twips(PageSetup.PageWidth))
                writer.WriteAttributeString("w", "h", W, Twips(PageSetup.PageHeight))
                writer.WriteEndElement()
                writer.WriteStartElement("w", "pgMar", W)
                writer.WriteAttributeString("w", "top", W, Twips(PageSetup.TopMargin))
                writer.WriteAttributeString("w", "right", W, Twips(PageSetup.RightMargin))
                writer.WriteAttributeString("w", "bottom", W, Twips(PageSetup.BottomMargin))
                writer.WriteAttributeString("w", "left", W, Twips(PageSetup.LeftMargin))
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndElement()
            End Using
            m_FullName = Path.GetFullPath(FileName)
        End Sub

        Private Shared Function Twips(ByVal points As Single) As String
            Return CInt(points * 20).ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' &amp;HBBGGRR as the hex RRGGBB that Word XML uses.
        ''' </summary>
        Private Shared Function Hex(ByVal colour As Integer) As String
            Return (colour And &HFF).ToString("X2") & ((colour >> 8) And &HFF).ToString("X2") & ((colour >> 16) And &HFF).ToString("X2")
        End Function

        Private Sub WriteStore(ByVal writer As XmlWriter, ByVal store As TextStore)
            Dim start As Integer = 0
            While start < store.Length
                Dim [end] As Integer = store.ParagraphEnd(start)
                If store.Chars(start) = ChrW(7) AndAlso store.Formats(start).Table IsNot Nothing Then
                    WriteTable(writer, store.Formats(start).Table)
                Else
                    WriteParagraph(writer, store, start, [end])
                End If
                start = [end]
            End While
        End Sub

        Private Sub WriteParagraph(ByVal writer As XmlWriter, ByVal store As TextStore, ByVal start As Integer, ByVal [end] As Integer)
            Dim mark As CharFormat = store.Formats([end] - 1)
            writer.WriteStartElement("w", "p", W)
            writer.WriteStartElement("w", "pPr", W)
            If mark.FrameWidth > 0 Then
                writer.WriteStartElement("w", "framePr", W)
                writer.WriteAttributeString("w", "w", W, Twips(mark.FrameWidth))
                writer.WriteAttributeString("w", "hAnchor", W, "text")
                writer.WriteEndElement()
            End If
            Dim sides As String() = {"top", "left", "bottom", "right"}
            Dim visible As New List(Of String)
            For index As Integer = -1 To -4 Step -1
                If mark.Borders.ContainsKey(index) AndAlso mark.Borders(index) Then visible.Add(sides(-index - 1))
            Next
            If visible.Count > 0 Then
                writer.WriteStartElement("w", "pBdr", W)
                For Each side As String In visible
                    writer.WriteStartElement("w", side, W)
                    writer.WriteAttributeString("w", "val", W, "single")
                    writer.WriteAttributeString("w", "sz", W, "12")
                    writer.WriteEndElement()
                Next
                writer.WriteEndElement()
            End If
            If mark.Shading >= 0 Then
                writer.WriteStartElement("w", "shd", W)
                writer.WriteAttributeString("w", "val", W, "clear")
                writer.WriteAttributeString("w", "fill", W, Hex(mark.Shading))
                writer.WriteEndElement()
            End If
            If mark.Indent > 0 Then
                writer.WriteStartElement("w", "ind", W)
                writer.WriteAttributeString("w", "left", W, (mark.Indent * 720).ToString)
                writer.WriteEndElement()
            End If
            If mark.Alignment > 0 Then
                writer.WriteStartElement("w", "jc", W)
                writer.WriteAttributeString("w", "val", W, New String() {"left", "center", "right", "both"}(Math.Min(mark.Alignment, 3)))
                writer.WriteEndElement()
            End If
            writer.WriteEndElement()
            ' A text box sits in the margin before the paragraph's text.
            For Each box As TextStore In mark.TextBoxes
                WriteRuns(writer, box, 0, box.Length - 1)
                writer.WriteStartElement("w", "r", W)
                writer.WriteElementString("w", "tab", W, "")
                writer.WriteEndElement()
            Next
            WriteRuns(writer, store, start, [end] - 1)
            writer.WriteEndElement()
        End Sub

        ''' <summary>
        ''' The characters as runs of one formatting each; a picture is a run of its own.
        ''' </summary>
        Private Sub WriteRuns(ByVal writer As XmlWriter, ByVal store As TextStore, ByVal start As Integer, ByVal [end] As Integer)
            Dim i As Integer = start
            While i < [end]
                Dim f As CharFormat = store.Formats(i)
                writer.WriteStartElement("w", "r", W)
                writer.WriteStartElement("w", "rPr", W)
                If f.FontName <> "" Then
                    writer.WriteStartElement("w", "rFonts", W)
                    writer.WriteAttributeString("w", "ascii", W, f.FontName)
                    writer.WriteAttributeString("w", "h-ansi", W, f.FontName)
                    writer.WriteEndElement()
                End If
                If f.Bold Then writer.WriteElementString("w", "b", W, "")
                If f.Size > 0 Then
                    writer.WriteStartElement("w", "sz", W)
                    writer.WriteAttributeString("w", "val", W, CInt(f.Size * 2).ToString)
                    writer.WriteEndElement()
                End If
                If f.Underline Then
                    writer.WriteStartElement("w", "u", W)
                    writer.WriteAttributeString("w", "val", W, "single")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()
                If f.Picture IsNot Nothing Then
                    Dim name As String = "wordml://" & i & Path.GetExtension(f.Picture)
                    writer.WriteStartElement("w", "pict", W)
                    writer.WriteStartElement("w", "binData", W)
                    writer.WriteAttributeString("w", "name", W, name)
                    writer.WriteString(Convert.ToBase64String(File.ReadAllBytes(f.Picture)))
                    writer.WriteEndElement()
                    writer.WriteStartElement("v", "shape", V)
                    writer.WriteStartElement("v", "imagedata", V)
                    writer.WriteAttributeString("src", name)
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                    i += 1
                Else
                    Dim text As New StringBuilder
                    While i < [end] AndAlso store.Formats(i).Picture Is Nothing AndAlso SameRun(store.Formats(i), f)
                        text.Append(store.Chars(i))
                        i += 1
                    End While
                    Dim pieces As String() = text.ToString.Split(ControlChars.Tab)
                    For p As Integer = 0 To pieces.Length - 1
                        If p > 0 Then writer.WriteElementString("w", "tab", W, "")
                        writer.WriteStartElement("w", "t", W)
                        writer.WriteAttributeString("xml", "space", Nothing, "preserve")
                        writer.WriteString(pieces(p))
                        writer.WriteEndElement()
                    Next
                End If
                writer.WriteEndElement()
            End While
        End Sub

        Private Shared Function SameRun(ByVal a As CharFormat, ByVal b As CharFormat) As Boolean
            Return a.Bold = b.Bold AndAlso a.Underline = b.Underline AndAlso a.Size = b.Size AndAlso a.FontName = b.FontName
        End Function

        Private Sub WriteTable(ByVal writer As XmlWriter, ByVal table As Table)
            writer.WriteStartElement("w", "tbl", W)
            writer.WriteStartElement("w", "tblPr", W)
            writer.WriteStartElement("w", "tblW", W)
            writer.WriteAttributeString("w", "w", W, Twips(table.PreferredWidth))
            writer.WriteAttributeString("w", "type", W, If(table.PreferredWidth > 0, "dxa", "auto"))
            writer.WriteEndElement()
            writer.WriteStartElement("w", "tblBorders", W)
            Dim sides As String() = {"top", "left", "bottom", "right", "insideH", "insideV"}
            For index As Integer = -1 To -6 Step -1
                writer.WriteStartElement("w", sides(-index - 1), W)
                writer.WriteAttributeString("w", "val", W, If(table.BorderVisible.ContainsKey(index) AndAlso Not table.BorderVisible(index), "nil", "single"))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            WriteMargins(writer, "tblCellMar", table.TopMargin, table.BottomMargin, -1)
            writer.WriteEndElement()
            For r As Integer = 0 To table.Cells.GetLength(0) - 1
                writer.WriteStartElement("w", "tr", W)
                For c As Integer = 0 To table.Cells.GetLength(1) - 1
                    Dim cell As Cell = table.Cells(r, c)
                    writer.WriteStartElement("w", "tc", W)
                    writer.WriteStartElement("w", "tcPr", W)
                    WriteMargins(writer, "tcMar", cell.TopMargin, cell.BottomMargin, cell.LeftMargin)
                    If cell.Shading >= 0 Then
                        writer.WriteStartElement("w", "shd", W)
                        writer.WriteAttributeString("w", "val", W, "clear")
                        writer.WriteAttributeString("w", "fill", W, Hex(cell.Shading))
                        writer.WriteEndElement()
                    End If
                    writer.WriteEndElement()
                    WriteStore(writer, cell.Store)
                    writer.WriteEndElement()
                Next
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Sub

        Private Sub WriteMargins(ByVal writer As XmlWriter, ByVal element As String, ByVal top As Single, ByVal bottom As Single, ByVal left As Single)
            If top < 0 AndAlso bottom < 0 AndAlso left < 0 Then Return
            writer.WriteStartElement("w", element, W)
            For Each side As KeyValuePair(Of String, Single) In New Dictionary(Of String, Single) From {{"top", top}, {"left", left}, {"bottom", bottom}}
                If side.Value < 0 Then Continue For
                writer.WriteStartElement("w", side.Key, W)
                writer.WriteAttributeString("w", "w", W, Twips(side.Value))
                writer.WriteAttributeString("w", "type", W, "dxa")
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Sub

#End Region

    End Class

End Namespace
