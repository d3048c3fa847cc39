' Stand-in for the outside TX Text Control library: the PDF export, a plain PDF 1.4 file with
' the document's paragraphs set in 10-point Helvetica, wrapped and paged within the margins.
Imports System.IO
Imports System.Text

Namespace TXTextControl

    Friend NotInheritable Class PdfWriter

        Private Const FontSize As Integer = 10
        Private Const LineHeight As Integer = 12

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Only the paragraph text is written, in one font and size, with long lines wrapped at an
        ''' estimated number of characters per line; the library's PDF export keeps the document's
        ''' fonts, formatting and images.
        ''' </summary>
        Public Shared Sub Write(ByVal fileName As String, ByVal paragraphs() As String, ByVal margins As PageMargins, ByVal size As PageSize)
            ' Hundredths of an inch to points.
            Dim pageWidth As Integer = size.Width * 72 \ 100
            Dim pageHeight As Integer = size.Height * 72 \ 100
            Dim left As Integer = margins.Left * 72 \ 100
            Dim top As Integer = margins.Top * 72 \ 100
            Dim textWidth As Integer = pageWidth - left - margins.Right * 72 \ 100
            Dim linesPerPage As Integer = Math.Max(1, (pageHeight - top - margins.Bottom * 72 \ 100) \ LineHeight)
            ' Helvetica averages about half its size per character.
            Dim charsPerLine As Integer = Math.Max(10, textWidth * 2 \ FontSize)

            Dim lines As New List(Of String)
            For Each p As String In paragraphs
                Dim rest As String = p.Replace(vbTab, "    ")
                Do
                    If rest.Length <= charsPerLine Then
                        lines.Add(rest)
                        Exit Do
                    End If
                    Dim cut As Integer = rest.LastIndexOf(" "c, charsPerLine)
                    If cut <= 0 Then cut = charsPerLine
                    lines.Add(rest.Substring(0, cut))
                    rest = rest.Substring(cut).TrimStart
                Loop
            Next

            Dim pages As New List(Of String)
            For first As Integer = 0 To Math.Max(0, lines.Count - 1) Step linesPerPage
                Dim content As New StringBuilder
                content.Append("BT /F1 ").Append(FontSize).Append(" Tf ").Append(LineHeight).Append(" TL ")
                content.Append(left).Append(" ").Append(pageHeight - top - FontSize).Append(" Td")
                For index As Integer = first To Math.Min(lines.Count, first + linesPerPage) - 1
                    content.Append(" (").Append(Escape(lines(index))).Append(") Tj T*")
                Next
                content.Append(" ET")
                pages.Add(content.ToString)
            Next

            ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content per page.
            Dim objects As New List(Of String)
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim kids As New StringBuilder
            For index As Integer = 0 To pages.Count - 1
                kids.Append(4 + index * 2).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Pages /Kids [" & kids.ToString & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For index As Integer = 0 To pages.Count - 1
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & pageWidth & " " & pageHeight & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + index * 2) & " 0 R >>")
                objects.Add("<< /Length " & Latin1.GetByteCount(pages(index)) & " >>" & vbLf & "stream" & vbLf & pages(index) & vbLf & "endstream")
            Next

            Using output As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                WriteText(output, "%PDF-1.4" & vbLf)
                For index As Integer = 0 To objects.Count - 1
                    offsets.Add(output.Position)
                    WriteText(output, (index + 1) & " 0 obj" & vbLf & objects(index) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = output.Position
                Dim table As New StringBuilder
                table.Append("xref" & vbLf & "0 ").Append(objects.Count + 1).Append(vbLf).Append("0000000000 65535 f " & vbLf)
                For Each offset As Long In offsets
                    table.Append(offset.ToString("0000000000")).Append(" 00000 n " & vbLf)
                Next
                table.Append("trailer" & vbLf & "<< /Size ").Append(objects.Count + 1).Append(" /Root 1 0 R >>" & vbLf & "startxref" & vbLf).Append(xref).Append(vbLf & "%%EOF" & vbLf)
                WriteText(output, table.ToString)
            End Using
        End Sub

        Private Shared ReadOnly Property Latin1() As Encoding
            Get
                Return Encoding.GetEncoding(1252)
            End Get
        End Property

        Private Shared Sub WriteText(ByVal output As Stream, ByVal text As String)
            Dim bytes() As Byte = Latin1.GetBytes(text)
            output.Write(bytes, 0, bytes.Length)
        End Sub

        Private Shared Function Escape(ByVal text As String) As String
            Return text.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
        End Function

    End Class

End Namespace
