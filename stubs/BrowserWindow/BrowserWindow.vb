' Stand-in for Internet Explorer's window (a host program, not rebuilt). The browser stand-in
' (stubs/Browser, Visible) starts it as a program of its own, so that it stays usable while the
' program that drives the browser waits in a modal dialog. Its arguments are the window's left,
' top, width and height; each line of its input is a page to show: the address and the page's
' text, each as Base64 of UTF-8, with a space between. The user closing the window ends it; so
' does the end of its input (the browser quit).
Public Class BrowserWindow
    Inherits Form

    Private ReadOnly mPage As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

    <STAThread()> _
    Shared Sub Main(ByVal Args() As String)
        Application.Run(New BrowserWindow(Array.ConvertAll(Args, Function(a) CInt(a))))
    End Sub

    Public Sub New(ByVal Place() As Integer)
        Controls.Add(mPage)
        StartPosition = FormStartPosition.Manual
        Bounds = New Rectangle(Place(0), Place(1), Place(2), Place(3))
    End Sub

    ''' <summary>
    ''' Reads the pages once the window is there to show them.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim Reader As New Threading.Thread(AddressOf ReadPages) With {.IsBackground = True}
        Reader.Start()
    End Sub

    Private Sub ReadPages()
        Dim Line As String = Console.ReadLine
        Do While Line IsNot Nothing
            Dim Parts() As String = Line.Split(" "c)
            BeginInvoke(New Action(Of String, String)(AddressOf ShowPage), Decode(Parts(0)), Decode(Parts(1)))
            Line = Console.ReadLine
        Loop
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Private Shared Function Decode(ByVal Value As String) As String
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(Value))
    End Function

    Private Sub ShowPage(ByVal Url As String, ByVal Page As String)
        Text = Url
        mPage.Text = Page
    End Sub

End Class
