' Callback signature for passing a newly reported ErrorItem to listeners.
Namespace ErrorFileObserver

    Public Delegate Sub NewErrorEventHandler(ByVal value As ErrorItem)

End Namespace
