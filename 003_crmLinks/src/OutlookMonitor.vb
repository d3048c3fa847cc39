''' <summary>
''' Wraps an early-bound Outlook.Application, exposes it as an Object for reflection calls, reads
''' its Version string, and re-raises Outlook's ItemSend and NewMail as its own ItemSent and NewMail
''' events for subclasses; the ItemSend Cancel flag is never set here.
''' </summary>
Public MustInherit Class OutlookMonitor
    Friend WithEvents Olook As New Outlook.Application

    Public Event NewMail()
    Public Event ItemSent(ByVal item As Object)

    Friend Property LateBoundOutlook() As Object
        Get
            Return Olook
        End Get
        Set(ByVal Value As Object)

        End Set
    End Property

    Friend ReadOnly Property OutlookVersion() As String
        Get
            Dim result As Object = LateBoundOutlook.GetType.InvokeMember("Version", Reflection.BindingFlags.GetProperty, Nothing, LateBoundOutlook, Nothing)
            Return DirectCast(result, String)
        End Get
    End Property

    Private Sub _ItemSend(ByVal item As Object, ByRef Cancel As Boolean) Handles Olook.ItemSend
        RaiseEvent ItemSent(item)
    End Sub

    Private Sub _NewMail() Handles Olook.NewMail
        RaiseEvent NewMail()
    End Sub

End Class
