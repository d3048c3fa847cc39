' Part of the MBL stand-ins (stubs/MBL), shared by MBL's programs: the folder a program is in, and the
' libraries beside it, when the link starts it by a path joined with backslashes (<MBL>\IQ2\...), which
' Mono keeps in the program's path; and the PDFs the programs file, one page of plain text lines.
Imports System.IO
Imports System.Reflection
Imports System.Text

Module MblProgram

    ''' <summary>
    ''' The folder the program is in, ending in a separator.
    ''' </summary>
    Function Folder() As String
        Return Path.GetDirectoryName(Assembly.GetEntryAssembly.Location.Replace("\"c, "/"c)) & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Loads the libraries the program uses (ComPrograms: mblApps, MTEForms) from its folder; called
    ''' first, before a method that uses them.
    ''' </summary>
    Sub LoadLibrariesBeside()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(sender As Object, e As ResolveEventArgs) As Assembly
                Dim library As String = Path.Combine(Folder(), New AssemblyName(e.Name).Name & ".dll")
                Return If(File.Exists(library), Assembly.LoadFrom(library), Nothing)
            End Function
    End Sub

    ''' <summary>
    ''' A one-page PDF of the lines in 10-point Helvetica.
    ''' </summary>
    Function Pdf(ByVal lines As IEnumerable(Of String)) As Byte()
        Dim text As New StringBuilder("BT /F1 10 Tf 12 TL 50 790 Td")
        For Each line As String In lines
            text.Append(" (").Append(line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj T*")
        Next
        text.Append(" ET")
        Dim objects As String() = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
            "<< /Length " & text.Length & " >>" & vbLf & "stream" & vbLf & text.ToString & vbLf & "endstream"}
        Dim latin1 As Encoding = Encoding.GetEncoding(1252)
        Dim file As New StringBuilder("%PDF-1.4" & vbLf)
        Dim xref As New StringBuilder("xref" & vbLf & "0 " & (objects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For index As Integer = 0 To objects.Length - 1
            xref.Append(latin1.GetByteCount(file.ToString).ToString("0000000000")).Append(" 00000 n " & vbLf)
            file.Append(index + 1).Append(" 0 obj" & vbLf).Append(objects(index)).Append(vbLf & "endobj" & vbLf)
        Next
        Dim start As Integer = latin1.GetByteCount(file.ToString)
        file.Append(xref).Append("trailer << /Size ").Append(objects.Length + 1).Append(" /Root 1 0 R >>" & vbLf & "startxref" & vbLf).Append(start).Append(vbLf & "%%EOF" & vbLf)
        Return latin1.GetBytes(file.ToString)
    End Function

End Module
