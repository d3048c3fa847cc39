Imports System.Runtime.InteropServices

''' <summary>
''' The display the tests run on, as a user works it: a window of any program is closed by its
''' close box, which has the X server ask the window's program to close it (WM_DELETE_WINDOW).
''' </summary>
Public Module Desktop

    <StructLayout(LayoutKind.Sequential, Size:=192)>
    Private Structure XClientMessageEvent
        Public type As Integer
        Public serial As IntPtr
        Public send_event As Integer
        Public display As IntPtr
        Public window As IntPtr
        Public message_type As IntPtr
        Public format As Integer
        Public data As IntPtr
    End Structure

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Function XFree Lib "libX11.so.6" (ByVal data As IntPtr) As Integer
    Private Declare Ansi Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByRef e As XClientMessageEvent) As Integer

    ''' <summary>
    ''' Clicks the close box of each window shown whose title starts with the text; how many there
    ''' were.
    ''' </summary>
    Public Function CloseWindows(ByVal titleStart As String) As Integer
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim root, parent, children As IntPtr
        Dim count, closed As Integer
        XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
        For i As Integer = 0 To count - 1
            Dim window As IntPtr = Marshal.ReadIntPtr(children, i * IntPtr.Size)
            Dim name As IntPtr
            If XFetchName(display, window, name) = 0 Then Continue For
            Dim title As String = Marshal.PtrToStringAnsi(name)
            XFree(name)
            If Not title.StartsWith(titleStart) Then Continue For
            Dim close As New XClientMessageEvent With {.type = 33, .display = display, .window = window, .format = 32,
                .message_type = XInternAtom(display, "WM_PROTOCOLS", False), .data = XInternAtom(display, "WM_DELETE_WINDOW", False)}
            XSendEvent(display, window, False, IntPtr.Zero, close)
            closed += 1
        Next
        If children <> IntPtr.Zero Then XFree(children)
        XCloseDisplay(display)
        Return closed
    End Function

End Module
