' Holds the data shapes and asynchronous-completion types for calls to a quote-persistence XML web
' service. QuoteInfo carries an array of File attachments and an array of Quote entries. Each
' Quote carries its own File array and a raw XML node of client data, so a result nests files at
' two levels. Each asynchronous call has a delegate and an AsyncCompletedEventArgs subclass. These
' args keep the raw result array, and Result unpacks element zero only after
' RaiseExceptionIfNecessary confirms the call neither failed nor was cancelled.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Quotepersist2
    
    ''' <summary>
    ''' XmlType puts QuoteInfo in the service's XML namespace, and XmlSerializer matches elements by
    ''' that namespace. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class QuoteInfo
        
        ''' <summary>
        ''' Backing array for Files; it is Nothing until assigned, so callers check before
        ''' iterating.
        ''' </summary>
        Private filesField() As File
        
        Private quotesField() As Quote
        
        ''' <summary>
        ''' With IsNullable false, XmlSerializer writes no xsi:nil element for a Nothing item, so
        ''' such items are dropped from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Files() As File()
            Get
                ' Returns the stored array itself, so changing its items changes this object's
                ' state.
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Files, this carries no item attribute, so default array rules apply to its Quote
        ''' entries.
        ''' </summary>
        Public Property Quotes() As Quote()
            Get
                Return Me.quotesField
            End Get
            Set
                Me.quotesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One attachment: a name and description as text and the content as raw bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class File
        
        Private nameField As String
        
        Private descriptionField As String
        
        Private dataField() As Byte
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' base64Binary makes XmlSerializer write Data as Base64 text, so n bytes become
        ''' 4*ceil(n/3) characters; for example, 10 bytes give 16 characters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Data() As Byte()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One quote, with its own attachments and client details held as an XmlNode rather than a
    ''' typed class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class Quote
        
        Private filesField() As File
        
        Private clientInfoField As System.Xml.XmlNode
        
        ''' <summary>
        ''' Same nil rule as QuoteInfo.Files: Nothing items are left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Files() As File()
            Get
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Client details stay an untyped node, so callers read them with XML APIs rather than
        ''' properties.
        ''' </summary>
        Public Property ClientInfo() As System.Xml.XmlNode
            Get
                Return Me.clientInfoField
            End Get
            Set
                Me.clientInfoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the ClientGetInsuranceQuoteInfo completion; e.Result gives the
    ''' QuoteInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ClientGetInsuranceQuoteInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ClientGetInsuranceQuoteInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Completion args whose Result is the QuoteInfo returned by the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientGetInsuranceQuoteInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call; Result reads only index 0, so an empty array makes Result
        ''' throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args. Exception and cancelled go to
        ''' the base class, which Result consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As QuoteInfo
            Get
                ' Throws before unpacking if the call failed (a TargetInvocationException wrapping
                ' Error) or was cancelled (InvalidOperationException), so no result is read from a
                ' failed call.
                Me.RaiseExceptionIfNecessary
                ' The cast throws InvalidCastException if element 0 is another type; Nothing
                ' passes through as Nothing.
                Return CType(Me.results(0),QuoteInfo)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the DataSentToExchange completion, whose result is an integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub DataSentToExchangeCompletedEventHandler(ByVal sender As Object, ByVal e As DataSentToExchangeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DataSentToExchangeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result rethrows any call error, so handlers check e.Error or e.Cancelled first
        ''' if they must not throw.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts from Object: a boxed 3 yields 3, Nothing yields 0, and a numeric string
                ' such as "42" is parsed to 42.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the HasSession completion, whose result is a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub HasSessionCompletedEventHandler(ByVal sender As Object, ByVal e As HasSessionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HasSessionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same error and cancellation check as the other Result properties before unpacking.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing converts to False, so a missing value reads as False rather than
                ' failing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the PrintLocation completion, whose result is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PrintLocationCompletedEventHandler(ByVal sender As Object, ByVal e As PrintLocationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PrintLocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing, so callers get Nothing, not an empty string, when no
                ' value came back.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the PersistXMLQuote completion, whose result is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PersistXMLQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As PersistXMLQuoteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PersistXMLQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Unpacks the string only after the base class confirms success; a non-string
                ' value fails the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the PersistQuote completion, whose result is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PersistQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As PersistQuoteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PersistQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this inside a handler for a cancelled call throws rather than returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the LastError completion, whose result is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub LastErrorCompletedEventHandler(ByVal sender As Object, ByVal e As LastErrorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LastErrorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Like the other Result properties, this throws if the call itself failed, so the text is
        ''' available only from a call that succeeded.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a string; a Nothing element yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
