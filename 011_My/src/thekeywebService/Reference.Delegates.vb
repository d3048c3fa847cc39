' The completed-event delegates of the QuotePersist web reference, which the generated
' Reference.vb declares events with but does not hold.

Namespace thekeywebService

    ''' <summary>
    ''' Each delegate takes the sender and the EventArgs of its own call. A handler reads the call's
    ''' outcome from that EventArgs, so the handler's EventArgs type must match the one its event
    ''' declares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ClientGetInsuranceQuoteInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ClientGetInsuranceQuoteInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ClientSentRequestToExchangeCompletedEventHandler(ByVal sender As Object, ByVal e As ClientSentRequestToExchangeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ClientCheckResponseFromExchangeCompletedEventHandler(ByVal sender As Object, ByVal e As ClientCheckResponseFromExchangeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PrintLocationCompletedEventHandler(ByVal sender As Object, ByVal e As PrintLocationCompletedEventArgs)

    ''' <summary>
    ''' PersistXMLQuote and PersistQuote have separate delegates and EventArgs types, so a handler
    ''' written for one does not match the other's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PersistXMLQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As PersistXMLQuoteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PersistQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As PersistQuoteCompletedEventArgs)

End Namespace
