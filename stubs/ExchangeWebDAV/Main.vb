' Stand-in for an Exchange server's WebDAV access to mailbox calendars, which crmLinks' ExchangeServer
' reaches through the WebDAV client (stubs/WebDAV); the real server is a host program that can't be
' had here. A console program under Mono on 127.0.0.1:
'   mono ExchangeWebDAV.exe <port> <folder> [<mailbox> ...]
' A mailbox is http://127.0.0.1:<port>/exchange/<mailbox> (the address the program's setting
' ExchangeServerAddress names, with the mailbox appended), one folder under <folder>; the names given
' on the command line are made. Its calendar is .../<mailbox>/Calendar/, each appointment there one
' XML file of its properties. It answers PROPFIND (a mailbox, its calendar or an item), SEARCH (an
' Exchange SQL query over the calendar), PROPPATCH (sets an item's properties, making it if new) and
' DELETE (an item). It signs in no one: every request is answered.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Module Main

    Private m_Folder As String
    Private m_Root As String

    Function Main(ByVal args As String()) As Integer
        Dim port As Integer
        If args.Length < 2 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: ExchangeWebDAV.exe <port> <folder> [<mailbox> ...]")
            Return 2
        End If
        m_Folder = Path.GetFullPath(args(1))
        For i As Integer = 2 To args.Length - 1
            Directory.CreateDirectory(Path.Combine(m_Folder, args(i).ToLowerInvariant, "Calendar"))
        Next
        m_Root = "http://127.0.0.1:" & port & "/exchange/"
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("ExchangeWebDAV ready on " & m_Root)
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Handle(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString)
                Try
                    context.Response.StatusCode = 500
                    context.Response.Close()
                Catch
                End Try
            End Try
        End While
    End Function

    ''' <summary>
    ''' A path /exchange/&lt;mailbox&gt;[/Calendar[/&lt;item&gt;]]: the mailbox's folder, whether the
    ''' calendar is meant, and the item's name.
    ''' </summary>
    Private Sub Handle(ByVal context As HttpListenerContext)
        Dim parts As String() = Uri.UnescapeDataString(context.Request.Url.AbsolutePath).Trim("/"c).Split("/"c)
        Dim body As String
        Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        If parts.Length < 2 OrElse parts(0).ToLowerInvariant <> "exchange" OrElse Not Directory.Exists(Path.Combine(m_Folder, parts(1).ToLowerInvariant)) Then
            Reply(context, 404, Nothing)
            Return
        End If
        Dim mailbox As String = parts(1).ToLowerInvariant
        Dim calendar As String = Path.Combine(m_Folder, mailbox, "Calendar")
        Dim onCalendar As Boolean = parts.Length >= 3 AndAlso String.Compare(parts(2), "Calendar", True) = 0
        Dim item As String = If(onCalendar AndAlso parts.Length = 4, parts(3), Nothing)
        If parts.Length > 4 OrElse (parts.Length >= 3 AndAlso Not onCalendar) OrElse (item IsNot Nothing AndAlso item.IndexOfAny(Path.GetInvalidFileNameChars) >= 0) Then
            Reply(context, 404, Nothing)
            Return
        End If
        Dim itemFile As String = If(item Is Nothing, Nothing, Path.Combine(calendar, item & ".xml"))

        Select Case context.Request.HttpMethod
            ' The Depth header is never read, so PROPFIND on the mailbox or calendar answers for
            ' that one resource only, whereas a WebDAV server answering Depth 1 also lists each
            ' member of the collection.
            Case "PROPFIND"
                Dim known As New List(Of KeyValuePair(Of String, String))
                If item IsNot Nothing Then
                    If Not File.Exists(itemFile) Then
                        Reply(context, 404, Nothing)
                        Return
                    End If
                    known = Load(itemFile)
                ElseIf onCalendar Then
                    known.Add(Prop("DAV:", "displayname", "Calendar"))
                Else
                    known.Add(Prop("DAV:", "displayname", mailbox))
                    known.Add(Prop("urn:schemas:httpmail:", "calendar", m_Root & mailbox & "/Calendar/"))
                End If
                ' Properties the item lacks are left out of the answer; a WebDAV server following
                ' RFC 4918 instead reports each requested property it cannot find in a second
                ' propstat with status 404.
                Dim asked As List(Of String) = RequestedNames(body)
                Dim answer As New List(Of KeyValuePair(Of String, String))
                For Each p As KeyValuePair(Of String, String) In known
                    If asked.Count = 0 OrElse asked.Contains(p.Key) Then answer.Add(p)
                Next
                Reply(context, 207, MultiStatus(New KeyValuePair(Of String, List(Of KeyValuePair(Of String, String)))() {Entry(context.Request.Url.AbsoluteUri, answer)}))
            Case "SEARCH"
                If Not onCalendar OrElse item IsNot Nothing Then
                    Reply(context, 404, Nothing)
                    Return
                End If
                Dim doc As New XmlDocument
                doc.LoadXml(body)
                ' Only the first DAV:sql element is read, and the Scope in its FROM is ignored, so
                ' the search always covers just this mailbox's calendar folder. Exchange SQL also
                ' accepts NOT and parentheses in WHERE, which Matches does not interpret.
                Dim query As String = doc.GetElementsByTagName("sql", "DAV:")(0).InnerText
                Reply(context, 207, MultiStatus(Search(calendar, m_Root & mailbox & "/Calendar/", query).ToArray))
            Case "PROPPATCH"
                If item Is Nothing Then
                    Reply(context, 403, Nothing)
                    Return
                End If
                Dim props As List(Of KeyValuePair(Of String, String)) = If(File.Exists(itemFile), Load(itemFile), New List(Of KeyValuePair(Of String, String)))
                Dim doc As New XmlDocument
                doc.LoadXml(body)
                Dim changed As New List(Of KeyValuePair(Of String, String))
                ' Only DAV:set blocks are applied; a DAV:remove block, which a WebDAV server obeys
                ' by deleting the named properties, is ignored here. Each value is stored as plain
                ' text.
                For Each node As XmlNode In doc.SelectNodes("//*[local-name()='set' and namespace-uri()='DAV:']/*[local-name()='prop' and namespace-uri()='DAV:']/*")
                    Dim value As KeyValuePair(Of String, String) = Prop(node.NamespaceURI, node.LocalName, node.InnerText)
                    props.RemoveAll(Function(p) p.Key = value.Key)
                    props.Add(value)
                    changed.Add(Prop(node.NamespaceURI, node.LocalName, ""))
                Next
                Save(itemFile, props)
                Reply(context, 207, MultiStatus(New KeyValuePair(Of String, List(Of KeyValuePair(Of String, String)))() {Entry(m_Root & mailbox & "/Calendar/" & Uri.EscapeDataString(item), changed)}))
            Case "DELETE"
                If itemFile Is Nothing OrElse Not File.Exists(itemFile) Then
                    Reply(context, 404, Nothing)
                Else
                    File.Delete(itemFile)
                    Reply(context, 204, Nothing)
                End If
            Case Else
                Reply(context, 405, Nothing)
        End Select
    End Sub

#Region "Properties"

    ''' <summary>
    ''' A property as its full name (namespace and name, as Exchange SQL writes it) and value.
    ''' </summary>
    Private Function Prop(ByVal [namespace] As String, ByVal name As String, ByVal value As String) As KeyValuePair(Of String, String)
        Return New KeyValuePair(Of String, String)([namespace] & name, value)
    End Function

    ''' <summary>
    ''' A full name split after its last ':' or '/': "urn:schemas:httpmail:subject" is namespace
    ''' "urn:schemas:httpmail:" and name "subject".
    ''' </summary>
    Private Function SplitName(ByVal fullName As String) As String()
        Dim at As Integer = fullName.LastIndexOfAny(New Char() {":"c, "/"c}) + 1
        Return New String() {fullName.Substring(0, at), fullName.Substring(at)}
    End Function

    Private Function RequestedNames(ByVal body As String) As List(Of String)
        Dim names As New List(Of String)
        If body.Trim = "" Then Return names
        Dim doc As New XmlDocument
        doc.LoadXml(body)
        For Each node As XmlNode In doc.SelectNodes("//*[local-name()='prop' and namespace-uri()='DAV:']/*")
            names.Add(node.NamespaceURI & node.LocalName)
        Next
        Return names
    End Function

    Private Function Load(ByVal file As String) As List(Of KeyValuePair(Of String, String))
        Dim props As New List(Of KeyValuePair(Of String, String))
        Dim doc As New XmlDocument
        doc.Load(file)
        For Each node As XmlElement In doc.DocumentElement.ChildNodes
            props.Add(New KeyValuePair(Of String, String)(node.GetAttribute("name"), node.GetAttribute("value")))
        Next
        Return props
    End Function

    Private Sub Save(ByVal file As String, ByVal props As List(Of KeyValuePair(Of String, String)))
        Dim doc As New XmlDocument
        Dim root As XmlNode = doc.AppendChild(doc.CreateElement("item"))
        For Each p As KeyValuePair(Of String, String) In props
            Dim node As XmlElement = doc.CreateElement("property")
            node.SetAttribute("name", p.Key)
            node.SetAttribute("value", p.Value)
            root.AppendChild(node)
        Next
        doc.Save(file)
    End Sub

#End Region

#Region "Search"

    ''' <summary>
    ''' The calendar's items that meet the query's WHERE, ordered by start, each with the properties
    ''' of its SELECT that the item has.
    ''' </summary>
    Private Function Search(ByVal calendar As String, ByVal url As String, ByVal query As String) As List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of String, String))))
        Dim selectMatch As Match = Regex.Match(query, "^\s*SELECT\s+(.*?)\s+FROM\s", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not selectMatch.Success Then Throw New ArgumentException("Not a query: " & query)
        Dim selected As New List(Of String)
        For Each name As Match In Regex.Matches(selectMatch.Groups(1).Value, """([^""]+)""")
            selected.Add(name.Groups(1).Value)
        Next
        Dim whereAt As Integer = query.IndexOf(" WHERE ", StringComparison.OrdinalIgnoreCase)
        Dim where As String = If(whereAt < 0, "", query.Substring(whereAt + 7))

        Dim found As New List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of String, String))))
        For Each file As String In Directory.GetFiles(calendar, "*.xml")
            Dim props As List(Of KeyValuePair(Of String, String)) = Load(file)
            If Not Matches(where, props) Then Continue For
            Dim answer As New List(Of KeyValuePair(Of String, String))
            For Each p As KeyValuePair(Of String, String) In props
                If selected.Contains(p.Key) Then answer.Add(p)
            Next
            found.Add(Entry(url & Uri.EscapeDataString(Path.GetFileNameWithoutExtension(file)), answer))
        Next
        ' Results are always sorted by dtstart as text, ascending. Any ORDER BY in the query,
        ' which Exchange honors, is never parsed, and items without a dtstart sort first.
        found.Sort(Function(a, b) String.CompareOrdinal(Value(a.Value, "urn:schemas:calendar:dtstart"), Value(b.Value, "urn:schemas:calendar:dtstart")))
        Return found
    End Function

    Private Function Value(ByVal props As List(Of KeyValuePair(Of String, String)), ByVal name As String) As String
        For Each p As KeyValuePair(Of String, String) In props
            If p.Key = name Then Return p.Value
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Conditions "name" op 'text' or "name" op CAST("date" as 'dateTime.tz'), joined by AND and
    ''' OR, AND binding tighter. A missing property counts as empty.
    ''' </summary>
    Private Function Matches(ByVal where As String, ByVal props As List(Of KeyValuePair(Of String, String))) As Boolean
        If where.Trim = "" Then Return True
        Dim condition As String = """([^""]+)""\s*(>=|<=|<>|=|<|>)\s*(?:CAST\(""([^""]*)""\s+as\s+'dateTime\.tz'\)|'((?:[^']|'')*)')"
        Dim tokens As MatchCollection = Regex.Matches(where, condition & "|\b(AND|OR)\b", RegexOptions.IgnoreCase)
        Dim anyGroup As Boolean = False
        Dim group As Boolean = True
        For Each token As Match In tokens
            If token.Groups(5).Success Then
                If token.Groups(5).Value.ToUpperInvariant = "OR" Then
                    anyGroup = anyGroup OrElse group
                    group = True
                End If
                Continue For
            End If
            Dim actual As String = Value(props, token.Groups(1).Value)
            Dim compared As Integer
            If token.Groups(3).Success Then
                Dim stored As Date
                If Not Date.TryParse(actual, CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal, stored) Then
                    group = False
                    Continue For
                End If
                compared = stored.CompareTo(Date.Parse(token.Groups(3).Value, CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal))
            Else
                compared = String.Compare(actual, token.Groups(4).Value.Replace("''", "'"), StringComparison.OrdinalIgnoreCase)
            End If
            Dim holds As Boolean
            Select Case token.Groups(2).Value
                Case "=" : holds = compared = 0
                Case "<>" : holds = compared <> 0
                Case ">=" : holds = compared >= 0
                Case "<=" : holds = compared <= 0
                Case ">" : holds = compared > 0
                Case "<" : holds = compared < 0
            End Select
            group = group AndAlso holds
        Next
        Return anyGroup OrElse group
    End Function

#End Region

#Region "Answers"

    Private Function Entry(ByVal href As String, ByVal props As List(Of KeyValuePair(Of String, String))) As KeyValuePair(Of String, List(Of KeyValuePair(Of String, String)))
        Return New KeyValuePair(Of String, List(Of KeyValuePair(Of String, String)))(href, props)
    End Function

    ''' <summary>
    ''' A DAV:multistatus: a response a resource, with its properties found (200).
    ''' </summary>
    Private Function MultiStatus(ByVal entries As KeyValuePair(Of String, List(Of KeyValuePair(Of String, String)))()) As String
        Dim text As New MemoryStream
        Using writer As XmlWriter = XmlWriter.Create(text, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .NewLineHandling = NewLineHandling.Entitize})
            writer.WriteStartElement("D", "multistatus", "DAV:")
            For Each e As KeyValuePair(Of String, List(Of KeyValuePair(Of String, String))) In entries
                writer.WriteStartElement("response", "DAV:")
                writer.WriteElementString("href", "DAV:", e.Key)
                writer.WriteStartElement("propstat", "DAV:")
                writer.WriteStartElement("prop", "DAV:")
                For Each p As KeyValuePair(Of String, String) In e.Value
                    Dim name As String() = SplitName(p.Key)
                    writer.WriteElementString(name(1), name(0), p.Value)
                Next
                writer.WriteEndElement()
                ' Each response carries a single propstat with status 200, because the stub never
                ' reports a per-property failure the way a WebDAV server can.
                writer.WriteElementString("status", "DAV:", "HTTP/1.1 200 OK")
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Using
        Return Encoding.UTF8.GetString(text.ToArray)
    End Function

    Private Sub Reply(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal xml As String)
        context.Response.StatusCode = status
        If xml IsNot Nothing Then
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(xml)
            context.Response.ContentType = "text/xml; charset=""utf-8"""
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        End If
        context.Response.Close()
    End Sub

#End Region

End Module
