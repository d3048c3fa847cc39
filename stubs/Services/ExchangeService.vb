' Stand-in for the Exchange quote services that the two Exchange plug-ins (011 Exchange.dll, 018
' Exchange2.dll) call: the portal page (launchquote.asp) the browser posts the linking message to,
' and the quote store the plug-ins fetch the session's quotes from (QuotePersist for 011,
' QuotePersist2 for 018, namespace http://exchange.co.uk/). The portal prices the cover the message
' asks for with each insurer and keeps the quotes under the message's initiator_orchestration_id;
' sessions live as long as the process.
Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' One priced quote: the insurer, the cover and the monthly premium.
''' </summary>
Public Class ExchangeQuote
    Public Insurer As String
    Public InsurerCode As String
    Public QuoteNumber As String
    Public Premium As Decimal
    Public Commission As Decimal
    Public SumAssured As Integer
    Public CISumAssured As Integer
    Public TermYears As Integer
    Public Notes As String
End Class

Public Class ExchangeSession
    Public Quotes As New List(Of ExchangeQuote)
    Public Story As New List(Of String())
    Public LastError As String = ""

    Public Sub AddStory(ByVal what As String, ByVal detail As String)
        SyncLock Story
            Story.Add(New String() {Now.ToString("yyyy-MM-dd HH:mm:ss"), what, detail})
        End SyncLock
    End Sub
End Class

Public Class ExchangeService
    ''' <summary>
    ''' The insurers quoted: name, code and the loading on the base rate.
    ''' </summary>
    Private Shared ReadOnly Insurers As Object()() = {
        New Object() {"Acme Life", "101", 1D},
        New Object() {"Beacon Assurance", "102", 1.08D},
        New Object() {"Crest Mutual", "103", 0.95D}}

    Private m_Sessions As New Dictionary(Of String, ExchangeSession)(StringComparer.OrdinalIgnoreCase)
    Private m_QuoteNumbers As Integer = 1000

    ''' <summary>
    ''' The session of that id, made when it is new.
    ''' </summary>
    Public Function Session(ByVal id As String, Optional ByVal create As Boolean = True) As ExchangeSession
        SyncLock m_Sessions
            Dim result As ExchangeSession = Nothing
            If Not m_Sessions.TryGetValue(id, result) AndAlso create Then
                result = New ExchangeSession
                m_Sessions(id) = result
            End If
            Return result
        End SyncLock
    End Function

    ''' <summary>
    ''' The portal: takes the linking message posted in the form field XMLDATA, refuses it without
    ''' a login (403.6, which the plug-ins look for), else prices it and answers with the quotes page.
    ''' </summary>
    Public Sub HandlePortal(ByVal context As HttpListenerContext)
        Dim form As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(Main.ReadBody(context.Request))
        Dim message As New XmlDocument
        Try
            message.LoadXml(form("XMLDATA"))
        Catch ex As Exception
            Main.SendText(context, 400, "text/html", "<html><body>No linking message: " & ex.Message & "</body></html>")
            Return
        End Try
        If NodeText(message, "//initiator_id") = "" OrElse NodeText(message, "//initiator_password") = "" Then
            Main.SendText(context, 403, "text/html", "<html><body>HTTP 403.6 - Forbidden: the portal login was refused.</body></html>")
            Return
        End If
        Dim id As String = NodeText(message, "//initiator_orchestration_id")
        Dim current As ExchangeSession = Session(id)
        current.AddStory("Portal", message.OuterXml)
        current.Quotes = Price(message)
        If current.Quotes.Count = 0 Then current.LastError = "Nothing to quote: no life with a date of birth, or no term or sum assured"

        Dim page As New Text.StringBuilder("<html><body><h1>Quotes</h1><table>")
        For Each q As ExchangeQuote In current.Quotes
            page.AppendFormat("<tr><td>{0}</td><td>{1}</td><td>{2:0.00} a month</td></tr>", q.QuoteNumber, Web.HttpUtility.HtmlEncode(q.Insurer), q.Premium)
        Next
        page.Append("</table><p>").Append(Web.HttpUtility.HtmlEncode(If(current.LastError, ""))).Append("</p><p>Close this window to return the quotes.</p></body></html>")
        Main.SendText(context, 200, "text/html", page.ToString)
    End Sub

    ''' <summary>
    ''' Monthly premiums for the lives (personal_client with a date of birth) and the cover of the
    ''' message: life cover (the risk_cover for Death, or the first one) and critical illness, over
    ''' the term. A life's rate per 1,000 a month grows with age, is higher for a smoker and lower
    ''' for a woman; critical illness costs 2.6 times life cover. Cheapest first.
    ''' </summary>
    Public Function Price(ByVal message As XmlDocument) As List(Of ExchangeQuote)
        Dim result As New List(Of ExchangeQuote)
        Dim term As Integer = CInt(Val(NodeText(message, "//cover_period/term/years")))
        Dim lifeCover As XmlNode = If(message.SelectSingleNode("//risk_cover[risk_event='Death']"), message.SelectSingleNode("//risk_cover[not(risk_event)]"))
        Dim sum As Integer = If(lifeCover Is Nothing, 0, CInt(Val(NodeText(lifeCover, "lump_sum_benefit/amount"))))
        Dim ciSum As Integer = CInt(Val(NodeText(message, "//risk_cover[risk_event='Critical Illness']/lump_sum_benefit/amount")))

        Dim rate As Double
        Dim lives As New List(Of String)
        For Each life As XmlNode In message.SelectNodes("//personal_client")
            Dim born As Date
            If Not Date.TryParse(NodeText(life, "date_of_birth"), born) Then Continue For
            Dim age As Integer = Today.Year - born.Year - If(born.AddYears(Today.Year - born.Year) > Today, 1, 0)
            Dim smoker As Boolean = NodeText(life, "smoker_ind").StartsWith("Y", StringComparison.OrdinalIgnoreCase)
            Dim woman As Boolean = NodeText(life, "sex").StartsWith("F", StringComparison.OrdinalIgnoreCase)
            rate += 0.025 * Math.Pow(1.065, Math.Max(age, 18) - 20) * If(smoker, 1.9, 1) * If(woman, 0.85, 1)
            lives.Add(String.Format("{0} aged {1}{2}", NodeText(life, "forenames"), age, If(smoker, ", smoker", "")))
        Next
        If lives.Count = 0 OrElse term <= 0 OrElse sum + ciSum <= 0 Then Return result

        Dim base As Double = rate * (0.6 + term / 50) * (sum + 2.6 * ciSum) / 1000
        For Each insurer As Object() In Insurers
            Dim q As New ExchangeQuote With {.Insurer = CStr(insurer(0)), .InsurerCode = CStr(insurer(1)), .SumAssured = sum, .CISumAssured = ciSum, .TermYears = term}
            q.Premium = Math.Max(5D, Math.Round(CDec(base) * CDec(insurer(2)) + 1.5D, 2))
            q.Commission = Math.Round(q.Premium * 12 * 0.85D, 2)
            q.Notes = String.Format("{0} level term over {1} years for {2}", q.Insurer, term, String.Join(" and ", lives))
            result.Add(q)
        Next
        result.Sort(Function(a, b) a.Premium.CompareTo(b.Premium))
        For Each q As ExchangeQuote In result
            q.QuoteNumber = "EX" & Threading.Interlocked.Increment(m_QuoteNumbers)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The quote as the plug-ins read it (their XPaths): the premium frequency is a code for
    ''' QuotePersist ("0" monthly) and a word for QuotePersist2.
    ''' </summary>
    Public Shared Function QuoteXml(ByVal q As ExchangeQuote, ByVal frequency As String) As XmlElement
        Dim doc As New XmlDocument
        Dim root As XmlElement = doc.CreateElement("Quote")
        root.SetAttribute("Originator", q.Insurer)
        root.SetAttribute("Orcid", q.QuoteNumber & "_" & q.InsurerCode)
        Dim fields As String(,) = {{"ProductName", If(q.CISumAssured > 0, "Level Term with Critical Illness", "Level Term")},
            {"Premium", q.Premium.ToString("0.00", Globalization.CultureInfo.InvariantCulture)},
            {"PremiumFrequency", frequency},
            {"InitialCommision", q.Commission.ToString("0.00", Globalization.CultureInfo.InvariantCulture)},
            {"Notes", q.Notes}, {"Level", "Level"}, {"eInsuranceCoverLevel", "Term Protection"},
            {"IncludesLifeCover", If(q.SumAssured > 0, "Yes", "No")}, {"IncludesCriticalIllness", If(q.CISumAssured > 0, "Yes", "No")},
            {"Waiver", "No"}, {"TermYears", q.TermYears.ToString}, {"SumAssured", q.SumAssured.ToString}, {"CISumAssured", q.CISumAssured.ToString}}
        For i As Integer = 0 To fields.GetUpperBound(0)
            root.AppendChild(doc.CreateElement(fields(i, 0))).InnerText = fields(i, 1)
        Next
        Return root
    End Function

    Public Shared Function NodeText(ByVal node As XmlNode, ByVal xpath As String) As String
        Dim found As XmlNode = node.SelectSingleNode(xpath)
        Return If(found Is Nothing, "", found.InnerText.Trim)
    End Function

End Class

#Region "QuotePersist (011)"
<XmlType("ZipFile", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersistZipFile
    Public DownLoadUrl As String
    Public FileName As String
    Public Description As String
    Public DateCreated As Date
    <XmlElement(DataType:="base64Binary")> Public ZipFileBytes As Byte()
End Class

<XmlType("Quote", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersistQuote
    <XmlArrayItem("ZipFile", IsNullable:=False)> Public Files As QuotePersistZipFile() = {}
    Public ClientInfo As XmlNode
End Class

<XmlType("QuoteInfo", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersistQuoteInfo
    <XmlArrayItem("ZipFile", IsNullable:=False)> Public Files As QuotePersistZipFile() = {}
    <XmlArrayItem("Quote")> Public Quotes As QuotePersistQuote() = {}
End Class

''' <summary>
''' The quote store the older plug-in (011) calls.
''' </summary>
Public Class QuotePersist
    Private m_Exchange As ExchangeService

    Public Sub New(ByVal exchange As ExchangeService)
        m_Exchange = exchange
    End Sub

    ''' <summary>
    ''' The number of quotes the session holds (the plug-in calls it to see the service is up).
    ''' </summary>
    Public Function ClientCheckResponseFromExchange(ByVal SessionName As String) As Integer
        Dim found As ExchangeSession = m_Exchange.Session(SessionName, False)
        Return If(found Is Nothing, 0, found.Quotes.Count)
    End Function

    Public Function ClientSentRequestToExchange(ByVal SessionName As String, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String) As Integer
        m_Exchange.Session(SessionName).AddStory("Request from " & UserName & If(IsInTestMode, " (test)", ""), Message)
        Return 1
    End Function

    Public Function ClientGetInsuranceQuoteInfo(ByVal SessionName As String) As QuotePersistQuoteInfo
        Dim result As New QuotePersistQuoteInfo
        Dim found As ExchangeSession = m_Exchange.Session(SessionName, False)
        If found IsNot Nothing Then
            result.Quotes = found.Quotes.ConvertAll(Function(q) New QuotePersistQuote With {.ClientInfo = ExchangeService.QuoteXml(q, "0 - Monthly")}).ToArray
        End If
        Return result
    End Function
End Class
#End Region

#Region "QuotePersist2 (018)"
<XmlType("File", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersist2File
    Public Name As String
    Public Description As String
    <XmlElement(DataType:="base64Binary")> Public Data As Byte()
End Class

<XmlType("Quote", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersist2Quote
    <XmlArrayItem("File", IsNullable:=False)> Public Files As QuotePersist2File() = {}
    Public ClientInfo As XmlNode
End Class

<XmlType("QuoteInfo", [Namespace]:="http://exchange.co.uk/")>
Public Class QuotePersist2QuoteInfo
    <XmlArrayItem("File", IsNullable:=False)> Public Files As QuotePersist2File() = {}
    <XmlArrayItem("Quote")> Public Quotes As QuotePersist2Quote() = {}
End Class

''' <summary>
''' The quote store the newer plug-in (018) calls.
''' </summary>
Public Class QuotePersist2
    Private m_Exchange As ExchangeService

    Public Sub New(ByVal exchange As ExchangeService)
        m_Exchange = exchange
    End Sub

    Public Function HasSession(ByVal SessionName As Guid) As Boolean
        Return m_Exchange.Session(SessionName.ToString, False) IsNot Nothing
    End Function

    Public Function DataSentToExchange(ByVal SessionName As Guid, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String) As Integer
        m_Exchange.Session(SessionName.ToString).AddStory("Request from " & UserName & If(IsInTestMode, " (test)", ""), Message)
        Return 1
    End Function

    Public Function ClientGetInsuranceQuoteInfo(ByVal SessionName As Guid) As QuotePersist2QuoteInfo
        Dim result As New QuotePersist2QuoteInfo
        Dim found As ExchangeSession = m_Exchange.Session(SessionName.ToString, False)
        If found IsNot Nothing Then
            result.Quotes = found.Quotes.ConvertAll(Function(q) New QuotePersist2Quote With {.ClientInfo = ExchangeService.QuoteXml(q, "Monthly")}).ToArray
        End If
        Return result
    End Function

    ''' <summary>
    ''' What the session was sent and answered, one row an event (the plug-in's diagnostics show it).
    ''' </summary>
    Public Function GetTheWholeStory(ByVal SessionName As String) As DataSet
        Dim story As New DataSet("Story")
        Dim table As DataTable = story.Tables.Add("Event")
        table.Columns.Add("Time")
        table.Columns.Add("What")
        table.Columns.Add("Detail")
        Dim found As ExchangeSession = m_Exchange.Session(SessionName, False)
        If found IsNot Nothing Then
            For Each row As String() In found.Story
                table.Rows.Add(row)
            Next
        End If
        Return story
    End Function

    Public Function LastError(ByVal SessionName As String) As String
        Dim found As ExchangeSession = m_Exchange.Session(SessionName, False)
        Return If(found Is Nothing, "No session " & SessionName, found.LastError)
    End Function
End Class
#End Region
