' Stand-in for the outside TX Text Control library: reading and writing the document formats
' the program uses, as paragraphs of text. Word 2003 XML (WordprocessingML) and .docx share the
' WordprocessingML paragraph/run/text elements; an RTF or plain-text file passed as a Word file
' is read as it is.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml

Namespace TXTextControl

    Friend NotInheritable Class DocumentFile

        Private Const WordML2003 As String = "http://schemas.microsoft.com/office/word/2003/wordml"
        Private Const WordML2006 As String = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"

        Private Sub New()
        End Sub

#Region "Read"

        ''' <summary>
        ''' Only the text of each paragraph comes back, plus the page margins and size from
        ''' WordprocessingML. Fonts, styles, tables and images are dropped, where the library keeps
        ''' a document's formatting.
        ''' </summary>
        Public Shared Function Read(ByVal fileName As String, ByVal type As StreamType, ByVal margins As PageMargins, ByVal size As PageSize) As List(Of String)
            Select Case type
                Case StreamType.OpenXMLFormat
                    Using archive As ZipArchive = ZipFile.OpenRead(fileName)
                        Dim entry As ZipArchiveEntry = archive.GetEntry("word/document.xml")
                        If entry Is Nothing Then Throw New InvalidDataException(fileName & " is not a Word document")
                        Using stream As Stream = entry.Open()
                            Dim doc As New XmlDocument
                            doc.Load(stream)
                            Return ReadWordML(doc, WordML2006, margins, size)
                        End Using
                    End Using
                Case StreamType.HTMLFormat
                    Return ReadHtml(File.ReadAllText(fileName))
                ' Any other type is read as text: a binary Word file is not parsed as the library
                ' parses it, and only RTF, XML and plain text come through.
                Case Else
                    Dim content As String = File.ReadAllText(fileName)
                    If content.StartsWith("{\rtf") Then
                        Using rtf As New System.Windows.Forms.RichTextBox
                            rtf.Rtf = content
                            Return New List(Of String)(rtf.Lines)
                        End Using
                    End If
                    If content.TrimStart.StartsWith("<") Then
                        Dim doc As New XmlDocument
                        doc.LoadXml(content)
                        Dim ns As String = If(doc.DocumentElement.NamespaceURI = WordML2006, WordML2006, WordML2003)
                        Return ReadWordML(doc, ns, margins, size)
                    End If
                    Return New List(Of String)(content.Replace(vbCrLf, vbLf).Split(CChar(vbLf)))
            End Select
        End Function

        ''' <summary>
        ''' Each w:p is a paragraph: the text of its w:t elements, w:tab as a tab and w:br as a
        ''' line break. Margins and page size come from w:pgMar and w:pgSz (twentieths of a point).
        ''' </summary>
        Private Shared Function ReadWordML(ByVal doc As XmlDocument, ByVal ns As String, ByVal margins As PageMargins, ByVal size As PageSize) As List(Of String)
            Dim nsm As New XmlNamespaceManager(doc.NameTable)
            nsm.AddNamespace("w", ns)
            Dim paragraphs As New List(Of String)
            For Each p As XmlNode In doc.SelectNodes("//w:body//w:p", nsm)
                Dim text As New StringBuilder
                For Each node As XmlNode In p.SelectNodes(".//w:t|.//w:tab|.//w:br", nsm)
                    Select Case node.LocalName
                        Case "t" : text.Append(node.InnerText)
                        Case "tab" : text.Append(vbTab)
                        Case "br" : text.Append(vbLf)
                    End Select
                Next
                paragraphs.Add(text.ToString)
            Next

            ' Only the first section's margins and page size are read, and they apply to the whole
            ' document; the library keeps each section's own.
            Dim pgMar As XmlElement = TryCast(doc.SelectSingleNode("//w:sectPr/w:pgMar", nsm), XmlElement)
            If Not pgMar Is Nothing Then
                margins.Left = TwipsToHundredths(pgMar.GetAttribute("left", ns), margins.Left)
                margins.Right = TwipsToHundredths(pgMar.GetAttribute("right", ns), margins.Right)
                margins.Top = TwipsToHundredths(pgMar.GetAttribute("top", ns), margins.Top)
                margins.Bottom = TwipsToHundredths(pgMar.GetAttribute("bottom", ns), margins.Bottom)
            End If
            Dim pgSz As XmlElement = TryCast(doc.SelectSingleNode("//w:sectPr/w:pgSz", nsm), XmlElement)
            If Not pgSz Is Nothing Then
                size.Width = TwipsToHundredths(pgSz.GetAttribute("w", ns), size.Width)
                size.Height = TwipsToHundredths(pgSz.GetAttribute("h", ns), size.Height)
            End If
            Return paragraphs
        End Function

        Private Shared Function TwipsToHundredths(ByVal value As String, ByVal fallback As Integer) As Integer
            Dim twips As Integer
            If Integer.TryParse(value, twips) Then Return twips * 100 \ 1440
            Return fallback
        End Function

        ''' <summary>
        ''' The text of an HTML document: block ends and &lt;br&gt; end paragraphs, tags are dropped
        ''' and entities decoded.
        ''' </summary>
        Private Shared Function ReadHtml(ByVal html As String) As List(Of String)
            Dim body As String = RegularExpressions.Regex.Replace(html, "<(script|style|head)[^>]*>.*?</\1>", "", RegularExpressions.RegexOptions.Singleline Or RegularExpressions.RegexOptions.IgnoreCase)
            body = RegularExpressions.Regex.Replace(body, "\s+", " ")
            body = RegularExpressions.Regex.Replace(body, "<(br|/p|/div|/h[1-6]|/li|/tr)[^>]*>", vbLf, RegularExpressions.RegexOptions.IgnoreCase)
            body = RegularExpressions.Regex.Replace(body, "<[^>]+>", "")
            body = System.Net.WebUtility.HtmlDecode(body)
            Dim paragraphs As New List(Of String)
            For Each line As String In body.Split(CChar(vbLf))
                paragraphs.Add(line.Trim)
            Next
            Return paragraphs
        End Function

#End Region

#Region "Write"

        Public Shared Sub Write(ByVal fileName As String, ByVal type As StreamType, ByVal paragraphs() As String, ByVal margins As PageMargins, ByVal size As PageSize)
            Select Case type
                Case StreamType.OpenXMLFormat
                    WriteDocx(fileName, paragraphs, margins, size)
                Case StreamType.HTMLFormat
                    Dim html As New StringBuilder("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head><body>")
                    For Each p As String In paragraphs
                        html.Append("<p>").Append(System.Net.WebUtility.HtmlEncode(p)).Append("</p>")
                    Next
                    html.Append("</body></html>")
                    File.WriteAllText(fileName, html.ToString, Encoding.UTF8)
                Case StreamType.AdobePDF
                    PdfWriter.Write(fileName, paragraphs, margins, size)
                ' Any other format asked for, such as RTF or plain text, is also written as Word
                ' 2003 XML, unlike the library, which writes each format in its own form.
                Case Else
                    Using writer As XmlWriter = XmlWriter.Create(fileName, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                        writer.WriteStartDocument(True)
                        writer.WriteProcessingInstruction("mso-application", "progid=""Word.Document""")
                        writer.WriteStartElement("w", "wordDocument", WordML2003)
                        WriteBody(writer, WordML2003, paragraphs, margins, size)
                        writer.WriteEndElement()
                    End Using
            End Select
        End Sub

        ''' <summary>
        ''' Each paragraph is written as a single run of plain text with no character or paragraph
        ''' formatting, unlike the library, which saves the formatting it holds.
        ''' </summary>
        Private Shared Sub WriteBody(ByVal writer As XmlWriter, ByVal ns As String, ByVal paragraphs() As String, ByVal margins As PageMargins, ByVal size As PageSize)
            writer.WriteStartElement("w", "body", ns)
            For Each p As String In paragraphs
                writer.WriteStartElement("w", "p", ns)
                writer.WriteStartElement("w", "r", ns)
                Dim first As Boolean = True
                For Each piece As String In p.Split(CChar(vbTab))
                    If Not first Then
                        writer.WriteStartElement("w", "tab", ns)
                        writer.WriteEndElement()
                    End If
                    writer.WriteStartElement("w", "t", ns)
                    writer.WriteAttributeString("xml", "space", Nothing, "preserve")
                    writer.WriteString(piece)
                    writer.WriteEndElement()
                    first = False
                Next
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            writer.WriteStartElement("w", "sectPr", ns)
            writer.WriteStartElement("w", "pgSz", ns)
            writer.WriteAttributeString("w", "w", ns, CStr(size.Width * 1440 \ 100))
            writer.WriteAttributeString("w", "h", ns, CStr(size.Height * 1440 \ 100))
            writer.WriteEndElement()
            writer.WriteStartElement("w", "pgMar", ns)
            writer.WriteAttributeString("w", "top", ns, CStr(margins.Top * 1440 \ 100))
            writer.WriteAttributeString("w", "right", ns, CStr(margins.Right * 1440 \ 100))
            writer.WriteAttributeString("w", "bottom", ns, CStr(margins.Bottom * 1440 \ 100))
            writer.WriteAttributeString("w", "left", ns, CStr(margins.Left * 1440 \ 100))
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
        End Sub

        ''' <summary>
        ''' A .docx package with its three required parts: content types, the package relation
        ''' and the document.
        ''' </summary>
        Private Shared Sub WriteDocx(ByVal fileName As String, ByVal paragraphs() As String, ByVal margins As PageMargins, ByVal size As PageSize)
            If File.Exists(fileName) Then File.Delete(fileName)
            Using archive As ZipArchive = ZipFile.Open(fileName, ZipArchiveMode.Create)
                WriteEntry(archive, "[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/></Types>")
                WriteEntry(archive, "_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/></Relationships>")
                Using stream As Stream = archive.CreateEntry("word/document.xml").Open(), writer As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                    writer.WriteStartDocument(True)
                    writer.WriteStartElement("w", "document", WordML2006)
                    WriteBody(writer, WordML2006, paragraphs, margins, size)
                    writer.WriteEndElement()
                End Using
            End Using
        End Sub

        Private Shared Sub WriteEntry(ByVal archive As ZipArchive, ByVal name As String, ByVal content As String)
            Using writer As New StreamWriter(archive.CreateEntry(name).Open(), New UTF8Encoding(False))
                writer.Write(content)
            End Using
        End Sub

#End Region

    End Class

End Namespace
