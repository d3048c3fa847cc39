''' <summary>
''' ExchangeServer's mailbox check over WebDAV.
''' </summary>
Public Class ExchangeServerTests

    <Fact>
    Public Sub IsMailBoxActive_IsFalseWhenTheServerCannotBeReached()
        Dim exchange As New crmLinks.ExchangeServer(False)
        exchange.NetworkCredential = New Net.NetworkCredential("user", "secret")
        ' Nothing is expected to listen on loopback port 9, so the check must fail and return
        ' False.
        exchange.Mailbox = "http://127.0.0.1:9/exchange/user"

        Assert.False(exchange.IsMailBoxActive)
    End Sub

End Class
