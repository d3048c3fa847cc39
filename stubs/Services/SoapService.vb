' Stand-in plumbing for the outside SOAP services (MI, QuotePersist, QuotePersist2, TextAnywhere): their
' SOAP 1.1 transport, document/literal wrapped in each service's namespace, as the clients' generated
' proxies (SoapHttpClientProtocol) send and read it. The same approach as stubs/crmWS/SoapHandler.vb.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization

''' <summary>
''' Reads the body element of each request, calls the service's public method of that name with the
''' element's children as its arguments, and answers with the method's result in a
''' "&lt;Method&gt;Response" element, or with a SOAP fault carrying the error text.
''' </summary>
Public Class SoapService
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private m_Service As Object
    Private m_Namespace As String
    Private m_Serializers As New Dictionary(Of String, XmlSerializer)

    Public Sub New(ByVal service As Object, ByVal serviceNamespace As String)
        m_Service = service
        m_Namespace = serviceNamespace
    End Sub

    Public ReadOnly Property Service() As Object
        Get
            Return m_Service
        End Get
    End Property

    Public Sub Handle(ByVal context As HttpListenerContext)
        Dim methodName As String = ""
        Dim body As New MemoryStream
        Try
            Dim doc As New XmlDocument
            doc.Load(context.Request.InputStream)
            Dim callElement As XmlElement = FirstElement(FirstElement(doc.DocumentElement))
            methodName = callElement.LocalName
            Dim method As MethodInfo = m_Service.GetType.GetMethod(methodName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If method Is Nothing Then Throw New Exception("Unknown web method " & methodName)

            Dim result As Object
            Try
                result = method.Invoke(m_Service, ReadArguments(method, callElement))
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
            WriteEnvelope(body, Sub(w) WriteResult(w, method, result))
            Send(context, 200, body)
        Catch ex As Exception
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & methodName & ": " & ex.Message)
            body.SetLength(0)
            WriteEnvelope(body, Sub(w) WriteFault(w, ex))
            Send(context, 500, body)
        End Try
    End Sub

    Private Shared Function FirstElement(ByVal parent As XmlNode) As XmlElement
        For Each n As XmlNode In parent.ChildNodes
            If n.NodeType = XmlNodeType.Element Then Return CType(n, XmlElement)
        Next
        Throw New Exception("No SOAP body in the request")
    End Function

    ''' <summary>
    ''' An argument is the child element named as the parameter; a missing one is Nothing, as the
    ''' proxy leaves out a Nothing string.
    ''' </summary>
    Private Function ReadArguments(ByVal method As MethodInfo, ByVal callElement As XmlElement) As Object()
        Dim params As ParameterInfo() = method.GetParameters
        Dim args(params.Length - 1) As Object
        For i As Integer = 0 To params.Length - 1
            Dim element As XmlElement = Nothing
            For Each n As XmlNode In callElement.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso String.Equals(n.LocalName, params(i).Name, StringComparison.OrdinalIgnoreCase) Then element = CType(n, XmlElement)
            Next
            args(i) = ReadValue(params(i).ParameterType, element)
        Next
        Return args
    End Function

    Private Function ReadValue(ByVal type As Type, ByVal element As XmlElement) As Object
        If element Is Nothing OrElse element.GetAttribute("nil", XmlSchema.InstanceNamespace) = "true" Then
            Return If(type.IsValueType, Activator.CreateInstance(type), Nothing)
        End If
        Select Case type
            Case GetType(String) : Return element.InnerText
            Case GetType(Integer) : Return XmlConvert.ToInt32(element.InnerText)
            Case GetType(Long) : Return XmlConvert.ToInt64(element.InnerText)
            Case GetType(Boolean) : Return XmlConvert.ToBoolean(element.InnerText)
            Case GetType(Date) : Return XmlConvert.ToDateTime(element.InnerText, XmlDateTimeSerializationMode.RoundtripKind)
            Case GetType(Guid) : Return New Guid(element.InnerText)
            Case GetType(Byte()) : Return Convert.FromBase64String(element.InnerText)
        End Select
        Using reader As New XmlNodeReader(element)
            Return Serializer(type, element.LocalName, element.NamespaceURI).Deserialize(reader)
        End Using
    End Function

    ''' <summary>
    ''' One serializer for each type and element, made once: the framework does not keep a
    ''' serializer made with its own root element.
    ''' </summary>
    Private Function Serializer(ByVal type As Type, ByVal elementName As String, ByVal elementNamespace As String) As XmlSerializer
        Dim key As String = type.FullName & " " & elementNamespace & " " & elementName
        Dim result As XmlSerializer = Nothing
        SyncLock m_Serializers
            If Not m_Serializers.TryGetValue(key, result) Then
                result = New XmlSerializer(type, New XmlRootAttribute(elementName) With {.Namespace = elementNamespace})
                m_Serializers(key) = result
            End If
        End SyncLock
        Return result
    End Function

    Private Shared Sub WriteEnvelope(ByVal target As Stream, ByVal writeBody As Action(Of XmlWriter))
        Using w As XmlWriter = XmlWriter.Create(target, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .CloseOutput = False})
            w.WriteStartDocument()
            w.WriteStartElement("soap", "Envelope", SoapNamespace)
            w.WriteAttributeString("xmlns", "xsi", Nothing, XmlSchema.InstanceNamespace)
            w.WriteAttributeString("xmlns", "xsd", Nothing, XmlSchema.Namespace)
            w.WriteStartElement("soap", "Body", SoapNamespace)
            writeBody(w)
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndDocument()
        End Using
    End Sub

    ''' <summary>
    ''' The result goes in "&lt;Method&gt;Result", written by XmlSerializer as the proxy reads it; a
    ''' Sub answers with the empty response element.
    ''' </summary>
    Private Sub WriteResult(ByVal w As XmlWriter, ByVal method As MethodInfo, ByVal result As Object)
        w.WriteStartElement(method.Name & "Response", m_Namespace)
        If result IsNot Nothing Then Serializer(method.ReturnType, method.Name & "Result", m_Namespace).Serialize(w, result)
        w.WriteEndElement()
    End Sub

    Private Shared Sub WriteFault(ByVal w As XmlWriter, ByVal ex As Exception)
        w.WriteStartElement("soap", "Fault", SoapNamespace)
        w.WriteElementString("faultcode", "soap:Server")
        w.WriteElementString("faultstring", "Server was unable to process request. ---> " & ex.Message)
        w.WriteElementString("detail", "")
        w.WriteEndElement()
    End Sub

    Private Shared Sub Send(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal body As MemoryStream)
        Main.Send(context, status, "text/xml; charset=utf-8", body.ToArray)
    End Sub

End Class
