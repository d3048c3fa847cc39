' Stand-in for the Independentsoft WebDAV library for Exchange (Independentsoft.Webdav.Exchange), an
' outside library no package registry serves. It holds only the members 003_crmLinks' ExchangeServer
' calls and does their work over HTTP: PROPFIND for a mailbox and its calendar folder, SEARCH with an
' Exchange SQL query, PROPPATCH to create an item with its properties, DELETE to remove one; the
' answers (207 multistatus) are read into responses, records and properties.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Namespace Independentsoft.Webdav.Exchange

    ''' <summary>
    ''' The credentials, mailbox address and proxy that every request of a Resource uses.
    ''' </summary>
    Public Class WebdavSession
        Private ReadOnly m_Credential As NetworkCredential

        Public Sub New(ByVal credential As NetworkCredential)
            m_Credential = credential
        End Sub

        ''' <summary>
        ''' The mailbox's URL, e.g. http://server/exchange/user.
        ''' </summary>
        Public Property UserMailbox As String
        Public Property Proxy As IWebProxy

        ''' <summary>
        ''' Sends one request and reads the answer; Nothing for a 404, an exception for other errors.
        ''' </summary>
        Friend Function Send(ByVal method As String, ByVal url As String, ByVal body As String, ByVal depth As String) As MultiStatus
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = method
            request.Credentials = m_Credential
            If Proxy IsNot Nothing Then request.Proxy = Proxy
            If depth IsNot Nothing Then request.Headers.Add("Depth", depth)
            If body IsNot Nothing Then
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
                request.ContentType = "text/xml; charset=""utf-8"""
                request.ContentLength = bytes.Length
                Using stream As Stream = request.GetRequestStream()
                    stream.Write(bytes, 0, bytes.Length)
                End Using
            End If
            Dim answer As HttpWebResponse
            Try
                answer = CType(request.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing AndAlso CType(ex.Response, HttpWebResponse).StatusCode = HttpStatusCode.NotFound
                ex.Response.Close()
                Return Nothing
            End Try
            Using answer
                Using reader As New StreamReader(answer.GetResponseStream())
                    Return MultiStatus.Parse(reader.ReadToEnd(), url)
                End Using
            End Using
        End Function
    End Class

    Public Class PropertyName
        Public Sub New(ByVal name As String, ByVal [namespace] As String)
            Me.Name = name
            Me.Namespace = [namespace]
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property [Namespace] As String

        ''' <summary>
        ''' The quoted full name Exchange SQL uses, e.g. "urn:schemas:httpmail:subject".
        ''' </summary>
        Friend ReadOnly Property QuotedName As String
            Get
                Return """" & [Namespace] & Name & """"
            End Get
        End Property
    End Class

    Public Class [Property]
        Inherits PropertyName

        Public Sub New(ByVal name As String, ByVal [namespace] As String, ByVal value As String)
            MyBase.New(name, [namespace])
            Me.Value = value
        End Sub

        Public Property Value As String
    End Class

    ''' <summary>
    ''' One answered item: its address and the properties found on it.
    ''' </summary>
    Public Class Response
        Public Property HRef As String
        Public Property Properties As [Property]()
    End Class

    Public Class MultiStatus
        Public Property Response As Response()

        ''' <summary>
        ''' Reads a DAV:multistatus body; an empty body stands for the requested address alone.
        ''' </summary>
        Friend Shared Function Parse(ByVal xml As String, ByVal url As String) As MultiStatus
            Dim responses As New List(Of Response)
            If xml.Trim.Length = 0 Then
                responses.Add(New Response With {.HRef = url, .Properties = New [Property]() {}})
            Else
                Dim doc As New XmlDocument
                doc.LoadXml(xml)
                For Each node As XmlNode In doc.GetElementsByTagName("response", "DAV:")
                    Dim found As New List(Of [Property])
                    Dim href As String = url
                    For Each child As XmlNode In node.ChildNodes
                        If child.LocalName = "href" Then href = child.InnerText
                        If child.LocalName <> "propstat" Then Continue For
                        Dim status As XmlNode = child.Item("status", "DAV:")
                        If status IsNot Nothing AndAlso Not status.InnerText.Contains(" 200 ") Then Continue For
                        Dim prop As XmlNode = child.Item("prop", "DAV:")
                        If prop Is Nothing Then Continue For
                        For Each value As XmlNode In prop.ChildNodes
                            If value.NodeType = XmlNodeType.Element Then found.Add(New [Property](value.LocalName, value.NamespaceURI, value.InnerText))
                        Next
                    Next
                    responses.Add(New Response With {.HRef = href, .Properties = found.ToArray})
                Next
            End If
            Return New MultiStatus With {.Response = responses.ToArray}
        End Function
    End Class

    Public Class SearchResultRecord
        Public Property Address As String
        Public Property [Property] As [Property]()
    End Class

    Public Class SearchResult
        Private ReadOnly m_Records As SearchResultRecord()

        Public Sub New(ByVal result As MultiStatus)
            Dim records As New List(Of SearchResultRecord)
            For Each item As Response In result.Response
                records.Add(New SearchResultRecord With {.Address = item.HRef, .Property = item.Properties})
            Next
            m_Records = records.ToArray
        End Sub

        Public ReadOnly Property Record As SearchResultRecord()
            Get
                Return m_Records
            End Get
        End Property
    End Class

    Public Enum MeetingStatus
        Confirmed
    End Enum

    Public Enum InstanceType
        Master = 1
    End Enum

    Public Enum TimeZoneID
        GMT_Standard_Time
    End Enum

    ''' <summary>
    ''' The mailbox's special folders, read from the mailbox root.
    ''' </summary>
    Public Class Mailbox
        Private ReadOnly m_Session As WebdavSession

        Friend Sub New(ByVal session As WebdavSession)
            m_Session = session
        End Sub

        ''' <summary>
        ''' The calendar folder's URL (urn:schemas:httpmail:calendar of the mailbox).
        ''' </summary>
        Public ReadOnly Property Calendar As String
            Get
                Dim body As String = "<?xml version=""1.0""?><D:propfind xmlns:D=""DAV:"" xmlns:m=""urn:schemas:httpmail:""><D:prop><m:calendar/></D:prop></D:propfind>"
                Dim result As MultiStatus = m_Session.Send("PROPFIND", m_Session.UserMailbox, body, "0")
                If result IsNot Nothing Then
                    For Each item As Response In result.Response
                        For Each prop As [Property] In item.Properties
                            If prop.Name = "calendar" AndAlso prop.Value.Length > 0 Then Return prop.Value
                        Next
                    Next
                End If
                Throw New WebException("The calendar folder of " & m_Session.UserMailbox & " was not found.")
            End Get
        End Property
    End Class

    Public Class Resource
        Private ReadOnly m_Session As WebdavSession

        Public Sub New(ByVal session As WebdavSession)
            m_Session = session
        End Sub

        ''' <summary>
        ''' True when the session's mailbox answers; False when the server does not know it.
        ''' </summary>
        Public Function Exists() As Boolean
            Dim body As String = "<?xml version=""1.0""?><D:propfind xmlns:D=""DAV:""><D:prop><D:displayname/></D:prop></D:propfind>"
            Return m_Session.Send("PROPFIND", m_Session.UserMailbox, body, "0") IsNot Nothing
        End Function

        Public ReadOnly Property Mailbox As Mailbox
            Get
                Return New Mailbox(m_Session)
            End Get
        End Property

        Public Function Search(ByVal query As Sql.SqlQuery) As MultiStatus
            Dim body As String = "<?xml version=""1.0""?><D:searchrequest xmlns:D=""DAV:""><D:sql>" & SecurityElementEscape(query.ToString) & "</D:sql></D:searchrequest>"
            Dim result As MultiStatus = m_Session.Send("SEARCH", query.From.Url, body, "1")
            If result Is Nothing Then Throw New WebException("The folder " & query.From.Url & " was not found.")
            Return result
        End Function

        ''' <summary>
        ''' Creates the appointment with the extra properties as a new item of the calendar folder.
        ''' </summary>
        Public Function CreateItem(ByVal appointment As ContentClass.Appointment, ByVal properties As [Property]()) As MultiStatus
            Dim values As List(Of [Property]) = appointment.GetProperties()
            values.AddRange(properties)
            Dim prefixes As New Dictionary(Of String, String)
            Dim props As New StringBuilder
            For Each prop As [Property] In values
                If Not prefixes.ContainsKey(prop.Namespace) Then prefixes(prop.Namespace) = "n" & prefixes.Count
                props.Append("<" & prefixes(prop.Namespace) & ":" & prop.Name & ">" & SecurityElementEscape(If(prop.Value, "")) & "</" & prefixes(prop.Namespace) & ":" & prop.Name & ">")
            Next
            Dim body As New StringBuilder("<?xml version=""1.0""?><D:propertyupdate xmlns:D=""DAV:""")
            For Each pair As KeyValuePair(Of String, String) In prefixes
                body.Append(" xmlns:" & pair.Value & "=""" & SecurityElementEscape(pair.Key) & """")
            Next
            body.Append("><D:set><D:prop>" & props.ToString & "</D:prop></D:set></D:propertyupdate>")
            Dim url As String = Mailbox.Calendar.TrimEnd("/"c) & "/" & Guid.NewGuid().ToString("N") & ".eml"
            Dim result As MultiStatus = m_Session.Send("PROPPATCH", url, body.ToString, Nothing)
            If result Is Nothing Then Throw New WebException("The calendar folder was not found.")
            Return result
        End Function

        ''' <summary>
        ''' True when the server removed the item.
        ''' </summary>
        Public Function Delete(ByVal url As String) As Boolean
            Try
                Return m_Session.Send("DELETE", url, Nothing, Nothing) IsNot Nothing
            Catch ex As WebException When ex.Response IsNot Nothing
                Return False
            End Try
        End Function

        Friend Shared Function SecurityElementEscape(ByVal text As String) As String
            Return System.Security.SecurityElement.Escape(text)
        End Function
    End Class

End Namespace

Namespace Independentsoft.Webdav.Exchange.Properties

    Public NotInheritable Class ItemProperty
        Public Shared ReadOnly ContentClass As New PropertyName("contentclass", "DAV:")
        Public Shared ReadOnly Subject As New PropertyName("subject", "urn:schemas:httpmail:")
        Public Shared ReadOnly Body As New PropertyName("x1000001e", "http://schemas.microsoft.com/mapi/proptag/")
    End Class

    Public NotInheritable Class AppointmentProperty
        Public Shared ReadOnly StartDate As New PropertyName("dtstart", "urn:schemas:calendar:")
        Public Shared ReadOnly EndDate As New PropertyName("dtend", "urn:schemas:calendar:")
        Public Shared ReadOnly AllDayEvent As New PropertyName("alldayevent", "urn:schemas:calendar:")
        Public Shared ReadOnly ReminderSet As New PropertyName("reminderset", "http://schemas.microsoft.com/mapi/")
        Public Shared ReadOnly ReminderOffset As New PropertyName("reminderoffset", "urn:schemas:calendar:")
        Friend Shared ReadOnly MeetingStatus As New PropertyName("meetingstatus", "urn:schemas:calendar:")
        Friend Shared ReadOnly InstanceType As New PropertyName("instancetype", "urn:schemas:calendar:")
        Friend Shared ReadOnly TimeZoneID As New PropertyName("timezoneid", "urn:schemas:calendar:")
        Friend Shared ReadOnly RecurrenceRule As New PropertyName("rrule", "urn:schemas:calendar:")
    End Class

End Namespace

Namespace Independentsoft.Webdav.Exchange.ContentClass

    Public Class Appointment
        Public Property Subject As String
        Public Property Body As String
        Public Property StartDate As Date
        Public Property EndDate As Date
        Public Property AllDayEvent As Boolean
        Public Property ReminderSet As Boolean
        ''' <summary>
        ''' Seconds before the start.
        ''' </summary>
        Public Property ReminderOffset As Long
        Public Property MeetingStatus As MeetingStatus
        Public Property IsRecurring As Boolean
        Public Property TimeZoneID As TimeZoneID
        Public Property InstanceType As InstanceType
        Public Property RecurrenceRule As String()

        ''' <summary>
        ''' The item's properties as they are written to the server.
        ''' </summary>
        Friend Function GetProperties() As List(Of [Property])
            Dim values As New List(Of [Property])
            values.Add(Value(Properties.ItemProperty.ContentClass, "urn:content-classes:appointment"))
            values.Add(Value(Properties.ItemProperty.Subject, Subject))
            values.Add(Value(Properties.ItemProperty.Body, Body))
            values.Add(Value(Properties.AppointmentProperty.StartDate, StartDate.ToUniversalTime.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture)))
            values.Add(Value(Properties.AppointmentProperty.EndDate, EndDate.ToUniversalTime.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture)))
            values.Add(Value(Properties.AppointmentProperty.AllDayEvent, If(AllDayEvent, "1", "0")))
            values.Add(Value(Properties.AppointmentProperty.ReminderSet, If(ReminderSet, "1", "0")))
            values.Add(Value(Properties.AppointmentProperty.ReminderOffset, ReminderOffset.ToString(CultureInfo.InvariantCulture)))
            values.Add(Value(Properties.AppointmentProperty.MeetingStatus, MeetingStatus.ToString.ToUpperInvariant))
            values.Add(Value(Properties.AppointmentProperty.InstanceType, CInt(InstanceType).ToString))
            If IsRecurring AndAlso RecurrenceRule IsNot Nothing AndAlso RecurrenceRule.Length > 0 Then
                values.Add(Value(Properties.AppointmentProperty.TimeZoneID, TimeZoneID.ToString))
                values.Add(Value(Properties.AppointmentProperty.RecurrenceRule, RecurrenceRule(0)))
            End If
            Return values
        End Function

        Private Shared Function Value(ByVal name As PropertyName, ByVal text As String) As [Property]
            Return New [Property](name.Name, name.Namespace, text)
        End Function
    End Class

End Namespace

Namespace Independentsoft.Webdav.Exchange.Sql

    Public Enum [Operator]
        Equals
        GreaterThanOrEqual
        LessThan
    End Enum

    Public Enum LogicalOperator
        [And]
        [Or]
    End Enum

    Public NotInheritable Class ContentClassType
        Public Const Appointment As String = "urn:content-classes:appointment"
    End Class

    Public Class [Select]
        Private ReadOnly m_Properties As PropertyName()

        Public Sub New(ByVal properties As PropertyName())
            m_Properties = properties
        End Sub

        Public Overrides Function ToString() As String
            Dim names As New List(Of String)
            For Each prop As PropertyName In m_Properties
                names.Add(prop.QuotedName)
            Next
            Return "SELECT " & String.Join(", ", names.ToArray)
        End Function
    End Class

    Public Class [From]
        Public Sub New(ByVal url As String)
            Me.Url = url
        End Sub

        Public ReadOnly Property Url As String

        Public Overrides Function ToString() As String
            Return "FROM SCOPE('shallow traversal of """ & Url & """')"
        End Function
    End Class

    Public Class Condition
        Private ReadOnly m_Property As PropertyName
        Private ReadOnly m_Operator As [Operator]
        Private ReadOnly m_Value As Object

        Public Sub New(ByVal [property] As PropertyName, ByVal [operator] As [Operator], ByVal value As Object)
            m_Property = [property]
            m_Operator = [operator]
            m_Value = value
        End Sub

        Public Overrides Function ToString() As String
            Dim symbols As String() = {"=", ">=", "<"}
            Dim text As String
            If TypeOf m_Value Is Date Then
                text = "CAST(""" & CDate(m_Value).ToUniversalTime.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture) & """ as 'dateTime.tz')"
            Else
                text = "'" & Convert.ToString(m_Value, CultureInfo.InvariantCulture).Replace("'", "''") & "'"
            End If
            Return m_Property.QuotedName & " " & symbols(m_Operator) & " " & text
        End Function
    End Class

    ''' <summary>
    ''' Conditions and the logical operators between them, in the order added.
    ''' </summary>
    Public Class Where
        Private ReadOnly m_Parts As New List(Of String)

        Public Sub Add(ByVal condition As Condition)
            m_Parts.Add(condition.ToString)
        End Sub

        Public Sub Add(ByVal [operator] As LogicalOperator)
            m_Parts.Add(If([operator] = LogicalOperator.And, "AND", "OR"))
        End Sub

        Public Overrides Function ToString() As String
            Return If(m_Parts.Count = 0, "", "WHERE " & String.Join(" ", m_Parts.ToArray))
        End Function
    End Class

    Public Class SqlQuery
        Public Sub New(ByVal [select] As [Select], ByVal from As [From], ByVal where As Where)
            Me.Select = [select]
            Me.From = from
            Me.Where = where
        End Sub

        Public ReadOnly Property [Select] As [Select]
        Public ReadOnly Property From As [From]
        Public ReadOnly Property Where As Where

        Public Overrides Function ToString() As String
            Return ([Select].ToString & " " & From.ToString & " " & If(Where Is Nothing, "", Where.ToString)).Trim
        End Function
    End Class

End Namespace

Namespace Independentsoft.Webdav.Exchange.Recurrence

    Public Enum RecurrenceType
        Daily
        Weekly
        Monthly
        Yearly
    End Enum

    ''' <summary>
    ''' A recurrence written as an iCalendar rule (FREQ, with COUNT or UNTIL when it ends).
    ''' </summary>
    Public Class RecurrencePattern
        Public Sub New(ByVal type As RecurrenceType)
            RecurrenceType = type
        End Sub

        Public Property RecurrenceType As RecurrenceType
        Public Property StartDate As Date
        Public Property EndDate As Date
        Public Property Duration As Date
        Public Property Occurrences As Integer
        Public Property NoEndDate As Boolean

        Public Function GetRule() As String()
            Dim rule As String = "FREQ=" & RecurrenceType.ToString.ToUpperInvariant & ";INTERVAL=1"
            If Not NoEndDate Then
                If Occurrences > 0 Then
                    rule &= ";COUNT=" & Occurrences
                Else
                    rule &= ";UNTIL=" & EndDate.ToUniversalTime.ToString("yyyyMMdd'T'HHmmss'Z'", CultureInfo.InvariantCulture)
                End If
            End If
            Return New String() {rule}
        End Function

        Public Shared Function Parse(ByVal rule As String) As RecurrencePattern
            Dim pattern As New RecurrencePattern(RecurrenceType.Daily) With {.NoEndDate = True}
            For Each part As String In rule.Split(";"c)
                Dim pair As String() = part.Split("="c)
                If pair.Length <> 2 Then Continue For
                Select Case pair(0).Trim.ToUpperInvariant
                    Case "FREQ"
                        pattern.RecurrenceType = CType([Enum].Parse(GetType(RecurrenceType), pair(1).Trim, True), RecurrenceType)
                    Case "COUNT"
                        pattern.Occurrences = Integer.Parse(pair(1), CultureInfo.InvariantCulture)
                        pattern.NoEndDate = False
                    Case "UNTIL"
                        pattern.EndDate = DateTime.ParseExact(pair(1).Trim, "yyyyMMdd'T'HHmmss'Z'", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal)
                        pattern.NoEndDate = False
                End Select
            Next
            Return pattern
        End Function
    End Class

End Namespace
