' Stand-in for Internet Explorer (a host program, not rebuilt) and its interop types SHDocVw,
' AxSHDocVw and mshtml, with only the members the integration plug-ins (011, 018, 006) call. The
' browser holds one page: it finds the elements named in it, and a form's submit posts the form's
' fields to its action address, whose answer becomes the page (an error text when the address
' can't be reached). Visible shows the page's text in a window of its own program (stubs/
' BrowserWindow), as Internet Explorer is a program of its own: a modal dialog of the caller leaves
' it usable. The user closing that window raises Closed on the thread that made the browser
' visible. Nothing is rendered and no script runs.
Imports System.Collections.Specialized
Imports System.Text.RegularExpressions

Namespace SHDocVw

    Public Enum tagREADYSTATE
        READYSTATE_UNINITIALIZED = 0
        READYSTATE_LOADING = 1
        READYSTATE_LOADED = 2
        READYSTATE_INTERACTIVE = 3
        READYSTATE_COMPLETE = 4
    End Enum

    ''' <summary>
    ''' The browser's ActiveX interface, as a WinForms WebBrowser hands it out (ActiveXInstance).
    ''' </summary>
    Public Interface WebBrowser
        Event NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean)
    End Interface

    Public Class InternetExplorerClass

        Public Event NavigateComplete(ByVal URL As String)
        Public Event Closed()
        Public Event DocumentComplete(ByVal pDisp As Object, ByRef URL As Object)

        Private mDocument As New mshtml.HTMLDocument(Me)
        Private mUrl As String = "about:blank"
        Private WithEvents mWindow As Process
        ''' <summary>The window's end is handed to the thread that made the browser visible.</summary>
        Private mCaller As Control
        Private mVisible As Boolean

        Public Property AddressBar As Boolean = True
        Public Property ToolBar As Boolean = True
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Height As Integer = 600
        Public Property Width As Integer = 800
        Public Property ReadyState As tagREADYSTATE = tagREADYSTATE.READYSTATE_UNINITIALIZED
        ''' <summary>A page is loaded whole before Navigate2 or a submit returns.</summary>
        Public ReadOnly Property Busy As Boolean = False

        Public ReadOnly Property Document As Object
            Get
                Return mDocument
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If value AndAlso mWindow Is Nothing Then
                    If mCaller Is Nothing Then
                        mCaller = New Control
                        mCaller.CreateControl()
                    End If
                    Dim Program As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(InternetExplorerClass).Assembly.Location), "BrowserWindow.exe")
                    Dim Start As New ProcessStartInfo(Program, String.Join(" ", Left, Top, Width, Height)) With {.UseShellExecute = False, .RedirectStandardInput = True}
                    mWindow = New Process With {.StartInfo = Start, .EnableRaisingEvents = True, .SynchronizingObject = mCaller}
                    mWindow.Start()
                    ShowPage()
                End If
            End Set
        End Property

        ''' <summary>
        ''' about:blank gives an empty page; any other address is fetched.
        ''' </summary>
        Public Sub Navigate2(ByVal URL As String)
            If URL = "about:blank" Then
                Load(URL, String.Empty)
            Else
                Load(URL, Fetch(URL, Nothing))
            End If
        End Sub

        ''' <summary>
        ''' Posts the fields form-encoded to the address, or asks for it with them as its query.
        ''' </summary>
        Friend Sub Submit(ByVal Action As String, ByVal Method As String, ByVal Fields As NameValueCollection)
            Dim Url As String = If(String.IsNullOrEmpty(Action), mUrl, Action)
            If String.Equals(Method, "post", StringComparison.OrdinalIgnoreCase) Then
                Load(Url, Fetch(Url, Fields))
            Else
                Dim Query As New List(Of String)
                For Each Key As String In Fields.AllKeys
                    Query.Add(Uri.EscapeDataString(Key) & "=" & Uri.EscapeDataString(Fields(Key)))
                Next
                Url = Url.Split("?"c)(0) & "?" & String.Join("&", Query.ToArray)
                Load(Url, Fetch(Url, Nothing))
            End If
        End Sub

        Private Shared Function Fetch(ByVal Url As String, ByVal PostFields As NameValueCollection) As String
            Try
                Using Client As New Net.WebClient
                    If PostFields Is Nothing Then Return Client.DownloadString(Url)
                    Return Text.Encoding.UTF8.GetString(Client.UploadValues(Url, "POST", PostFields))
                End Using
            Catch ex As Net.WebException
                Dim Answer As Net.HttpWebResponse = TryCast(ex.Response, Net.HttpWebResponse)
                If Answer IsNot Nothing Then
                    Using Reader As New IO.StreamReader(Answer.GetResponseStream)
                        Return "HTTP " & CInt(Answer.StatusCode) & " - " & Answer.StatusDescription & ":" & vbCrLf & Reader.ReadToEnd
                    End Using
                End If
                Return "The page cannot be displayed: " & ex.Message
            Catch ex As Exception
                Return "The page cannot be displayed: " & ex.Message
            End Try
        End Function

        Private Sub Load(ByVal Url As String, ByVal Html As String)
            ReadyState = tagREADYSTATE.READYSTATE_LOADING
            mUrl = Url
            mDocument = New mshtml.HTMLDocument(Me)
            mDocument.body.innerHTML = Html
            ReadyState = tagREADYSTATE.READYSTATE_COMPLETE
            ShowPage()
            RaiseEvent NavigateComplete(Url)
            RaiseEvent DocumentComplete(Me, CObj(Url))
        End Sub

        ''' <summary>
        ''' Hands the page to the window: the address and the text, one line.
        ''' </summary>
        Private Sub ShowPage()
            If mWindow Is Nothing Then Return
            Try
                mWindow.StandardInput.WriteLine(Encode(mUrl) & " " & Encode(mDocument.body.innerText))
                mWindow.StandardInput.Flush()
            Catch ex As IO.IOException
                ' The user has just closed the window: its Closed is on its way.
            End Try
        End Sub

        Private Shared Function Encode(ByVal Value As String) As String
            Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(Value))
        End Function

        ''' <summary>
        ''' Closes the window, which ends when its input does, without raising Closed.
        ''' </summary>
        Public Sub Quit()
            If mWindow Is Nothing Then Return
            Dim Window As Process = mWindow
            mWindow = Nothing
            Try
                Window.StandardInput.Close()
            Catch ex As IO.IOException
            End Try
        End Sub

        Private Sub mWindow_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles mWindow.Exited
            mWindow = Nothing
            RaiseEvent Closed()
        End Sub

    End Class

End Namespace

Namespace AxSHDocVw

    ''' <summary>
    ''' The browser control for a form: it shows nothing and hands itself out as the browser that
    ''' takes a new window.
    ''' </summary>
    Public Class AxWebBrowser
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State

        Public ReadOnly Property Application As Object
            Get
                Return Me
            End Get
        End Property

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace

Namespace mshtml

    Public Interface DispHTMLDocument
        ReadOnly Property body As IHTMLElement
        Function getElementsByName(ByVal v As String) As IHTMLElementCollection
    End Interface

    Public Interface DispHTMLFormElement
        Sub submit()
    End Interface

    ''' <summary>
    ''' One page. Its elements are found in the body's HTML each time they are asked for.
    ''' </summary>
    Public Class HTMLDocument
        Implements DispHTMLDocument

        Private Shared ReadOnly StartTag As New Regex("<(\w+)((?:\s+[^\s=/>]+(?:\s*=\s*(?:""[^""]*""|'[^']*'|[^\s>]+))?)*)\s*/?>")
        Private Shared ReadOnly Attribute As New Regex("([^\s=/>]+)(?:\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+)))?")

        Friend ReadOnly Browser As SHDocVw.InternetExplorerClass
        Private ReadOnly mBody As New IHTMLElement

        Public Sub New()
        End Sub

        Friend Sub New(ByVal Browser As SHDocVw.InternetExplorerClass)
            Me.Browser = Browser
        End Sub

        Public ReadOnly Property body As IHTMLElement Implements DispHTMLDocument.body
            Get
                Return mBody
            End Get
        End Property

        ''' <summary>
        ''' The elements whose name attribute is v, in page order. A form comes with the fields
        ''' inside it.
        ''' </summary>
        Public Function getElementsByName(ByVal v As String) As IHTMLElementCollection Implements DispHTMLDocument.getElementsByName
            Dim Html As String = mBody.innerHTML
            Dim Found As New IHTMLElementCollection
            For Each Tag As Match In StartTag.Matches(Html)
                Dim Attributes As NameValueCollection = ReadAttributes(Tag.Groups(2).Value)
                If Not String.Equals(Attributes("name"), v, StringComparison.OrdinalIgnoreCase) Then Continue For

                Dim TagName As String = Tag.Groups(1).Value.ToLowerInvariant
                Dim CloseAt As Integer = Html.IndexOf("</" & TagName, Tag.Index + Tag.Length, StringComparison.OrdinalIgnoreCase)
                Dim Inner As String = If(CloseAt < 0, String.Empty, Html.Substring(Tag.Index + Tag.Length, CloseAt - Tag.Index - Tag.Length))
                If TagName = "form" Then
                    Dim Form As New HTMLFormElement(Me, Attributes("action"), Attributes("method"))
                    For Each Field As Match In StartTag.Matches(Inner)
                        Dim FieldAttributes As NameValueCollection = ReadAttributes(Field.Groups(2).Value)
                        If FieldAttributes("name") IsNot Nothing Then Form.Fields.Add(FieldAttributes("name"), If(FieldAttributes("value"), String.Empty))
                    Next
                    Form.innerHTML = Inner
                    Found.Add(Form)
                Else
                    Found.Add(New IHTMLElement With {.innerHTML = Inner})
                End If
            Next
            Return Found
        End Function

        Private Shared Function ReadAttributes(ByVal Text As String) As NameValueCollection
            Dim Attributes As New NameValueCollection(StringComparer.OrdinalIgnoreCase)
            For Each a As Match In Attribute.Matches(Text)
                Dim Value As String = a.Groups(2).Value & a.Groups(3).Value & a.Groups(4).Value
                Attributes(a.Groups(1).Value) = Net.WebUtility.HtmlDecode(Value).Replace("&apos;", "'")
            Next
            Return Attributes
        End Function

    End Class

    Public Class HTMLDocumentClass
        Inherits HTMLDocument
    End Class

    Public Class IHTMLElement

        Public Property innerHTML As String = String.Empty

        ''' <summary>
        ''' The HTML without its tags and comments, entities decoded.
        ''' </summary>
        Public Property innerText As String
            Get
                Dim Text As String = Regex.Replace(innerHTML, "<!--.*?-->|<[^>]*>", String.Empty, RegexOptions.Singleline)
                Return Net.WebUtility.HtmlDecode(Text)
            End Get
            Set(ByVal value As String)
                innerHTML = Net.WebUtility.HtmlEncode(value)
            End Set
        End Property

    End Class

    Public Class IHTMLElementCollection

        Private ReadOnly mItems As New List(Of Object)

        Friend Sub Add(ByVal Element As Object)
            mItems.Add(Element)
        End Sub

        Public ReadOnly Property length As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        ''' <summary>
        ''' Nothing past the end.
        ''' </summary>
        Public Function item(ByVal index As Integer) As Object
            If index < 0 OrElse index >= mItems.Count Then Return Nothing
            Return mItems(index)
        End Function

    End Class

    Public Class HTMLFormElement
        Inherits IHTMLElement
        Implements DispHTMLFormElement

        Private ReadOnly mDocument As HTMLDocument
        Public ReadOnly Property action As String
        Public ReadOnly Property method As String
        Friend ReadOnly Fields As New NameValueCollection

        Friend Sub New(ByVal Document As HTMLDocument, ByVal Action As String, ByVal Method As String)
            mDocument = Document
            Me.action = Action
            Me.method = If(Method, "get")
        End Sub

        ''' <summary>
        ''' Sends the fields through the page's browser, or a new hidden one for a page that
        ''' belongs to none.
        ''' </summary>
        Public Sub submit() Implements DispHTMLFormElement.submit
            Dim Browser As SHDocVw.InternetExplorerClass = If(mDocument.Browser, New SHDocVw.InternetExplorerClass)
            Browser.Submit(action, method, Fields)
        End Sub

    End Class

End Namespace
